Imports NLog

''' <summary>
''' The welcome screen that LVverify shows once a licence is accepted on the License button after
''' an earlier refusal (AddinModule.WorkbookEventsAndLicensing.vb). It greets the user, shows the version, and leads to the
''' documentation and the support address.
''' </summary>
Partial Public Class FrmWelcome
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>The page the ribbon's Support button opens as well.</summary>
    Private Const DocumentationUrl As String = "https://www.pelrezo.example/documentation"
    Private Const SupportAddress As String = "support@addin-helpdesk.example"

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
        LblVersion.Text = VELBENO_Language.ApplicationVersion
    End Sub

    Private Sub LnkDocumentation_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkDocumentation.LinkClicked
        Try
            ' Process.Start hands a URL to the shell, so the default browser opens it.
            Process.Start(DocumentationUrl)
        Catch ex As Exception
            Log.Error(ex, "Error in LnkDocumentation_LinkClicked event")
        End Try
    End Sub

    Private Sub BtnCopySupport_Click(sender As Object, e As EventArgs) Handles BtnCopySupport.Click
        Try
            Clipboard.SetText(SupportAddress)
            MsgBox(VELBENO_Language.MsgCopyToClipboard, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCopySupport_Click event")
        End Try
    End Sub

    Private Sub FrmWelcome_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' A dialog the callers never dispose is finalized later; without an owner then, its
        ' finalizer leaves the window that opened it alone (Mono lays that window out again).
        Me.Owner = Nothing
    End Sub

    Private Sub BtnStart_Click(sender As Object, e As EventArgs) Handles BtnStart.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
