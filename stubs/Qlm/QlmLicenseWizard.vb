' Stand-in for QlmControls.QlmLicenseWizard of the QLM licence library and its page (qlmWizardControl); no registry serves it, see README.
' The wizard window shows the product, the licence server and the computer
' ID and takes an activation key; activating needs the licence server, which can't be reached,
' so the wizard reports that and closes without activating anything.
Imports System.Drawing
Imports System.Windows.Forms
Imports QlmLicenseLib

Namespace QlmControls

    Public Class QlmLicenseWizard
        Inherits Form

        ''' <summary>The wizard's page; the caller sizes the window from it and calls PostInitialize once ComputerID is set.</summary>
        Public qlmWizardControl As QlmWizardControl

        Friend ReadOnly License As New QlmLicense()
        Friend ReadOnly Deactivating As Boolean
        Friend ProductTitle As String = String.Empty

        ''' <summary>The computer ID the key is activated for.</summary>
        Public Property ComputerID As String = String.Empty

        ''' <param name="modal">True when the wizard is shown as a dialog (kept out of the task bar).</param>
        ''' <param name="deactivate">True to release this computer's activation instead of activating.</param>
        Public Sub New(modal As Boolean, deactivate As Boolean)
            Deactivating = deactivate
            Text = "License Wizard"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = Not modal
            qlmWizardControl = New QlmWizardControl(Me) With {.Dock = DockStyle.Fill}
            ClientSize = qlmWizardControl.Size
            Controls.Add(qlmWizardControl)
        End Sub

        ''' <summary>Reads the product and licence server from the licence settings file; False with the reason in errorMessage.</summary>
        Public Function LoadSettings(settingsFile As String, ByRef errorMessage As String) As Boolean
            If Not License.LoadSettings(settingsFile, errorMessage) Then Return False
            ProductTitle = (License.Settings.ProductName & " " & License.Settings.Version).Trim()
            Text = ProductTitle & " - License Wizard"
            Return True
        End Function

    End Class

    ''' <summary>The wizard's page: product, server, computer ID, the key box and the buttons.</summary>
    Public Class QlmWizardControl
        Inherits UserControl

        Private ReadOnly _wizard As QlmLicenseWizard
        Private ReadOnly lblProduct As New Label With {.Name = "lblProduct", .Location = New Point(20, 20), .Size = New Size(560, 28), .Font = New Font(FontFamily.GenericSansSerif, 12.0F, FontStyle.Bold)}
        Private ReadOnly lblServer As New Label With {.Name = "lblServer", .Location = New Point(20, 60), .Size = New Size(560, 20)}
        Private ReadOnly lblComputerID As New Label With {.Name = "lblComputerID", .Location = New Point(20, 85), .Size = New Size(560, 20)}
        Private ReadOnly lblKey As New Label With {.Name = "lblKey", .Text = "Activation key:", .Location = New Point(20, 125), .Size = New Size(560, 20)}
        Private ReadOnly txtActivationKey As New TextBox With {.Name = "txtActivationKey", .Location = New Point(20, 148), .Size = New Size(560, 24)}
        Private ReadOnly btnActivate As New Button With {.Name = "btnActivate", .Location = New Point(20, 185), .Size = New Size(120, 30)}
        Private ReadOnly lblStatus As New Label With {.Name = "lblStatus", .Location = New Point(20, 230), .Size = New Size(560, 100)}
        Private ReadOnly btnClose As New Button With {.Name = "btnClose", .Text = "Close", .Location = New Point(460, 350), .Size = New Size(120, 30)}

        Friend Sub New(wizard As QlmLicenseWizard)
            _wizard = wizard
            Size = New Size(600, 400)
            btnActivate.Text = If(wizard.Deactivating, "Deactivate", "Activate")
            Controls.AddRange(New Control() {lblProduct, lblServer, lblComputerID, lblKey, txtActivationKey, btnActivate, lblStatus, btnClose})
            AddHandler btnActivate.Click, AddressOf BtnActivate_Click
            AddHandler btnClose.Click, Sub() _wizard.Close()
        End Sub

        ''' <summary>Fills the page from the loaded settings and the wizard's ComputerID.</summary>
        Public Sub PostInitialize()
            lblProduct.Text = If(_wizard.ProductTitle = String.Empty, "License activation", _wizard.ProductTitle)
            lblServer.Text = "License server: " & _wizard.License.DefaultWebServiceUrl
            lblComputerID.Text = "Computer ID: " & _wizard.ComputerID
            lblStatus.Text = String.Empty
            _wizard.AcceptButton = btnActivate
            _wizard.CancelButton = btnClose
        End Sub

        ''' <summary>Asks the licence server to (de)activate the key; the refusal is shown on the page.</summary>
        Private Sub BtnActivate_Click(sender As Object, e As EventArgs)
            Dim key As String = txtActivationKey.Text.Trim()
            If key = String.Empty Then
                lblStatus.Text = "Please enter an activation key."
                Return
            End If
            Dim errorMessage As String = String.Empty
            _wizard.License.ValidateOnServer = True
            If Not _wizard.License.ValidateLicenseEx(key, _wizard.ComputerID, errorMessage) Then
                lblStatus.Text = If(_wizard.Deactivating, "Deactivation failed: ", "Activation failed: ") & errorMessage
            End If
        End Sub

    End Class

End Namespace
