<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TaskPanePptConnectionInfo
    Inherits ObroVik.PP.ADXPowerPointTaskPane

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.LblId = New System.Windows.Forms.Label()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.LblLocation = New System.Windows.Forms.Label()
        Me.TxtLocation = New System.Windows.Forms.TextBox()
        Me.LblFileName = New System.Windows.Forms.Label()
        Me.TxtFileName = New System.Windows.Forms.TextBox()
        Me.LblSheet = New System.Windows.Forms.Label()
        Me.TxtSheet = New System.Windows.Forms.TextBox()
        Me.LblSource = New System.Windows.Forms.Label()
        Me.TxtSource = New System.Windows.Forms.TextBox()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.LblLastUpdate = New System.Windows.Forms.Label()
        Me.TxtLastUpdate = New System.Windows.Forms.TextBox()
        Me.LblOrigin = New System.Windows.Forms.Label()
        Me.TxtOrigin = New System.Windows.Forms.TextBox()
        Me.BtnOpenSource = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(20, 16)
        Me.LblTitle.Size = New System.Drawing.Size(340, 26)
        Me.LblTitle.Text = "Connection information"
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.TabIndex = 0
        '
        'LblInfo
        '
        Me.LblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LblInfo.Location = New System.Drawing.Point(20, 46)
        Me.LblInfo.Size = New System.Drawing.Size(340, 34)
        Me.LblInfo.Text = "The link of the selected picture to its source in Excel."
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.TabIndex = 1
        '
        'LblId
        '
        Me.LblId.Location = New System.Drawing.Point(20, 93)
        Me.LblId.Size = New System.Drawing.Size(88, 20)
        Me.LblId.Text = "ID"
        Me.LblId.Name = "LblId"
        Me.LblId.TabIndex = 2
        '
        'TxtId
        '
        Me.TxtId.Location = New System.Drawing.Point(110, 90)
        Me.TxtId.Size = New System.Drawing.Size(250, 23)
        Me.TxtId.BackColor = System.Drawing.Color.White
        Me.TxtId.ReadOnly = True
        Me.TxtId.Name = "TxtId"
        Me.TxtId.TabIndex = 3
        '
        'LblLocation
        '
        Me.LblLocation.Location = New System.Drawing.Point(20, 125)
        Me.LblLocation.Size = New System.Drawing.Size(88, 20)
        Me.LblLocation.Text = "Location"
        Me.LblLocation.Name = "LblLocation"
        Me.LblLocation.TabIndex = 4
        '
        'TxtLocation
        '
        Me.TxtLocation.Location = New System.Drawing.Point(110, 122)
        Me.TxtLocation.Size = New System.Drawing.Size(250, 23)
        Me.TxtLocation.BackColor = System.Drawing.Color.White
        Me.TxtLocation.ReadOnly = True
        Me.TxtLocation.Name = "TxtLocation"
        Me.TxtLocation.TabIndex = 5
        '
        'LblFileName
        '
        Me.LblFileName.Location = New System.Drawing.Point(20, 157)
        Me.LblFileName.Size = New System.Drawing.Size(88, 20)
        Me.LblFileName.Text = "File name"
        Me.LblFileName.Name = "LblFileName"
        Me.LblFileName.TabIndex = 6
        '
        'TxtFileName
        '
        Me.TxtFileName.Location = New System.Drawing.Point(110, 154)
        Me.TxtFileName.Size = New System.Drawing.Size(250, 23)
        Me.TxtFileName.BackColor = System.Drawing.Color.White
        Me.TxtFileName.ReadOnly = True
        Me.TxtFileName.Name = "TxtFileName"
        Me.TxtFileName.TabIndex = 7
        '
        'LblSheet
        '
        Me.LblSheet.Location = New System.Drawing.Point(20, 189)
        Me.LblSheet.Size = New System.Drawing.Size(88, 20)
        Me.LblSheet.Text = "Sheet"
        Me.LblSheet.Name = "LblSheet"
        Me.LblSheet.TabIndex = 8
        '
        'TxtSheet
        '
        Me.TxtSheet.Location = New System.Drawing.Point(110, 186)
        Me.TxtSheet.Size = New System.Drawing.Size(250, 23)
        Me.TxtSheet.BackColor = System.Drawing.Color.White
        Me.TxtSheet.ReadOnly = True
        Me.TxtSheet.Name = "TxtSheet"
        Me.TxtSheet.TabIndex = 9
        '
        'LblSource
        '
        Me.LblSource.Location = New System.Drawing.Point(20, 221)
        Me.LblSource.Size = New System.Drawing.Size(88, 20)
        Me.LblSource.Text = "Source"
        Me.LblSource.Name = "LblSource"
        Me.LblSource.TabIndex = 10
        '
        'TxtSource
        '
        Me.TxtSource.Location = New System.Drawing.Point(110, 218)
        Me.TxtSource.Size = New System.Drawing.Size(250, 23)
        Me.TxtSource.BackColor = System.Drawing.Color.White
        Me.TxtSource.ReadOnly = True
        Me.TxtSource.Name = "TxtSource"
        Me.TxtSource.TabIndex = 11
        '
        'LblUser
        '
        Me.LblUser.Location = New System.Drawing.Point(20, 253)
        Me.LblUser.Size = New System.Drawing.Size(88, 20)
        Me.LblUser.Text = "User"
        Me.LblUser.Name = "LblUser"
        Me.LblUser.TabIndex = 12
        '
        'TxtUser
        '
        Me.TxtUser.Location = New System.Drawing.Point(110, 250)
        Me.TxtUser.Size = New System.Drawing.Size(250, 23)
        Me.TxtUser.BackColor = System.Drawing.Color.White
        Me.TxtUser.ReadOnly = True
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.TabIndex = 13
        '
        'LblLastUpdate
        '
        Me.LblLastUpdate.Location = New System.Drawing.Point(20, 285)
        Me.LblLastUpdate.Size = New System.Drawing.Size(88, 20)
        Me.LblLastUpdate.Text = "Last update"
        Me.LblLastUpdate.Name = "LblLastUpdate"
        Me.LblLastUpdate.TabIndex = 14
        '
        'TxtLastUpdate
        '
        Me.TxtLastUpdate.Location = New System.Drawing.Point(110, 282)
        Me.TxtLastUpdate.Size = New System.Drawing.Size(250, 23)
        Me.TxtLastUpdate.BackColor = System.Drawing.Color.White
        Me.TxtLastUpdate.ReadOnly = True
        Me.TxtLastUpdate.Name = "TxtLastUpdate"
        Me.TxtLastUpdate.TabIndex = 15
        '
        'LblOrigin
        '
        Me.LblOrigin.Location = New System.Drawing.Point(20, 317)
        Me.LblOrigin.Size = New System.Drawing.Size(88, 20)
        Me.LblOrigin.Text = "Origin"
        Me.LblOrigin.Name = "LblOrigin"
        Me.LblOrigin.TabIndex = 16
        '
        'TxtOrigin
        '
        Me.TxtOrigin.Location = New System.Drawing.Point(110, 314)
        Me.TxtOrigin.Size = New System.Drawing.Size(250, 23)
        Me.TxtOrigin.BackColor = System.Drawing.Color.White
        Me.TxtOrigin.ReadOnly = True
        Me.TxtOrigin.Name = "TxtOrigin"
        Me.TxtOrigin.TabIndex = 17
        '
        'BtnOpenSource
        '
        Me.BtnOpenSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnOpenSource.FlatAppearance.BorderSize = 0
        Me.BtnOpenSource.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnOpenSource.ForeColor = System.Drawing.Color.White
        Me.BtnOpenSource.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOpenSource.Location = New System.Drawing.Point(110, 356)
        Me.BtnOpenSource.Size = New System.Drawing.Size(160, 30)
        Me.BtnOpenSource.Text = "Open the source file"
        Me.BtnOpenSource.UseVisualStyleBackColor = False
        Me.BtnOpenSource.Name = "BtnOpenSource"
        Me.BtnOpenSource.TabIndex = 18
        '
        'BtnClose
        '
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Location = New System.Drawing.Point(280, 356)
        Me.BtnClose.Size = New System.Drawing.Size(80, 30)
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.TabIndex = 19
        '
        'TaskPanePptConnectionInfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(380, 406)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text = "Connection information"
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.LblId)
        Me.Controls.Add(Me.TxtId)
        Me.Controls.Add(Me.LblLocation)
        Me.Controls.Add(Me.TxtLocation)
        Me.Controls.Add(Me.LblFileName)
        Me.Controls.Add(Me.TxtFileName)
        Me.Controls.Add(Me.LblSheet)
        Me.Controls.Add(Me.TxtSheet)
        Me.Controls.Add(Me.LblSource)
        Me.Controls.Add(Me.TxtSource)
        Me.Controls.Add(Me.LblUser)
        Me.Controls.Add(Me.TxtUser)
        Me.Controls.Add(Me.LblLastUpdate)
        Me.Controls.Add(Me.TxtLastUpdate)
        Me.Controls.Add(Me.LblOrigin)
        Me.Controls.Add(Me.TxtOrigin)
        Me.Controls.Add(Me.BtnOpenSource)
        Me.Controls.Add(Me.BtnClose)
        Me.Name = "TaskPanePptConnectionInfo"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents LblId As System.Windows.Forms.Label
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents LblLocation As System.Windows.Forms.Label
    Friend WithEvents TxtLocation As System.Windows.Forms.TextBox
    Friend WithEvents LblFileName As System.Windows.Forms.Label
    Friend WithEvents TxtFileName As System.Windows.Forms.TextBox
    Friend WithEvents LblSheet As System.Windows.Forms.Label
    Friend WithEvents TxtSheet As System.Windows.Forms.TextBox
    Friend WithEvents LblSource As System.Windows.Forms.Label
    Friend WithEvents TxtSource As System.Windows.Forms.TextBox
    Friend WithEvents LblUser As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents LblLastUpdate As System.Windows.Forms.Label
    Friend WithEvents TxtLastUpdate As System.Windows.Forms.TextBox
    Friend WithEvents LblOrigin As System.Windows.Forms.Label
    Friend WithEvents TxtOrigin As System.Windows.Forms.TextBox
    Friend WithEvents BtnOpenSource As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
