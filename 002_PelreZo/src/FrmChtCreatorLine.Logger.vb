Partial Public Class FrmChtCreatorLine

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

End Class
