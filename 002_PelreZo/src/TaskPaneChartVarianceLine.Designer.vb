<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TaskPaneChartVarianceLine
    Inherits ObroVik.XL.ADXExcelTaskPane

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CbxSeries = New System.Windows.Forms.ComboBox()
        Me.CbxFirstPoint = New System.Windows.Forms.ComboBox()
        Me.CbxSecondPoint = New System.Windows.Forms.ComboBox()
        Me.LblSeries = New System.Windows.Forms.Label()
        Me.LblFirstPoint = New System.Windows.Forms.Label()
        Me.LblSecondPoint = New System.Windows.Forms.Label()
        Me.LblLabelType = New System.Windows.Forms.Label()
        Me.BtnCreate = New System.Windows.Forms.Button()
        Me.CbxSeriesSecond = New System.Windows.Forms.ComboBox()
        Me.CbxSeriesFirst = New System.Windows.Forms.ComboBox()
        Me.LblSeriesTwo = New System.Windows.Forms.Label()
        Me.CheckAbsolute = New System.Windows.Forms.CheckBox()
        Me.CheckRelative = New System.Windows.Forms.CheckBox()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblGeneral = New System.Windows.Forms.Label()
        Me.RadioIncreaseBad = New System.Windows.Forms.RadioButton()
        Me.RadioIncreaseGood = New System.Windows.Forms.RadioButton()
        Me.LblVar = New System.Windows.Forms.Label()
        Me.PanelBack = New System.Windows.Forms.Panel()
        Me.PanelSettings = New System.Windows.Forms.Panel()
        Me.RadioIncreaseNeutral = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelSettingsTOP = New System.Windows.Forms.Panel()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelPoints = New System.Windows.Forms.Panel()
        Me.PanelMulti = New System.Windows.Forms.Panel()
        Me.PanelMainTOP = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBack.SuspendLayout()
        Me.PanelSettings.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PanelPoints.SuspendLayout()
        Me.PanelMulti.SuspendLayout()
        Me.PanelMainTOP.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbxSeries
        '
        Me.CbxSeries.BackColor = System.Drawing.Color.White
        Me.CbxSeries.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeries.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeries.FormattingEnabled = True
        Me.CbxSeries.Location = New System.Drawing.Point(100, 2)
        Me.CbxSeries.Name = "CbxSeries"
        Me.CbxSeries.Size = New System.Drawing.Size(86, 23)
        Me.CbxSeries.TabIndex = 0
        '
        'CbxFirstPoint
        '
        Me.CbxFirstPoint.BackColor = System.Drawing.Color.White
        Me.CbxFirstPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxFirstPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxFirstPoint.FormattingEnabled = True
        Me.CbxFirstPoint.Location = New System.Drawing.Point(100, 4)
        Me.CbxFirstPoint.Name = "CbxFirstPoint"
        Me.CbxFirstPoint.Size = New System.Drawing.Size(86, 23)
        Me.CbxFirstPoint.TabIndex = 1
        '
        'CbxSecondPoint
        '
        Me.CbxSecondPoint.BackColor = System.Drawing.Color.White
        Me.CbxSecondPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSecondPoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSecondPoint.FormattingEnabled = True
        Me.CbxSecondPoint.Location = New System.Drawing.Point(100, 32)
        Me.CbxSecondPoint.Name = "CbxSecondPoint"
        Me.CbxSecondPoint.Size = New System.Drawing.Size(86, 23)
        Me.CbxSecondPoint.TabIndex = 3
        '
        'LblSeries
        '
        Me.LblSeries.AutoSize = True
        Me.LblSeries.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSeries.Location = New System.Drawing.Point(8, 5)
        Me.LblSeries.Name = "LblSeries"
        Me.LblSeries.Size = New System.Drawing.Size(40, 15)
        Me.LblSeries.TabIndex = 3
        Me.LblSeries.Text = "Series:"
        '
        'LblFirstPoint
        '
        Me.LblFirstPoint.AutoSize = True
        Me.LblFirstPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblFirstPoint.Location = New System.Drawing.Point(8, 7)
        Me.LblFirstPoint.Name = "LblFirstPoint"
        Me.LblFirstPoint.Size = New System.Drawing.Size(63, 15)
        Me.LblFirstPoint.TabIndex = 4
        Me.LblFirstPoint.Text = "First point:"
        '
        'LblSecondPoint
        '
        Me.LblSecondPoint.AutoSize = True
        Me.LblSecondPoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSecondPoint.Location = New System.Drawing.Point(8, 36)
        Me.LblSecondPoint.Name = "LblSecondPoint"
        Me.LblSecondPoint.Size = New System.Drawing.Size(80, 15)
        Me.LblSecondPoint.TabIndex = 5
        Me.LblSecondPoint.Text = "Second point:"
        '
        'LblLabelType
        '
        Me.LblLabelType.AutoSize = True
        Me.LblLabelType.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabelType.Location = New System.Drawing.Point(9, 30)
        Me.LblLabelType.Name = "LblLabelType"
        Me.LblLabelType.Size = New System.Drawing.Size(64, 15)
        Me.LblLabelType.TabIndex = 6
        Me.LblLabelType.Text = "Label type:"
        '
        'BtnCreate
        '
        Me.BtnCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnCreate.FlatAppearance.BorderSize = 0
        Me.BtnCreate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnCreate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCreate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnCreate.ForeColor = System.Drawing.Color.White
        Me.BtnCreate.Location = New System.Drawing.Point(90, 198)
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Size = New System.Drawing.Size(120, 27)
        Me.BtnCreate.TabIndex = 9
        Me.BtnCreate.Text = "Create"
        Me.BtnCreate.UseVisualStyleBackColor = False
        '
        'CbxSeriesSecond
        '
        Me.CbxSeriesSecond.BackColor = System.Drawing.Color.White
        Me.CbxSeriesSecond.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesSecond.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesSecond.FormattingEnabled = True
        Me.CbxSeriesSecond.Location = New System.Drawing.Point(192, 31)
        Me.CbxSeriesSecond.Name = "CbxSeriesSecond"
        Me.CbxSeriesSecond.Size = New System.Drawing.Size(98, 23)
        Me.CbxSeriesSecond.TabIndex = 4
        '
        'CbxSeriesFirst
        '
        Me.CbxSeriesFirst.BackColor = System.Drawing.Color.White
        Me.CbxSeriesFirst.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxSeriesFirst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxSeriesFirst.FormattingEnabled = True
        Me.CbxSeriesFirst.Location = New System.Drawing.Point(192, 4)
        Me.CbxSeriesFirst.Name = "CbxSeriesFirst"
        Me.CbxSeriesFirst.Size = New System.Drawing.Size(98, 23)
        Me.CbxSeriesFirst.TabIndex = 2
        '
        'LblSeriesTwo
        '
        Me.LblSeriesTwo.AutoSize = True
        Me.LblSeriesTwo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblSeriesTwo.Location = New System.Drawing.Point(198, 5)
        Me.LblSeriesTwo.Name = "LblSeriesTwo"
        Me.LblSeriesTwo.Size = New System.Drawing.Size(40, 15)
        Me.LblSeriesTwo.TabIndex = 12
        Me.LblSeriesTwo.Text = "Series:"
        '
        'CheckAbsolute
        '
        Me.CheckAbsolute.AutoSize = True
        Me.CheckAbsolute.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckAbsolute.Location = New System.Drawing.Point(117, 53)
        Me.CheckAbsolute.Name = "CheckAbsolute"
        Me.CheckAbsolute.Size = New System.Drawing.Size(73, 19)
        Me.CheckAbsolute.TabIndex = 5
        Me.CheckAbsolute.Text = "Absolute"
        Me.CheckAbsolute.UseVisualStyleBackColor = True
        '
        'CheckRelative
        '
        Me.CheckRelative.AutoSize = True
        Me.CheckRelative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckRelative.Location = New System.Drawing.Point(22, 53)
        Me.CheckRelative.Name = "CheckRelative"
        Me.CheckRelative.Size = New System.Drawing.Size(67, 19)
        Me.CheckRelative.TabIndex = 6
        Me.CheckRelative.Text = "Relative"
        Me.CheckRelative.UseVisualStyleBackColor = True
        '
        'BtnBack
        '
        Me.BtnBack.FlatAppearance.BorderSize = 0
        Me.BtnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.BtnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.Black
        Me.BtnBack.Image = My.Resources.Resources.TP_Back2
        Me.BtnBack.Location = New System.Drawing.Point(277, 12)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(34, 34)
        Me.BtnBack.TabIndex = 71
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.VarLineAdd_32px
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(52, 12)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(206, 34)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Difference marker"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblGeneral
        '
        Me.LblGeneral.AutoSize = True
        Me.LblGeneral.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblGeneral.ForeColor = System.Drawing.Color.Black
        Me.LblGeneral.Location = New System.Drawing.Point(2, 2)
        Me.LblGeneral.Name = "LblGeneral"
        Me.LblGeneral.Size = New System.Drawing.Size(54, 17)
        Me.LblGeneral.TabIndex = 33
        Me.LblGeneral.Text = "General"
        '
        'RadioIncreaseBad
        '
        Me.RadioIncreaseBad.AutoSize = True
        Me.RadioIncreaseBad.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseBad.Location = New System.Drawing.Point(22, 137)
        Me.RadioIncreaseBad.Name = "RadioIncreaseBad"
        Me.RadioIncreaseBad.Size = New System.Drawing.Size(102, 19)
        Me.RadioIncreaseBad.TabIndex = 8
        Me.RadioIncreaseBad.TabStop = True
        Me.RadioIncreaseBad.Text = "Increase is bad"
        Me.RadioIncreaseBad.UseVisualStyleBackColor = True
        '
        'RadioIncreaseGood
        '
        Me.RadioIncreaseGood.AutoSize = True
        Me.RadioIncreaseGood.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseGood.Location = New System.Drawing.Point(22, 112)
        Me.RadioIncreaseGood.Name = "RadioIncreaseGood"
        Me.RadioIncreaseGood.Size = New System.Drawing.Size(110, 19)
        Me.RadioIncreaseGood.TabIndex = 7
        Me.RadioIncreaseGood.TabStop = True
        Me.RadioIncreaseGood.Text = "Increase is good"
        Me.RadioIncreaseGood.UseVisualStyleBackColor = True
        '
        'LblVar
        '
        Me.LblVar.AutoSize = True
        Me.LblVar.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblVar.ForeColor = System.Drawing.Color.Black
        Me.LblVar.Location = New System.Drawing.Point(3, 3)
        Me.LblVar.Name = "LblVar"
        Me.LblVar.Size = New System.Drawing.Size(57, 17)
        Me.LblVar.TabIndex = 33
        Me.LblVar.Text = "Settings"
        '
        'PanelBack
        '
        Me.PanelBack.Controls.Add(Me.PanelSettings)
        Me.PanelBack.Controls.Add(Me.PanelSettingsTOP)
        Me.PanelBack.Controls.Add(Me.PanelMain)
        Me.PanelBack.Location = New System.Drawing.Point(12, 62)
        Me.PanelBack.Name = "PanelBack"
        Me.PanelBack.Size = New System.Drawing.Size(300, 403)
        Me.PanelBack.TabIndex = 72
        '
        'PanelSettings
        '
        Me.PanelSettings.BackColor = System.Drawing.Color.White
        Me.PanelSettings.Controls.Add(Me.RadioIncreaseNeutral)
        Me.PanelSettings.Controls.Add(Me.Label1)
        Me.PanelSettings.Controls.Add(Me.LblVar)
        Me.PanelSettings.Controls.Add(Me.LblLabelType)
        Me.PanelSettings.Controls.Add(Me.BtnCreate)
        Me.PanelSettings.Controls.Add(Me.CheckAbsolute)
        Me.PanelSettings.Controls.Add(Me.CheckRelative)
        Me.PanelSettings.Controls.Add(Me.RadioIncreaseBad)
        Me.PanelSettings.Controls.Add(Me.RadioIncreaseGood)
        Me.PanelSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSettings.Location = New System.Drawing.Point(0, 130)
        Me.PanelSettings.Name = "PanelSettings"
        Me.PanelSettings.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelSettings.Size = New System.Drawing.Size(300, 243)
        Me.PanelSettings.TabIndex = 2
        '
        'RadioIncreaseNeutral
        '
        Me.RadioIncreaseNeutral.AutoSize = True
        Me.RadioIncreaseNeutral.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioIncreaseNeutral.Location = New System.Drawing.Point(22, 162)
        Me.RadioIncreaseNeutral.Name = "RadioIncreaseNeutral"
        Me.RadioIncreaseNeutral.Size = New System.Drawing.Size(119, 19)
        Me.RadioIncreaseNeutral.TabIndex = 35
        Me.RadioIncreaseNeutral.TabStop = True
        Me.RadioIncreaseNeutral.Text = "Increase is neutral"
        Me.RadioIncreaseNeutral.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 15)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Value increase treatment:"
        '
        'PanelSettingsTOP
        '
        Me.PanelSettingsTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSettingsTOP.Location = New System.Drawing.Point(0, 120)
        Me.PanelSettingsTOP.Name = "PanelSettingsTOP"
        Me.PanelSettingsTOP.Size = New System.Drawing.Size(300, 10)
        Me.PanelSettingsTOP.TabIndex = 1
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.PanelPoints)
        Me.PanelMain.Controls.Add(Me.PanelMulti)
        Me.PanelMain.Controls.Add(Me.PanelMainTOP)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelMain.Size = New System.Drawing.Size(300, 120)
        Me.PanelMain.TabIndex = 0
        '
        'PanelPoints
        '
        Me.PanelPoints.Controls.Add(Me.LblFirstPoint)
        Me.PanelPoints.Controls.Add(Me.CbxSecondPoint)
        Me.PanelPoints.Controls.Add(Me.CbxSeriesSecond)
        Me.PanelPoints.Controls.Add(Me.CbxFirstPoint)
        Me.PanelPoints.Controls.Add(Me.LblSecondPoint)
        Me.PanelPoints.Controls.Add(Me.CbxSeriesFirst)
        Me.PanelPoints.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPoints.Location = New System.Drawing.Point(1, 56)
        Me.PanelPoints.Name = "PanelPoints"
        Me.PanelPoints.Size = New System.Drawing.Size(298, 60)
        Me.PanelPoints.TabIndex = 73
        '
        'PanelMulti
        '
        Me.PanelMulti.Controls.Add(Me.LblSeries)
        Me.PanelMulti.Controls.Add(Me.LblSeriesTwo)
        Me.PanelMulti.Controls.Add(Me.CbxSeries)
        Me.PanelMulti.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMulti.Location = New System.Drawing.Point(1, 26)
        Me.PanelMulti.Name = "PanelMulti"
        Me.PanelMulti.Size = New System.Drawing.Size(298, 30)
        Me.PanelMulti.TabIndex = 73
        '
        'PanelMainTOP
        '
        Me.PanelMainTOP.Controls.Add(Me.LblGeneral)
        Me.PanelMainTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMainTOP.Location = New System.Drawing.Point(1, 1)
        Me.PanelMainTOP.Name = "PanelMainTOP"
        Me.PanelMainTOP.Size = New System.Drawing.Size(298, 25)
        Me.PanelMainTOP.TabIndex = 73
        '
        'TaskPaneChartVarianceLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(340, 684)
        Me.Controls.Add(Me.PanelBack)
        Me.Controls.Add(Me.BtnBack)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTitle)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TaskPaneChartVarianceLine"
        Me.ShowIcon = False
        Me.Text = "Variance line creator"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBack.ResumeLayout(False)
        Me.PanelSettings.ResumeLayout(False)
        Me.PanelSettings.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelPoints.ResumeLayout(False)
        Me.PanelPoints.PerformLayout()
        Me.PanelMulti.ResumeLayout(False)
        Me.PanelMulti.PerformLayout()
        Me.PanelMainTOP.ResumeLayout(False)
        Me.PanelMainTOP.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CbxSeries As ComboBox
    Friend WithEvents CbxFirstPoint As ComboBox
    Friend WithEvents CbxSecondPoint As ComboBox
    Friend WithEvents LblSeries As Label
    Friend WithEvents LblFirstPoint As Label
    Friend WithEvents LblSecondPoint As Label
    Friend WithEvents LblLabelType As Label
    Friend WithEvents BtnCreate As Button
    Friend WithEvents CbxSeriesSecond As ComboBox
    Friend WithEvents CbxSeriesFirst As ComboBox
    Friend WithEvents LblSeriesTwo As Label
    Friend WithEvents CheckAbsolute As CheckBox
    Friend WithEvents CheckRelative As CheckBox
    Friend WithEvents LblTitle As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LblGeneral As Label
    Friend WithEvents RadioIncreaseBad As RadioButton
    Friend WithEvents RadioIncreaseGood As RadioButton
    Friend WithEvents LblVar As Label
    Friend WithEvents BtnBack As Button
    Friend WithEvents PanelBack As Panel
    Friend WithEvents PanelSettings As Panel
    Friend WithEvents PanelSettingsTOP As Panel
    Friend WithEvents PanelMain As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents PanelMulti As Panel
    Friend WithEvents PanelMainTOP As Panel
    Friend WithEvents PanelPoints As Panel
    Friend WithEvents RadioIncreaseNeutral As RadioButton
End Class
