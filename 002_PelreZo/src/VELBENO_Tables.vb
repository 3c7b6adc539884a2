' Gives the class one shared NLog logger for its logging.
#Region "Imports"

#End Region

Option Explicit On
Partial Public Class VELBENO_Tables

    ''' <summary>
    ''' NLog names this logger after the enclosing class.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

End Class
