''' <summary>
''' Windows Forms counterpart of the WPF TestControl (TestControl.xaml, left out of the build):
''' four stacked buttons that share one handler and show the same message. Opened by
''' AdxRibbonButton17_OnClick.
''' </summary>
Public Class TestControlWinform
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        For i As Integer = 1 To 4
            Dim btn As New Button With {.Text = "Button " & i, .Width = 200}
            AddHandler btn.Click, AddressOf Button_Click_1
            panel.Controls.Add(btn)
        Next
        Me.Controls.Add(panel)
        Me.Text = "TestControl"
        Me.ClientSize = New Size(220, 130)
    End Sub

    ''' <summary>
    ''' All four buttons share this handler and show the same message.
    ''' </summary>
    Private Sub Button_Click_1(sender As Object, e As EventArgs)
        MsgBox("YES!!!")
    End Sub

End Class
