<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmShortcuts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays the form out, fills the key list (ComboLoad) and the list of the 182 functions with
    ''' their stored shortcuts (ShortcutsLoad). Made to sit in FrmGeneralSettings' page panel.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
        ComboLoad()
        ShortcutsLoad()
    End Sub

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
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ColName = New System.Windows.Forms.ColumnHeader()
        Me.ColCategory = New System.Windows.Forms.ColumnHeader()
        Me.ColShortcut = New System.Windows.Forms.ColumnHeader()
        Me.LvShortcuts = New System.Windows.Forms.ListView()
        Me.GBoxKey = New System.Windows.Forms.GroupBox()
        Me.CbxCtrl = New System.Windows.Forms.CheckBox()
        Me.CbxShift = New System.Windows.Forms.CheckBox()
        Me.CbxAlt = New System.Windows.Forms.CheckBox()
        Me.LblPlus = New System.Windows.Forms.Label()
        Me.CbxList = New System.Windows.Forms.ComboBox()
        Me.BtnDeleteShortcut = New System.Windows.Forms.Button()
        Me.BtnDeleteAllShortcuts = New System.Windows.Forms.Button()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.GBoxKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(20, 14)
        Me.LblTitle.Size = New System.Drawing.Size(400, 28)
        Me.LblTitle.Text = "Shortcuts"
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.TabIndex = 0
        '
        'BtnUndo
        '
        Me.BtnUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUndo.Location = New System.Drawing.Point(600, 12)
        Me.BtnUndo.Size = New System.Drawing.Size(100, 30)
        Me.BtnUndo.Text = "Undo"
        Me.BtnUndo.UseVisualStyleBackColor = True
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.TabIndex = 1
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnSave.FlatAppearance.BorderSize = 0
        Me.BtnSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(705, 12)
        Me.BtnSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.TabIndex = 2
        '
        'ColName
        '
        Me.ColName.Text = "Function"
        Me.ColName.Width = 380
        '
        'ColCategory
        '
        Me.ColCategory.Text = "Category"
        Me.ColCategory.Width = 200
        '
        'ColShortcut
        '
        Me.ColShortcut.Text = "Shortcut"
        Me.ColShortcut.Width = 170
        '
        'LvShortcuts
        '
        Me.LvShortcuts.CheckBoxes = True
        Me.LvShortcuts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName, Me.ColCategory, Me.ColShortcut})
        Me.LvShortcuts.FullRowSelect = True
        Me.LvShortcuts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LvShortcuts.HideSelection = False
        Me.LvShortcuts.Location = New System.Drawing.Point(20, 56)
        Me.LvShortcuts.MultiSelect = False
        Me.LvShortcuts.Size = New System.Drawing.Size(780, 440)
        Me.LvShortcuts.UseCompatibleStateImageBehavior = False
        Me.LvShortcuts.View = System.Windows.Forms.View.Details
        Me.LvShortcuts.Name = "LvShortcuts"
        Me.LvShortcuts.TabIndex = 3
        '
        'GBoxKey
        '
        Me.GBoxKey.Controls.Add(Me.CbxCtrl)
        Me.GBoxKey.Controls.Add(Me.CbxShift)
        Me.GBoxKey.Controls.Add(Me.CbxAlt)
        Me.GBoxKey.Controls.Add(Me.LblPlus)
        Me.GBoxKey.Controls.Add(Me.CbxList)
        Me.GBoxKey.Controls.Add(Me.BtnDeleteShortcut)
        Me.GBoxKey.Controls.Add(Me.BtnDeleteAllShortcuts)
        Me.GBoxKey.Location = New System.Drawing.Point(20, 506)
        Me.GBoxKey.Size = New System.Drawing.Size(780, 70)
        Me.GBoxKey.Text = "Shortcut of the selected function"
        Me.GBoxKey.Name = "GBoxKey"
        Me.GBoxKey.TabIndex = 4
        '
        'CbxCtrl
        '
        Me.CbxCtrl.Location = New System.Drawing.Point(15, 30)
        Me.CbxCtrl.Size = New System.Drawing.Size(80, 22)
        Me.CbxCtrl.Text = "CTRL"
        Me.CbxCtrl.UseVisualStyleBackColor = True
        Me.CbxCtrl.Name = "CbxCtrl"
        Me.CbxCtrl.TabIndex = 0
        '
        'CbxShift
        '
        Me.CbxShift.Location = New System.Drawing.Point(100, 30)
        Me.CbxShift.Size = New System.Drawing.Size(80, 22)
        Me.CbxShift.Text = "SHIFT"
        Me.CbxShift.UseVisualStyleBackColor = True
        Me.CbxShift.Name = "CbxShift"
        Me.CbxShift.TabIndex = 1
        '
        'CbxAlt
        '
        Me.CbxAlt.Location = New System.Drawing.Point(185, 30)
        Me.CbxAlt.Size = New System.Drawing.Size(70, 22)
        Me.CbxAlt.Text = "ALT"
        Me.CbxAlt.UseVisualStyleBackColor = True
        Me.CbxAlt.Name = "CbxAlt"
        Me.CbxAlt.TabIndex = 2
        '
        'LblPlus
        '
        Me.LblPlus.Location = New System.Drawing.Point(262, 32)
        Me.LblPlus.Size = New System.Drawing.Size(20, 20)
        Me.LblPlus.Text = "+"
        Me.LblPlus.Name = "LblPlus"
        Me.LblPlus.TabIndex = 3
        '
        'CbxList
        '
        Me.CbxList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxList.FormattingEnabled = True
        Me.CbxList.Location = New System.Drawing.Point(290, 28)
        Me.CbxList.MaxDropDownItems = 20
        Me.CbxList.Size = New System.Drawing.Size(160, 23)
        Me.CbxList.Name = "CbxList"
        Me.CbxList.TabIndex = 4
        '
        'BtnDeleteShortcut
        '
        Me.BtnDeleteShortcut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDeleteShortcut.Location = New System.Drawing.Point(480, 26)
        Me.BtnDeleteShortcut.Size = New System.Drawing.Size(140, 30)
        Me.BtnDeleteShortcut.Text = "Delete shortcut"
        Me.BtnDeleteShortcut.UseVisualStyleBackColor = True
        Me.BtnDeleteShortcut.Name = "BtnDeleteShortcut"
        Me.BtnDeleteShortcut.TabIndex = 5
        '
        'BtnDeleteAllShortcuts
        '
        Me.BtnDeleteAllShortcuts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDeleteAllShortcuts.Location = New System.Drawing.Point(630, 26)
        Me.BtnDeleteAllShortcuts.Size = New System.Drawing.Size(135, 30)
        Me.BtnDeleteAllShortcuts.Text = "Delete all"
        Me.BtnDeleteAllShortcuts.UseVisualStyleBackColor = True
        Me.BtnDeleteAllShortcuts.Name = "BtnDeleteAllShortcuts"
        Me.BtnDeleteAllShortcuts.TabIndex = 6
        '
        'LblInfo
        '
        Me.LblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LblInfo.Location = New System.Drawing.Point(20, 586)
        Me.LblInfo.Size = New System.Drawing.Size(780, 34)
        Me.LblInfo.Text = "Tick a function to turn its shortcut on. Each shortcut needs CTRL, SHIFT or ALT with its key."
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.TabIndex = 5
        '
        'FrmShortcuts
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 630)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "FrmShortcuts"
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.LvShortcuts)
        Me.Controls.Add(Me.GBoxKey)
        Me.Controls.Add(Me.LblInfo)
        Me.Name = "FrmShortcuts"
        Me.GBoxKey.ResumeLayout(False)
        Me.GBoxKey.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColShortcut As System.Windows.Forms.ColumnHeader
    Friend WithEvents GBoxKey As System.Windows.Forms.GroupBox
    Friend WithEvents LblPlus As System.Windows.Forms.Label
    Friend WithEvents BtnDeleteShortcut As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteAllShortcuts As System.Windows.Forms.Button
    Friend WithEvents LblInfo As System.Windows.Forms.Label
End Class
