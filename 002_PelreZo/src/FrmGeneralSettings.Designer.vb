<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmGeneralSettings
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
        Me.PanelMenu = New System.Windows.Forms.Panel()
        Me.LblMenuTitle = New System.Windows.Forms.Label()
        Me.BtnMenuScenarios = New System.Windows.Forms.Button()
        Me.BtnMenuFontSize = New System.Windows.Forms.Button()
        Me.BtnMenuStacked = New System.Windows.Forms.Button()
        Me.BtnMenuVariancesAbsolute = New System.Windows.Forms.Button()
        Me.BtnMenuVariancesRelative = New System.Windows.Forms.Button()
        Me.BtnMenuComments = New System.Windows.Forms.Button()
        Me.BtnMenuTable = New System.Windows.Forms.Button()
        Me.BtnMenuToolNotes = New System.Windows.Forms.Button()
        Me.BtnMenuShortcuts = New System.Windows.Forms.Button()
        Me.BtnMenuGeneral = New System.Windows.Forms.Button()
        Me.LblActiveStyle = New System.Windows.Forms.Label()
        Me.PanelContent = New System.Windows.Forms.Panel()
        Me.PanelGeneral = New System.Windows.Forms.Panel()
        Me.LblGeneralTitle = New System.Windows.Forms.Label()
        Me.GBoxLanguage = New System.Windows.Forms.GroupBox()
        Me.CbxLanguage = New System.Windows.Forms.ComboBox()
        Me.GBoxPanes = New System.Windows.Forms.GroupBox()
        Me.CheckStartPane = New System.Windows.Forms.CheckBox()
        Me.BtnSaveGeneral = New System.Windows.Forms.Button()
        Me.GBoxTransfer = New System.Windows.Forms.GroupBox()
        Me.LblSettingsFile = New System.Windows.Forms.Label()
        Me.TxtSettingsFile = New System.Windows.Forms.TextBox()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.LblImportParts = New System.Windows.Forms.Label()
        Me.CheckImportShortcuts = New System.Windows.Forms.CheckBox()
        Me.CheckImportProductivity = New System.Windows.Forms.CheckBox()
        Me.CheckImportVisualizations = New System.Windows.Forms.CheckBox()
        Me.RbStylesAll = New System.Windows.Forms.RadioButton()
        Me.RbStyleActive = New System.Windows.Forms.RadioButton()
        Me.BtnExport = New System.Windows.Forms.Button()
        Me.BtnImport = New System.Windows.Forms.Button()
        Me.GBoxReset = New System.Windows.Forms.GroupBox()
        Me.LblReset = New System.Windows.Forms.Label()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.BtnStyleUndo = New System.Windows.Forms.Button()
        Me.BtnStyleSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.PanelMenu.SuspendLayout()
        Me.PanelContent.SuspendLayout()
        Me.PanelGeneral.SuspendLayout()
        Me.GBoxLanguage.SuspendLayout()
        Me.GBoxPanes.SuspendLayout()
        Me.GBoxTransfer.SuspendLayout()
        Me.GBoxReset.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMenu
        '
        Me.PanelMenu.Controls.Add(Me.LblMenuTitle)
        Me.PanelMenu.Controls.Add(Me.BtnMenuScenarios)
        Me.PanelMenu.Controls.Add(Me.BtnMenuFontSize)
        Me.PanelMenu.Controls.Add(Me.BtnMenuStacked)
        Me.PanelMenu.Controls.Add(Me.BtnMenuVariancesAbsolute)
        Me.PanelMenu.Controls.Add(Me.BtnMenuVariancesRelative)
        Me.PanelMenu.Controls.Add(Me.BtnMenuComments)
        Me.PanelMenu.Controls.Add(Me.BtnMenuTable)
        Me.PanelMenu.Controls.Add(Me.BtnMenuToolNotes)
        Me.PanelMenu.Controls.Add(Me.BtnMenuShortcuts)
        Me.PanelMenu.Controls.Add(Me.BtnMenuGeneral)
        Me.PanelMenu.Controls.Add(Me.LblActiveStyle)
        Me.PanelMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelMenu.Location = New System.Drawing.Point(0, 0)
        Me.PanelMenu.Size = New System.Drawing.Size(200, 674)
        Me.PanelMenu.Name = "PanelMenu"
        Me.PanelMenu.TabIndex = 0
        '
        'LblMenuTitle
        '
        Me.LblMenuTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblMenuTitle.Location = New System.Drawing.Point(12, 14)
        Me.LblMenuTitle.Size = New System.Drawing.Size(176, 28)
        Me.LblMenuTitle.Text = "Settings"
        Me.LblMenuTitle.Name = "LblMenuTitle"
        Me.LblMenuTitle.TabIndex = 0
        '
        'BtnMenuScenarios
        '
        Me.BtnMenuScenarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuScenarios.FlatAppearance.BorderSize = 0
        Me.BtnMenuScenarios.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuScenarios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuScenarios.Location = New System.Drawing.Point(12, 54)
        Me.BtnMenuScenarios.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuScenarios.Text = "Standard charts"
        Me.BtnMenuScenarios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuScenarios.UseVisualStyleBackColor = False
        Me.BtnMenuScenarios.Name = "BtnMenuScenarios"
        Me.BtnMenuScenarios.TabIndex = 1
        '
        'BtnMenuFontSize
        '
        Me.BtnMenuFontSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuFontSize.FlatAppearance.BorderSize = 0
        Me.BtnMenuFontSize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuFontSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuFontSize.Location = New System.Drawing.Point(12, 92)
        Me.BtnMenuFontSize.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuFontSize.Text = "Fonts and sizing"
        Me.BtnMenuFontSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuFontSize.UseVisualStyleBackColor = False
        Me.BtnMenuFontSize.Name = "BtnMenuFontSize"
        Me.BtnMenuFontSize.TabIndex = 2
        '
        'BtnMenuStacked
        '
        Me.BtnMenuStacked.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuStacked.FlatAppearance.BorderSize = 0
        Me.BtnMenuStacked.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuStacked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuStacked.Location = New System.Drawing.Point(12, 130)
        Me.BtnMenuStacked.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuStacked.Text = "Stacked charts"
        Me.BtnMenuStacked.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuStacked.UseVisualStyleBackColor = False
        Me.BtnMenuStacked.Name = "BtnMenuStacked"
        Me.BtnMenuStacked.TabIndex = 3
        '
        'BtnMenuVariancesAbsolute
        '
        Me.BtnMenuVariancesAbsolute.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuVariancesAbsolute.FlatAppearance.BorderSize = 0
        Me.BtnMenuVariancesAbsolute.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuVariancesAbsolute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuVariancesAbsolute.Location = New System.Drawing.Point(12, 168)
        Me.BtnMenuVariancesAbsolute.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuVariancesAbsolute.Text = "Absolute variances"
        Me.BtnMenuVariancesAbsolute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuVariancesAbsolute.UseVisualStyleBackColor = False
        Me.BtnMenuVariancesAbsolute.Name = "BtnMenuVariancesAbsolute"
        Me.BtnMenuVariancesAbsolute.TabIndex = 4
        '
        'BtnMenuVariancesRelative
        '
        Me.BtnMenuVariancesRelative.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuVariancesRelative.FlatAppearance.BorderSize = 0
        Me.BtnMenuVariancesRelative.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuVariancesRelative.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuVariancesRelative.Location = New System.Drawing.Point(12, 206)
        Me.BtnMenuVariancesRelative.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuVariancesRelative.Text = "Relative variances"
        Me.BtnMenuVariancesRelative.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuVariancesRelative.UseVisualStyleBackColor = False
        Me.BtnMenuVariancesRelative.Name = "BtnMenuVariancesRelative"
        Me.BtnMenuVariancesRelative.TabIndex = 5
        '
        'BtnMenuComments
        '
        Me.BtnMenuComments.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuComments.FlatAppearance.BorderSize = 0
        Me.BtnMenuComments.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuComments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuComments.Location = New System.Drawing.Point(12, 244)
        Me.BtnMenuComments.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuComments.Text = "Comments"
        Me.BtnMenuComments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuComments.UseVisualStyleBackColor = False
        Me.BtnMenuComments.Name = "BtnMenuComments"
        Me.BtnMenuComments.TabIndex = 6
        '
        'BtnMenuTable
        '
        Me.BtnMenuTable.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuTable.FlatAppearance.BorderSize = 0
        Me.BtnMenuTable.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuTable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuTable.Location = New System.Drawing.Point(12, 282)
        Me.BtnMenuTable.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuTable.Text = "Tables"
        Me.BtnMenuTable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuTable.UseVisualStyleBackColor = False
        Me.BtnMenuTable.Name = "BtnMenuTable"
        Me.BtnMenuTable.TabIndex = 7
        '
        'BtnMenuToolNotes
        '
        Me.BtnMenuToolNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuToolNotes.FlatAppearance.BorderSize = 0
        Me.BtnMenuToolNotes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuToolNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuToolNotes.Location = New System.Drawing.Point(12, 320)
        Me.BtnMenuToolNotes.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuToolNotes.Text = "Notes"
        Me.BtnMenuToolNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuToolNotes.UseVisualStyleBackColor = False
        Me.BtnMenuToolNotes.Name = "BtnMenuToolNotes"
        Me.BtnMenuToolNotes.TabIndex = 8
        '
        'BtnMenuShortcuts
        '
        Me.BtnMenuShortcuts.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuShortcuts.FlatAppearance.BorderSize = 0
        Me.BtnMenuShortcuts.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuShortcuts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuShortcuts.Location = New System.Drawing.Point(12, 358)
        Me.BtnMenuShortcuts.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuShortcuts.Text = "Shortcuts"
        Me.BtnMenuShortcuts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuShortcuts.UseVisualStyleBackColor = False
        Me.BtnMenuShortcuts.Name = "BtnMenuShortcuts"
        Me.BtnMenuShortcuts.TabIndex = 9
        '
        'BtnMenuGeneral
        '
        Me.BtnMenuGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.BtnMenuGeneral.FlatAppearance.BorderSize = 0
        Me.BtnMenuGeneral.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.BtnMenuGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMenuGeneral.Location = New System.Drawing.Point(12, 396)
        Me.BtnMenuGeneral.Size = New System.Drawing.Size(176, 34)
        Me.BtnMenuGeneral.Text = "General"
        Me.BtnMenuGeneral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMenuGeneral.UseVisualStyleBackColor = False
        Me.BtnMenuGeneral.Name = "BtnMenuGeneral"
        Me.BtnMenuGeneral.TabIndex = 10
        '
        'LblActiveStyle
        '
        Me.LblActiveStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LblActiveStyle.Location = New System.Drawing.Point(12, 620)
        Me.LblActiveStyle.Size = New System.Drawing.Size(176, 40)
        Me.LblActiveStyle.Text = ""
        Me.LblActiveStyle.Name = "LblActiveStyle"
        Me.LblActiveStyle.TabIndex = 11
        '
        'PanelContent
        '
        Me.PanelContent.Controls.Add(Me.PanelGeneral)
        Me.PanelContent.BackColor = System.Drawing.Color.White
        Me.PanelContent.Location = New System.Drawing.Point(200, 0)
        Me.PanelContent.Size = New System.Drawing.Size(820, 630)
        Me.PanelContent.Name = "PanelContent"
        Me.PanelContent.TabIndex = 1
        '
        'PanelGeneral
        '
        Me.PanelGeneral.Controls.Add(Me.LblGeneralTitle)
        Me.PanelGeneral.Controls.Add(Me.GBoxLanguage)
        Me.PanelGeneral.Controls.Add(Me.GBoxPanes)
        Me.PanelGeneral.Controls.Add(Me.BtnSaveGeneral)
        Me.PanelGeneral.Controls.Add(Me.GBoxTransfer)
        Me.PanelGeneral.Controls.Add(Me.GBoxReset)
        Me.PanelGeneral.BackColor = System.Drawing.Color.White
        Me.PanelGeneral.Location = New System.Drawing.Point(0, 0)
        Me.PanelGeneral.Size = New System.Drawing.Size(820, 630)
        Me.PanelGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGeneral.Name = "PanelGeneral"
        Me.PanelGeneral.TabIndex = 0
        '
        'LblGeneralTitle
        '
        Me.LblGeneralTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblGeneralTitle.Location = New System.Drawing.Point(20, 14)
        Me.LblGeneralTitle.Size = New System.Drawing.Size(400, 28)
        Me.LblGeneralTitle.Text = "General"
        Me.LblGeneralTitle.Name = "LblGeneralTitle"
        Me.LblGeneralTitle.TabIndex = 0
        '
        'GBoxLanguage
        '
        Me.GBoxLanguage.Controls.Add(Me.CbxLanguage)
        Me.GBoxLanguage.Location = New System.Drawing.Point(20, 50)
        Me.GBoxLanguage.Size = New System.Drawing.Size(380, 70)
        Me.GBoxLanguage.Text = "Language"
        Me.GBoxLanguage.Name = "GBoxLanguage"
        Me.GBoxLanguage.TabIndex = 1
        '
        'CbxLanguage
        '
        Me.CbxLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxLanguage.FormattingEnabled = True
        Me.CbxLanguage.Location = New System.Drawing.Point(15, 28)
        Me.CbxLanguage.Size = New System.Drawing.Size(220, 23)
        Me.CbxLanguage.Name = "CbxLanguage"
        Me.CbxLanguage.TabIndex = 0
        '
        'GBoxPanes
        '
        Me.GBoxPanes.Controls.Add(Me.CheckStartPane)
        Me.GBoxPanes.Location = New System.Drawing.Point(420, 50)
        Me.GBoxPanes.Size = New System.Drawing.Size(380, 70)
        Me.GBoxPanes.Text = "Chart panes"
        Me.GBoxPanes.Name = "GBoxPanes"
        Me.GBoxPanes.TabIndex = 2
        '
        'CheckStartPane
        '
        Me.CheckStartPane.Location = New System.Drawing.Point(15, 28)
        Me.CheckStartPane.Size = New System.Drawing.Size(350, 22)
        Me.CheckStartPane.Text = "Show the start pane when a chart is selected"
        Me.CheckStartPane.UseVisualStyleBackColor = True
        Me.CheckStartPane.Name = "CheckStartPane"
        Me.CheckStartPane.TabIndex = 0
        '
        'BtnSaveGeneral
        '
        Me.BtnSaveGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnSaveGeneral.FlatAppearance.BorderSize = 0
        Me.BtnSaveGeneral.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnSaveGeneral.ForeColor = System.Drawing.Color.White
        Me.BtnSaveGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSaveGeneral.Location = New System.Drawing.Point(680, 130)
        Me.BtnSaveGeneral.Size = New System.Drawing.Size(120, 30)
        Me.BtnSaveGeneral.Text = "Save"
        Me.BtnSaveGeneral.UseVisualStyleBackColor = False
        Me.BtnSaveGeneral.Name = "BtnSaveGeneral"
        Me.BtnSaveGeneral.TabIndex = 3
        '
        'GBoxTransfer
        '
        Me.GBoxTransfer.Controls.Add(Me.LblSettingsFile)
        Me.GBoxTransfer.Controls.Add(Me.TxtSettingsFile)
        Me.GBoxTransfer.Controls.Add(Me.BtnBrowse)
        Me.GBoxTransfer.Controls.Add(Me.LblImportParts)
        Me.GBoxTransfer.Controls.Add(Me.CheckImportShortcuts)
        Me.GBoxTransfer.Controls.Add(Me.CheckImportProductivity)
        Me.GBoxTransfer.Controls.Add(Me.CheckImportVisualizations)
        Me.GBoxTransfer.Controls.Add(Me.RbStylesAll)
        Me.GBoxTransfer.Controls.Add(Me.RbStyleActive)
        Me.GBoxTransfer.Controls.Add(Me.BtnExport)
        Me.GBoxTransfer.Controls.Add(Me.BtnImport)
        Me.GBoxTransfer.Location = New System.Drawing.Point(20, 180)
        Me.GBoxTransfer.Size = New System.Drawing.Size(780, 230)
        Me.GBoxTransfer.Text = "Export and import"
        Me.GBoxTransfer.Name = "GBoxTransfer"
        Me.GBoxTransfer.TabIndex = 4
        '
        'LblSettingsFile
        '
        Me.LblSettingsFile.Location = New System.Drawing.Point(15, 28)
        Me.LblSettingsFile.Size = New System.Drawing.Size(400, 20)
        Me.LblSettingsFile.Text = "Settings file (.config)"
        Me.LblSettingsFile.Name = "LblSettingsFile"
        Me.LblSettingsFile.TabIndex = 0
        '
        'TxtSettingsFile
        '
        Me.TxtSettingsFile.Location = New System.Drawing.Point(15, 50)
        Me.TxtSettingsFile.Size = New System.Drawing.Size(680, 23)
        Me.TxtSettingsFile.Name = "TxtSettingsFile"
        Me.TxtSettingsFile.TabIndex = 1
        '
        'BtnBrowse
        '
        Me.BtnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrowse.Location = New System.Drawing.Point(705, 49)
        Me.BtnBrowse.Size = New System.Drawing.Size(60, 25)
        Me.BtnBrowse.Text = "..."
        Me.BtnBrowse.UseVisualStyleBackColor = True
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.TabIndex = 2
        '
        'LblImportParts
        '
        Me.LblImportParts.Location = New System.Drawing.Point(15, 90)
        Me.LblImportParts.Size = New System.Drawing.Size(400, 20)
        Me.LblImportParts.Text = "Parts to import"
        Me.LblImportParts.Name = "LblImportParts"
        Me.LblImportParts.TabIndex = 3
        '
        'CheckImportShortcuts
        '
        Me.CheckImportShortcuts.Location = New System.Drawing.Point(15, 113)
        Me.CheckImportShortcuts.Size = New System.Drawing.Size(170, 22)
        Me.CheckImportShortcuts.Text = "Shortcuts"
        Me.CheckImportShortcuts.UseVisualStyleBackColor = True
        Me.CheckImportShortcuts.Checked = True
        Me.CheckImportShortcuts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckImportShortcuts.Name = "CheckImportShortcuts"
        Me.CheckImportShortcuts.TabIndex = 4
        '
        'CheckImportProductivity
        '
        Me.CheckImportProductivity.Location = New System.Drawing.Point(15, 138)
        Me.CheckImportProductivity.Size = New System.Drawing.Size(170, 22)
        Me.CheckImportProductivity.Text = "Productivity tools"
        Me.CheckImportProductivity.UseVisualStyleBackColor = True
        Me.CheckImportProductivity.Checked = True
        Me.CheckImportProductivity.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckImportProductivity.Name = "CheckImportProductivity"
        Me.CheckImportProductivity.TabIndex = 5
        '
        'CheckImportVisualizations
        '
        Me.CheckImportVisualizations.Location = New System.Drawing.Point(15, 163)
        Me.CheckImportVisualizations.Size = New System.Drawing.Size(170, 22)
        Me.CheckImportVisualizations.Text = "Visualizations"
        Me.CheckImportVisualizations.UseVisualStyleBackColor = True
        Me.CheckImportVisualizations.Checked = True
        Me.CheckImportVisualizations.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckImportVisualizations.Name = "CheckImportVisualizations"
        Me.CheckImportVisualizations.TabIndex = 6
        '
        'RbStylesAll
        '
        Me.RbStylesAll.Location = New System.Drawing.Point(200, 163)
        Me.RbStylesAll.Size = New System.Drawing.Size(110, 22)
        Me.RbStylesAll.Text = "all styles"
        Me.RbStylesAll.UseVisualStyleBackColor = True
        Me.RbStylesAll.Checked = True
        Me.RbStylesAll.Name = "RbStylesAll"
        Me.RbStylesAll.TabIndex = 7
        '
        'RbStyleActive
        '
        Me.RbStyleActive.Location = New System.Drawing.Point(320, 163)
        Me.RbStyleActive.Size = New System.Drawing.Size(150, 22)
        Me.RbStyleActive.Text = "active style only"
        Me.RbStyleActive.UseVisualStyleBackColor = True
        Me.RbStyleActive.Name = "RbStyleActive"
        Me.RbStyleActive.TabIndex = 8
        '
        'BtnExport
        '
        Me.BtnExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnExport.FlatAppearance.BorderSize = 0
        Me.BtnExport.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnExport.ForeColor = System.Drawing.Color.White
        Me.BtnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExport.Location = New System.Drawing.Point(520, 185)
        Me.BtnExport.Size = New System.Drawing.Size(120, 30)
        Me.BtnExport.Text = "Export"
        Me.BtnExport.UseVisualStyleBackColor = False
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.TabIndex = 9
        '
        'BtnImport
        '
        Me.BtnImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnImport.FlatAppearance.BorderSize = 0
        Me.BtnImport.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnImport.ForeColor = System.Drawing.Color.White
        Me.BtnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImport.Location = New System.Drawing.Point(645, 185)
        Me.BtnImport.Size = New System.Drawing.Size(120, 30)
        Me.BtnImport.Text = "Import"
        Me.BtnImport.UseVisualStyleBackColor = False
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.TabIndex = 10
        '
        'GBoxReset
        '
        Me.GBoxReset.Controls.Add(Me.LblReset)
        Me.GBoxReset.Controls.Add(Me.BtnReset)
        Me.GBoxReset.Location = New System.Drawing.Point(20, 430)
        Me.GBoxReset.Size = New System.Drawing.Size(780, 90)
        Me.GBoxReset.Text = "Default settings"
        Me.GBoxReset.Name = "GBoxReset"
        Me.GBoxReset.TabIndex = 5
        '
        'LblReset
        '
        Me.LblReset.Location = New System.Drawing.Point(15, 28)
        Me.LblReset.Size = New System.Drawing.Size(560, 50)
        Me.LblReset.Text = "Sets all settings back to their defaults. The language, the library paths and logins stay as they are."
        Me.LblReset.Name = "LblReset"
        Me.LblReset.TabIndex = 0
        '
        'BtnReset
        '
        Me.BtnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReset.Location = New System.Drawing.Point(645, 40)
        Me.BtnReset.Size = New System.Drawing.Size(120, 30)
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.UseVisualStyleBackColor = True
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.TabIndex = 1
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.BtnStyleUndo)
        Me.PanelBottom.Controls.Add(Me.BtnStyleSave)
        Me.PanelBottom.Controls.Add(Me.BtnClose)
        Me.PanelBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelBottom.Location = New System.Drawing.Point(200, 630)
        Me.PanelBottom.Size = New System.Drawing.Size(820, 44)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.TabIndex = 2
        '
        'BtnStyleUndo
        '
        Me.BtnStyleUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStyleUndo.Location = New System.Drawing.Point(480, 7)
        Me.BtnStyleUndo.Size = New System.Drawing.Size(100, 30)
        Me.BtnStyleUndo.Text = "Undo"
        Me.BtnStyleUndo.UseVisualStyleBackColor = True
        Me.BtnStyleUndo.Visible = False
        Me.BtnStyleUndo.Name = "BtnStyleUndo"
        Me.BtnStyleUndo.TabIndex = 0
        '
        'BtnStyleSave
        '
        Me.BtnStyleSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnStyleSave.FlatAppearance.BorderSize = 0
        Me.BtnStyleSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnStyleSave.ForeColor = System.Drawing.Color.White
        Me.BtnStyleSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStyleSave.Location = New System.Drawing.Point(590, 7)
        Me.BtnStyleSave.Size = New System.Drawing.Size(100, 30)
        Me.BtnStyleSave.Text = "Save"
        Me.BtnStyleSave.UseVisualStyleBackColor = False
        Me.BtnStyleSave.Visible = False
        Me.BtnStyleSave.Name = "BtnStyleSave"
        Me.BtnStyleSave.TabIndex = 1
        '
        'BtnClose
        '
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Location = New System.Drawing.Point(705, 7)
        Me.BtnClose.Size = New System.Drawing.Size(100, 30)
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.TabIndex = 2
        '
        'FrmGeneralSettings
        '
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(1020, 674)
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
        Me.Text = "PelreZo settings"
        Me.Controls.Add(Me.PanelMenu)
        Me.Controls.Add(Me.PanelContent)
        Me.Controls.Add(Me.PanelBottom)
        Me.Name = "FrmGeneralSettings"
        Me.PanelMenu.ResumeLayout(False)
        Me.PanelMenu.PerformLayout()
        Me.PanelContent.ResumeLayout(False)
        Me.PanelContent.PerformLayout()
        Me.PanelGeneral.ResumeLayout(False)
        Me.PanelGeneral.PerformLayout()
        Me.GBoxLanguage.ResumeLayout(False)
        Me.GBoxLanguage.PerformLayout()
        Me.GBoxPanes.ResumeLayout(False)
        Me.GBoxPanes.PerformLayout()
        Me.GBoxTransfer.ResumeLayout(False)
        Me.GBoxTransfer.PerformLayout()
        Me.GBoxReset.ResumeLayout(False)
        Me.GBoxReset.PerformLayout()
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelBottom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelMenu As System.Windows.Forms.Panel
    Friend WithEvents LblMenuTitle As System.Windows.Forms.Label
    Friend WithEvents BtnMenuScenarios As System.Windows.Forms.Button
    Friend WithEvents BtnMenuFontSize As System.Windows.Forms.Button
    Friend WithEvents BtnMenuStacked As System.Windows.Forms.Button
    Friend WithEvents BtnMenuVariancesAbsolute As System.Windows.Forms.Button
    Friend WithEvents BtnMenuVariancesRelative As System.Windows.Forms.Button
    Friend WithEvents BtnMenuComments As System.Windows.Forms.Button
    Friend WithEvents BtnMenuTable As System.Windows.Forms.Button
    Friend WithEvents BtnMenuToolNotes As System.Windows.Forms.Button
    Friend WithEvents BtnMenuShortcuts As System.Windows.Forms.Button
    Friend WithEvents BtnMenuGeneral As System.Windows.Forms.Button
    Friend WithEvents LblActiveStyle As System.Windows.Forms.Label
    Friend WithEvents PanelContent As System.Windows.Forms.Panel
    Friend WithEvents PanelGeneral As System.Windows.Forms.Panel
    Friend WithEvents LblGeneralTitle As System.Windows.Forms.Label
    Friend WithEvents GBoxLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents CbxLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents GBoxPanes As System.Windows.Forms.GroupBox
    Friend WithEvents CheckStartPane As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSaveGeneral As System.Windows.Forms.Button
    Friend WithEvents GBoxTransfer As System.Windows.Forms.GroupBox
    Friend WithEvents LblSettingsFile As System.Windows.Forms.Label
    Friend WithEvents TxtSettingsFile As System.Windows.Forms.TextBox
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents LblImportParts As System.Windows.Forms.Label
    Friend WithEvents CheckImportShortcuts As System.Windows.Forms.CheckBox
    Friend WithEvents CheckImportProductivity As System.Windows.Forms.CheckBox
    Friend WithEvents CheckImportVisualizations As System.Windows.Forms.CheckBox
    Friend WithEvents RbStylesAll As System.Windows.Forms.RadioButton
    Friend WithEvents RbStyleActive As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExport As System.Windows.Forms.Button
    Friend WithEvents BtnImport As System.Windows.Forms.Button
    Friend WithEvents GBoxReset As System.Windows.Forms.GroupBox
    Friend WithEvents LblReset As System.Windows.Forms.Label
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents BtnStyleUndo As System.Windows.Forms.Button
    Friend WithEvents BtnStyleSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
