<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmWelcome
    Inherits System.Windows.Forms.Form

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
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblText = New System.Windows.Forms.Label()
        Me.LnkDocumentation = New System.Windows.Forms.LinkLabel()
        Me.LblSupport = New System.Windows.Forms.Label()
        Me.BtnCopySupport = New System.Windows.Forms.Button()
        Me.BtnStart = New System.Windows.Forms.Button()
        Me.PanelTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.LblTitle)
        Me.PanelTop.Controls.Add(Me.LblVersion)
        Me.PanelTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Size = New System.Drawing.Size(520, 70)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.TabIndex = 0
        '
        'LblTitle
        '
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(20, 12)
        Me.LblTitle.Size = New System.Drawing.Size(480, 30)
        Me.LblTitle.Text = "Welcome to PelreZo"
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.TabIndex = 0
        '
        'LblVersion
        '
        Me.LblVersion.ForeColor = System.Drawing.Color.White
        Me.LblVersion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVersion.Location = New System.Drawing.Point(22, 44)
        Me.LblVersion.Size = New System.Drawing.Size(480, 18)
        Me.LblVersion.Text = ""
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.TabIndex = 1
        '
        'LblText
        '
        Me.LblText.Location = New System.Drawing.Point(20, 86)
        Me.LblText.Size = New System.Drawing.Size(480, 120)
        Me.LblText.Text = "Your licence is active and every feature of the add-in is ready to use." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Find the PelreZo tab on the ribbon of Excel and PowerPoint: charts, tables, productivity tools, the template library and the links between Excel and PowerPoint. Its Settings button holds the styles, the shortcuts and the language."
        Me.LblText.Name = "LblText"
        Me.LblText.TabIndex = 1
        '
        'LnkDocumentation
        '
        Me.LnkDocumentation.AutoSize = True
        Me.LnkDocumentation.Location = New System.Drawing.Point(20, 214)
        Me.LnkDocumentation.Text = "Open the documentation"
        Me.LnkDocumentation.Name = "LnkDocumentation"
        Me.LnkDocumentation.TabIndex = 2
        '
        'LblSupport
        '
        Me.LblSupport.Location = New System.Drawing.Point(20, 244)
        Me.LblSupport.Size = New System.Drawing.Size(330, 20)
        Me.LblSupport.Text = "Questions? Write to support@addin-helpdesk.example"
        Me.LblSupport.Name = "LblSupport"
        Me.LblSupport.TabIndex = 3
        '
        'BtnCopySupport
        '
        Me.BtnCopySupport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCopySupport.Location = New System.Drawing.Point(360, 238)
        Me.BtnCopySupport.Size = New System.Drawing.Size(140, 30)
        Me.BtnCopySupport.Text = "Copy e-mail address"
        Me.BtnCopySupport.UseVisualStyleBackColor = True
        Me.BtnCopySupport.Name = "BtnCopySupport"
        Me.BtnCopySupport.TabIndex = 4
        '
        'BtnStart
        '
        Me.BtnStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnStart.FlatAppearance.BorderSize = 0
        Me.BtnStart.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnStart.ForeColor = System.Drawing.Color.White
        Me.BtnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStart.Location = New System.Drawing.Point(380, 290)
        Me.BtnStart.Size = New System.Drawing.Size(120, 32)
        Me.BtnStart.Text = "Start"
        Me.BtnStart.UseVisualStyleBackColor = False
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.TabIndex = 5
        '
        'FrmWelcome
        '
        Me.AcceptButton = Me.BtnStart
        Me.CancelButton = Me.BtnStart
        Me.ClientSize = New System.Drawing.Size(520, 336)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PelreZo"
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.LblText)
        Me.Controls.Add(Me.LnkDocumentation)
        Me.Controls.Add(Me.LblSupport)
        Me.Controls.Add(Me.BtnCopySupport)
        Me.Controls.Add(Me.BtnStart)
        Me.Name = "FrmWelcome"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents LnkDocumentation As System.Windows.Forms.LinkLabel
    Friend WithEvents LblSupport As System.Windows.Forms.Label
    Friend WithEvents BtnCopySupport As System.Windows.Forms.Button
    Friend WithEvents BtnStart As System.Windows.Forms.Button
End Class
