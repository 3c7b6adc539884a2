' Next and Back buttons move the wizard one step forward or back by passing currentStep plus or
' minus one to ShowStep, and any exception is logged rather than allowed to escape the click
' handler.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports NLog
Imports Wpf.Ui.Appearance
Imports Wpf.Ui.Controls

Partial Public Class FrmTableCreatorWIZ
    Inherits Form

    ''' <summary>
    ''' Base value both handlers add or subtract one from; neither handler checks its range.
    ''' </summary>
    Private currentStep As Integer

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Try
            ShowStep(currentStep + 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext_Click event")
        End Try
    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Try
            ShowStep(currentStep - 1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBack_Click event")
        End Try
    End Sub
End Class
