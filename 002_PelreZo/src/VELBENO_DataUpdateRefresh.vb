' Declares part of a class that holds a shared NLog logger and an empty constructor.
Imports System.Security.Cryptography
Imports NLog

Partial Public Class VELBENO_DataUpdateRefresh
    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Public Sub New()
    End Sub

End Class
