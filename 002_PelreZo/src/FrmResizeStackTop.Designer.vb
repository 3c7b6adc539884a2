<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmResizeStackTop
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
        Me.LblWidth = New System.Windows.Forms.Label()
        Me.TxtWidth = New System.Windows.Forms.TextBox()
        Me.LblHeight = New System.Windows.Forms.Label()
        Me.TxtHeight = New System.Windows.Forms.TextBox()
        Me.LblDest = New System.Windows.Forms.Label()
        Me.TxtDest = New System.Windows.Forms.TextBox()
        Me.LblHint = New System.Windows.Forms.Label()
        Me.BtnStack = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(12, 9)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(276, 20)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Place the selected charts side by side"
        '
        'LblWidth
        '
        Me.LblWidth.Location = New System.Drawing.Point(12, 44)
        Me.LblWidth.Name = "LblWidth"
        Me.LblWidth.Size = New System.Drawing.Size(140, 20)
        Me.LblWidth.TabIndex = 1
        Me.LblWidth.Text = "Width (points)"
        '
        'TxtWidth
        '
        Me.TxtWidth.Location = New System.Drawing.Point(168, 42)
        Me.TxtWidth.Name = "TxtWidth"
        Me.TxtWidth.Size = New System.Drawing.Size(120, 23)
        Me.TxtWidth.TabIndex = 2
        '
        'LblHeight
        '
        Me.LblHeight.Location = New System.Drawing.Point(12, 76)
        Me.LblHeight.Name = "LblHeight"
        Me.LblHeight.Size = New System.Drawing.Size(140, 20)
        Me.LblHeight.TabIndex = 3
        Me.LblHeight.Text = "Height (points)"
        '
        'TxtHeight
        '
        Me.TxtHeight.Location = New System.Drawing.Point(168, 74)
        Me.TxtHeight.Name = "TxtHeight"
        Me.TxtHeight.Size = New System.Drawing.Size(120, 23)
        Me.TxtHeight.TabIndex = 4
        '
        'LblDest
        '
        Me.LblDest.Location = New System.Drawing.Point(12, 108)
        Me.LblDest.Name = "LblDest"
        Me.LblDest.Size = New System.Drawing.Size(140, 20)
        Me.LblDest.TabIndex = 5
        Me.LblDest.Text = "Destination cell"
        '
        'TxtDest
        '
        Me.TxtDest.Location = New System.Drawing.Point(168, 106)
        Me.TxtDest.Name = "TxtDest"
        Me.TxtDest.Size = New System.Drawing.Size(120, 23)
        Me.TxtDest.TabIndex = 6
        '
        'LblHint
        '
        Me.LblHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LblHint.Location = New System.Drawing.Point(12, 138)
        Me.LblHint.Name = "LblHint"
        Me.LblHint.Size = New System.Drawing.Size(276, 34)
        Me.LblHint.TabIndex = 7
        Me.LblHint.Text = "0 keeps the current width or height of each chart."
        '
        'BtnStack
        '
        Me.BtnStack.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnStack.FlatAppearance.BorderSize = 0
        Me.BtnStack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStack.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnStack.ForeColor = System.Drawing.Color.White
        Me.BtnStack.Location = New System.Drawing.Point(82, 186)
        Me.BtnStack.Name = "BtnStack"
        Me.BtnStack.Size = New System.Drawing.Size(100, 30)
        Me.BtnStack.TabIndex = 8
        Me.BtnStack.Text = "Align"
        Me.BtnStack.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Location = New System.Drawing.Point(188, 186)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 9
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmResizeStackTop
        '
        Me.AcceptButton = Me.BtnStack
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(300, 228)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.LblWidth)
        Me.Controls.Add(Me.TxtWidth)
        Me.Controls.Add(Me.LblHeight)
        Me.Controls.Add(Me.TxtHeight)
        Me.Controls.Add(Me.LblDest)
        Me.Controls.Add(Me.TxtDest)
        Me.Controls.Add(Me.LblHint)
        Me.Controls.Add(Me.BtnStack)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmResizeStackTop"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resize and align top"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents LblWidth As System.Windows.Forms.Label
    Friend WithEvents TxtWidth As System.Windows.Forms.TextBox
    Friend WithEvents LblHeight As System.Windows.Forms.Label
    Friend WithEvents TxtHeight As System.Windows.Forms.TextBox
    Friend WithEvents LblDest As System.Windows.Forms.Label
    Friend WithEvents TxtDest As System.Windows.Forms.TextBox
    Friend WithEvents LblHint As System.Windows.Forms.Label
    Friend WithEvents BtnStack As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
