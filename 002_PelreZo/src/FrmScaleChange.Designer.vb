<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmScaleChange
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
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblMin = New System.Windows.Forms.Label()
        Me.TxtMin = New System.Windows.Forms.TextBox()
        Me.LblMax = New System.Windows.Forms.Label()
        Me.TxtMax = New System.Windows.Forms.TextBox()
        Me.BtnChange = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(12, 9)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(256, 20)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Axis scale of the selected chart(s)"
        '
        'LblMin
        '
        Me.LblMin.Location = New System.Drawing.Point(12, 42)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(120, 20)
        Me.LblMin.TabIndex = 1
        Me.LblMin.Text = "Minimum"
        '
        'TxtMin
        '
        Me.TxtMin.Location = New System.Drawing.Point(148, 40)
        Me.TxtMin.Name = "TxtMin"
        Me.TxtMin.Size = New System.Drawing.Size(120, 23)
        Me.TxtMin.TabIndex = 2
        '
        'LblMax
        '
        Me.LblMax.Location = New System.Drawing.Point(12, 74)
        Me.LblMax.Name = "LblMax"
        Me.LblMax.Size = New System.Drawing.Size(120, 20)
        Me.LblMax.TabIndex = 3
        Me.LblMax.Text = "Maximum"
        '
        'TxtMax
        '
        Me.TxtMax.Location = New System.Drawing.Point(148, 72)
        Me.TxtMax.Name = "TxtMax"
        Me.TxtMax.Size = New System.Drawing.Size(120, 23)
        Me.TxtMax.TabIndex = 4
        '
        'BtnChange
        '
        Me.BtnChange.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnChange.FlatAppearance.BorderSize = 0
        Me.BtnChange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnChange.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnChange.ForeColor = System.Drawing.Color.White
        Me.BtnChange.Location = New System.Drawing.Point(62, 112)
        Me.BtnChange.Name = "BtnChange"
        Me.BtnChange.Size = New System.Drawing.Size(100, 30)
        Me.BtnChange.TabIndex = 5
        Me.BtnChange.Text = "Change"
        Me.BtnChange.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Location = New System.Drawing.Point(168, 112)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 6
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmScaleChange
        '
        Me.AcceptButton = Me.BtnChange
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(280, 154)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.LblMin)
        Me.Controls.Add(Me.TxtMin)
        Me.Controls.Add(Me.LblMax)
        Me.Controls.Add(Me.TxtMax)
        Me.Controls.Add(Me.BtnChange)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmScaleChange"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change scale"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents TxtMin As System.Windows.Forms.TextBox
    Friend WithEvents LblMax As System.Windows.Forms.Label
    Friend WithEvents TxtMax As System.Windows.Forms.TextBox
    Friend WithEvents BtnChange As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
