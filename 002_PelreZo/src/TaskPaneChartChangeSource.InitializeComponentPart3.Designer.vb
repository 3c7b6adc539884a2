Imports ObroVik.XL
Imports System.ComponentModel
Imports System.Windows.Forms
Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPaneChartChangeSource))
        Me.TxtLine43.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine43.Location = New System.Drawing.Point(6, 92)
        Me.TxtLine43.Name = "TxtLine43"
        Me.TxtLine43.ReadOnly = True
        Me.TxtLine43.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine43.TabIndex = 302
        Me.TxtLine43.TabStop = False
        'BtnLineAdd42
        Me.BtnLineAdd42.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd42.Image = CType(resources.GetObject("BtnLineAdd42.Image"), System.Drawing.Image)
        Me.BtnLineAdd42.Location = New System.Drawing.Point(162, 61)
        Me.BtnLineAdd42.Name = "BtnLineAdd42"
        Me.BtnLineAdd42.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd42.TabIndex = 305
        Me.BtnLineAdd42.TabStop = False
        Me.BtnLineAdd42.UseVisualStyleBackColor = True
        'BtnLineCancel41
        Me.BtnLineCancel41.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel41.Image = CType(resources.GetObject("BtnLineCancel41.Image"), System.Drawing.Image)
        Me.BtnLineCancel41.Location = New System.Drawing.Point(193, 30)
        Me.BtnLineCancel41.Name = "BtnLineCancel41"
        Me.BtnLineCancel41.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel41.TabIndex = 310
        Me.BtnLineCancel41.TabStop = False
        Me.BtnLineCancel41.UseVisualStyleBackColor = True
        'BtnLineAdd44
        Me.BtnLineAdd44.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd44.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd44.Image = CType(resources.GetObject("BtnLineAdd44.Image"), System.Drawing.Image)
        Me.BtnLineAdd44.Location = New System.Drawing.Point(162, 123)
        Me.BtnLineAdd44.Name = "BtnLineAdd44"
        Me.BtnLineAdd44.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd44.TabIndex = 309
        Me.BtnLineAdd44.TabStop = False
        Me.BtnLineAdd44.UseVisualStyleBackColor = True
        'TxtLine41
        Me.TxtLine41.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine41.Location = New System.Drawing.Point(6, 30)
        Me.TxtLine41.Name = "TxtLine41"
        Me.TxtLine41.ReadOnly = True
        Me.TxtLine41.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine41.TabIndex = 300
        Me.TxtLine41.TabStop = False
        'PanelStandardLine5
        Me.PanelStandardLine5.Controls.Add(Me.Label14)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineCancel54)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineCancel53)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineAdd51)
        Me.PanelStandardLine5.Controls.Add(Me.TxtLine52)
        Me.PanelStandardLine5.Controls.Add(Me.TxtLine54)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineCancel52)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineAdd53)
        Me.PanelStandardLine5.Controls.Add(Me.TxtLine53)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineAdd52)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineCancel51)
        Me.PanelStandardLine5.Controls.Add(Me.BtnLineAdd54)
        Me.PanelStandardLine5.Controls.Add(Me.TxtLine51)
        Me.PanelStandardLine5.Location = New System.Drawing.Point(254, 206)
        Me.PanelStandardLine5.Name = "PanelStandardLine5"
        Me.PanelStandardLine5.Size = New System.Drawing.Size(236, 160)
        Me.PanelStandardLine5.TabIndex = 279
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 15)
        Me.Label14.TabIndex = 325
        Me.Label14.Text = "Line 5:"
        'BtnLineCancel54
        Me.BtnLineCancel54.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel54.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel54.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel54.Image = CType(resources.GetObject("BtnLineCancel54.Image"), System.Drawing.Image)
        Me.BtnLineCancel54.Location = New System.Drawing.Point(193, 123)
        Me.BtnLineCancel54.Name = "BtnLineCancel54"
        Me.BtnLineCancel54.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel54.TabIndex = 321
        Me.BtnLineCancel54.TabStop = False
        Me.BtnLineCancel54.UseVisualStyleBackColor = True
        'BtnLineCancel53
        Me.BtnLineCancel53.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel53.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel53.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel53.Image = CType(resources.GetObject("BtnLineCancel53.Image"), System.Drawing.Image)
        Me.BtnLineCancel53.Location = New System.Drawing.Point(193, 92)
        Me.BtnLineCancel53.Name = "BtnLineCancel53"
        Me.BtnLineCancel53.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel53.TabIndex = 319
        Me.BtnLineCancel53.TabStop = False
        Me.BtnLineCancel53.UseVisualStyleBackColor = True
        'BtnLineAdd51
        Me.BtnLineAdd51.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd51.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd51.Image = CType(resources.GetObject("BtnLineAdd51.Image"), System.Drawing.Image)
        Me.BtnLineAdd51.Location = New System.Drawing.Point(162, 30)
        Me.BtnLineAdd51.Name = "BtnLineAdd51"
        Me.BtnLineAdd51.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd51.TabIndex = 324
        Me.BtnLineAdd51.TabStop = False
        Me.BtnLineAdd51.UseVisualStyleBackColor = True
        'TxtLine52
        Me.TxtLine52.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine52.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine52.Location = New System.Drawing.Point(6, 61)
        Me.TxtLine52.Name = "TxtLine52"
        Me.TxtLine52.ReadOnly = True
        Me.TxtLine52.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine52.TabIndex = 314
        Me.TxtLine52.TabStop = False
        'TxtLine54
        Me.TxtLine54.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine54.Location = New System.Drawing.Point(6, 123)
        Me.TxtLine54.Name = "TxtLine54"
        Me.TxtLine54.ReadOnly = True
        Me.TxtLine54.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine54.TabIndex = 316
        Me.TxtLine54.TabStop = False
        'BtnLineCancel52
        Me.BtnLineCancel52.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel52.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel52.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel52.Image = CType(resources.GetObject("BtnLineCancel52.Image"), System.Drawing.Image)
        Me.BtnLineCancel52.Location = New System.Drawing.Point(193, 61)
        Me.BtnLineCancel52.Name = "BtnLineCancel52"
        Me.BtnLineCancel52.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel52.TabIndex = 317
        Me.BtnLineCancel52.TabStop = False
        Me.BtnLineCancel52.UseVisualStyleBackColor = True
        'BtnLineAdd53
        Me.BtnLineAdd53.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd53.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd53.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd53.Image = CType(resources.GetObject("BtnLineAdd53.Image"), System.Drawing.Image)
        Me.BtnLineAdd53.Location = New System.Drawing.Point(162, 92)
        Me.BtnLineAdd53.Name = "BtnLineAdd53"
        Me.BtnLineAdd53.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd53.TabIndex = 320
        Me.BtnLineAdd53.TabStop = False
        Me.BtnLineAdd53.UseVisualStyleBackColor = True
        'TxtLine53
        Me.TxtLine53.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine53.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine53.Location = New System.Drawing.Point(6, 92)
        Me.TxtLine53.Name = "TxtLine53"
        Me.TxtLine53.ReadOnly = True
        Me.TxtLine53.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine53.TabIndex = 315
        Me.TxtLine53.TabStop = False
        'BtnLineAdd52
        Me.BtnLineAdd52.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd52.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd52.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd52.Image = CType(resources.GetObject("BtnLineAdd52.Image"), System.Drawing.Image)
        Me.BtnLineAdd52.Location = New System.Drawing.Point(162, 61)
        Me.BtnLineAdd52.Name = "BtnLineAdd52"
        Me.BtnLineAdd52.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd52.TabIndex = 318
        Me.BtnLineAdd52.TabStop = False
        Me.BtnLineAdd52.UseVisualStyleBackColor = True
        'BtnLineCancel51
        Me.BtnLineCancel51.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel51.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel51.Image = CType(resources.GetObject("BtnLineCancel51.Image"), System.Drawing.Image)
        Me.BtnLineCancel51.Location = New System.Drawing.Point(193, 30)
        Me.BtnLineCancel51.Name = "BtnLineCancel51"
        Me.BtnLineCancel51.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel51.TabIndex = 323
        Me.BtnLineCancel51.TabStop = False
        Me.BtnLineCancel51.UseVisualStyleBackColor = True
        'BtnLineAdd54
        Me.BtnLineAdd54.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd54.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd54.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd54.Image = CType(resources.GetObject("BtnLineAdd54.Image"), System.Drawing.Image)
        Me.BtnLineAdd54.Location = New System.Drawing.Point(162, 123)
        Me.BtnLineAdd54.Name = "BtnLineAdd54"
        Me.BtnLineAdd54.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd54.TabIndex = 322
        Me.BtnLineAdd54.TabStop = False
        Me.BtnLineAdd54.UseVisualStyleBackColor = True
        'TxtLine51
        Me.TxtLine51.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine51.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine51.Location = New System.Drawing.Point(6, 30)
        Me.TxtLine51.Name = "TxtLine51"
        Me.TxtLine51.ReadOnly = True
        Me.TxtLine51.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine51.TabIndex = 313
        Me.TxtLine51.TabStop = False
        'PanelStandardLine6
        Me.PanelStandardLine6.Controls.Add(Me.Label16)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineCancel64)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineCancel63)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineAdd61)
        Me.PanelStandardLine6.Controls.Add(Me.TxtLine62)
        Me.PanelStandardLine6.Controls.Add(Me.TxtLine64)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineCancel62)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineAdd63)
        Me.PanelStandardLine6.Controls.Add(Me.TxtLine63)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineAdd62)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineCancel61)
        Me.PanelStandardLine6.Controls.Add(Me.BtnLineAdd64)
        Me.PanelStandardLine6.Controls.Add(Me.TxtLine61)
        Me.PanelStandardLine6.Location = New System.Drawing.Point(496, 206)
        Me.PanelStandardLine6.Name = "PanelStandardLine6"
        Me.PanelStandardLine6.Size = New System.Drawing.Size(236, 160)
        Me.PanelStandardLine6.TabIndex = 279
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 15)
        Me.Label16.TabIndex = 338
        Me.Label16.Text = "Line 6:"
        'BtnLineCancel64
        Me.BtnLineCancel64.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel64.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel64.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel64.Image = CType(resources.GetObject("BtnLineCancel64.Image"), System.Drawing.Image)
        Me.BtnLineCancel64.Location = New System.Drawing.Point(193, 123)
        Me.BtnLineCancel64.Name = "BtnLineCancel64"
        Me.BtnLineCancel64.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel64.TabIndex = 334
        Me.BtnLineCancel64.TabStop = False
        Me.BtnLineCancel64.UseVisualStyleBackColor = True
        'BtnLineCancel63
        Me.BtnLineCancel63.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel63.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel63.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel63.Image = CType(resources.GetObject("BtnLineCancel63.Image"), System.Drawing.Image)
        Me.BtnLineCancel63.Location = New System.Drawing.Point(193, 92)
        Me.BtnLineCancel63.Name = "BtnLineCancel63"
        Me.BtnLineCancel63.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel63.TabIndex = 332
        Me.BtnLineCancel63.TabStop = False
        Me.BtnLineCancel63.UseVisualStyleBackColor = True
        'BtnLineAdd61
        Me.BtnLineAdd61.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd61.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd61.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd61.Image = CType(resources.GetObject("BtnLineAdd61.Image"), System.Drawing.Image)
        Me.BtnLineAdd61.Location = New System.Drawing.Point(162, 30)
        Me.BtnLineAdd61.Name = "BtnLineAdd61"
        Me.BtnLineAdd61.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd61.TabIndex = 337
        Me.BtnLineAdd61.TabStop = False
        Me.BtnLineAdd61.UseVisualStyleBackColor = True
        'TxtLine62
        Me.TxtLine62.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine62.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine62.Location = New System.Drawing.Point(6, 61)
        Me.TxtLine62.Name = "TxtLine62"
        Me.TxtLine62.ReadOnly = True
        Me.TxtLine62.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine62.TabIndex = 327
        Me.TxtLine62.TabStop = False
        'TxtLine64
        Me.TxtLine64.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine64.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine64.Location = New System.Drawing.Point(6, 123)
        Me.TxtLine64.Name = "TxtLine64"
        Me.TxtLine64.ReadOnly = True
        Me.TxtLine64.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine64.TabIndex = 329
        Me.TxtLine64.TabStop = False
        'BtnLineCancel62
        Me.BtnLineCancel62.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel62.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel62.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel62.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel62.Image = CType(resources.GetObject("BtnLineCancel62.Image"), System.Drawing.Image)
        Me.BtnLineCancel62.Location = New System.Drawing.Point(193, 61)
        Me.BtnLineCancel62.Name = "BtnLineCancel62"
        Me.BtnLineCancel62.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel62.TabIndex = 330
        Me.BtnLineCancel62.TabStop = False
        Me.BtnLineCancel62.UseVisualStyleBackColor = True
        'BtnLineAdd63
        Me.BtnLineAdd63.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd63.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd63.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd63.Image = CType(resources.GetObject("BtnLineAdd63.Image"), System.Drawing.Image)
        Me.BtnLineAdd63.Location = New System.Drawing.Point(162, 92)
        Me.BtnLineAdd63.Name = "BtnLineAdd63"
        Me.BtnLineAdd63.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd63.TabIndex = 333
        Me.BtnLineAdd63.TabStop = False
        Me.BtnLineAdd63.UseVisualStyleBackColor = True
        'TxtLine63
        Me.TxtLine63.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine63.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine63.Location = New System.Drawing.Point(6, 92)
        Me.TxtLine63.Name = "TxtLine63"
        Me.TxtLine63.ReadOnly = True
        Me.TxtLine63.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine63.TabIndex = 328
        Me.TxtLine63.TabStop = False
        'BtnLineAdd62
        Me.BtnLineAdd62.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd62.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd62.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd62.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd62.Image = CType(resources.GetObject("BtnLineAdd62.Image"), System.Drawing.Image)
        Me.BtnLineAdd62.Location = New System.Drawing.Point(162, 61)
        Me.BtnLineAdd62.Name = "BtnLineAdd62"
        Me.BtnLineAdd62.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd62.TabIndex = 331
        Me.BtnLineAdd62.TabStop = False
        Me.BtnLineAdd62.UseVisualStyleBackColor = True
        'BtnLineCancel61
        Me.BtnLineCancel61.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineCancel61.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineCancel61.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineCancel61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineCancel61.Image = CType(resources.GetObject("BtnLineCancel61.Image"), System.Drawing.Image)
        Me.BtnLineCancel61.Location = New System.Drawing.Point(193, 30)
        Me.BtnLineCancel61.Name = "BtnLineCancel61"
        Me.BtnLineCancel61.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineCancel61.TabIndex = 336
        Me.BtnLineCancel61.TabStop = False
        Me.BtnLineCancel61.UseVisualStyleBackColor = True
        'BtnLineAdd64
        Me.BtnLineAdd64.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLineAdd64.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLineAdd64.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLineAdd64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLineAdd64.Image = CType(resources.GetObject("BtnLineAdd64.Image"), System.Drawing.Image)
        Me.BtnLineAdd64.Location = New System.Drawing.Point(162, 123)
        Me.BtnLineAdd64.Name = "BtnLineAdd64"
        Me.BtnLineAdd64.Size = New System.Drawing.Size(23, 23)
        Me.BtnLineAdd64.TabIndex = 335
        Me.BtnLineAdd64.TabStop = False
        Me.BtnLineAdd64.UseVisualStyleBackColor = True
        'TxtLine61
        Me.TxtLine61.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLine61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLine61.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLine61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLine61.Location = New System.Drawing.Point(6, 30)
        Me.TxtLine61.Name = "TxtLine61"
        Me.TxtLine61.ReadOnly = True
        Me.TxtLine61.Size = New System.Drawing.Size(150, 23)
        Me.TxtLine61.TabIndex = 326
        Me.TxtLine61.TabStop = False
        'BtnUpdate
        Me.BtnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.BtnUpdate.FlatAppearance.BorderSize = 0
        Me.BtnUpdate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BtnUpdate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUpdate.Location = New System.Drawing.Point(441, 276)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(125, 30)
        Me.BtnUpdate.TabIndex = 282
        Me.BtnUpdate.Text = "Update chart"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        'PanelStandardLine
        Me.PanelStandardLine.BackColor = System.Drawing.Color.White
        Me.PanelStandardLine.Controls.Add(Me.Label4)
        Me.PanelStandardLine.Controls.Add(Me.BtnLineNext)
        Me.PanelStandardLine.Controls.Add(Me.BtnLinePrevious)
        Me.PanelStandardLine.Controls.Add(Me.PanelStandardLine4)
        Me.PanelStandardLine.Controls.Add(Me.PanelStandardLine1)
        Me.PanelStandardLine.Controls.Add(Me.PanelStandardLine3)
        Me.PanelStandardLine.Controls.Add(Me.PanelStandardLine5)
        Me.PanelStandardLine.Controls.Add(Me.PanelStandardLine2)
        Me.PanelStandardLine.Controls.Add(Me.PanelStandardLine6)
        Me.PanelStandardLine.Location = New System.Drawing.Point(614, 207)
        Me.PanelStandardLine.Name = "PanelStandardLine"
        Me.PanelStandardLine.Size = New System.Drawing.Size(745, 387)
        Me.PanelStandardLine.TabIndex = 283
        'PanelTornadoLabels
        Me.PanelTornadoLabels.BackColor = System.Drawing.Color.White
        Me.PanelTornadoLabels.Controls.Add(Me.Label17)
        Me.PanelTornadoLabels.Controls.Add(Me.Label18)
        Me.PanelTornadoLabels.Controls.Add(Me.BtnTornadoLabLeftCancel)
        Me.PanelTornadoLabels.Controls.Add(Me.BtnTornadoLabRightAdd)
        Me.PanelTornadoLabels.Controls.Add(Me.TxtTopLabelLeft)
        Me.PanelTornadoLabels.Controls.Add(Me.TxtTopLabelRight)
        Me.PanelTornadoLabels.Controls.Add(Me.BtnTornadoLabLeftAdd)
        Me.PanelTornadoLabels.Controls.Add(Me.BtnTornadoLabRightCancel)
        Me.PanelTornadoLabels.Location = New System.Drawing.Point(348, 39)
        Me.PanelTornadoLabels.Name = "PanelTornadoLabels"
        Me.PanelTornadoLabels.Size = New System.Drawing.Size(236, 135)
        Me.PanelTornadoLabels.TabIndex = 284
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 15)
        Me.Label17.TabIndex = 341
        Me.Label17.Text = "Right top label:"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 15)
        Me.Label18.TabIndex = 340
        Me.Label18.Text = "Left top label:"
        'BtnTornadoLabLeftCancel
        Me.BtnTornadoLabLeftCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnTornadoLabLeftCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnTornadoLabLeftCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTornadoLabLeftCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTornadoLabLeftCancel.Image = CType(resources.GetObject("BtnTornadoLabLeftCancel.Image"), System.Drawing.Image)
        Me.BtnTornadoLabLeftCancel.Location = New System.Drawing.Point(193, 31)
        Me.BtnTornadoLabLeftCancel.Name = "BtnTornadoLabLeftCancel"
        Me.BtnTornadoLabLeftCancel.Size = New System.Drawing.Size(25, 25)
        Me.BtnTornadoLabLeftCancel.TabIndex = 335
        Me.BtnTornadoLabLeftCancel.TabStop = False
        Me.BtnTornadoLabLeftCancel.UseVisualStyleBackColor = True
        'BtnTornadoLabRightAdd
        Me.BtnTornadoLabRightAdd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnTornadoLabRightAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnTornadoLabRightAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTornadoLabRightAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTornadoLabRightAdd.Image = CType(resources.GetObject("BtnTornadoLabRightAdd.Image"), System.Drawing.Image)
        Me.BtnTornadoLabRightAdd.Location = New System.Drawing.Point(162, 92)
        Me.BtnTornadoLabRightAdd.Name = "BtnTornadoLabRightAdd"
        Me.BtnTornadoLabRightAdd.Size = New System.Drawing.Size(25, 25)
        Me.BtnTornadoLabRightAdd.TabIndex = 339
        Me.BtnTornadoLabRightAdd.TabStop = False
        Me.BtnTornadoLabRightAdd.UseVisualStyleBackColor = True
        'TxtTopLabelLeft
        Me.TxtTopLabelLeft.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTopLabelLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTopLabelLeft.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtTopLabelLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtTopLabelLeft.Location = New System.Drawing.Point(6, 31)
        Me.TxtTopLabelLeft.Name = "TxtTopLabelLeft"
        Me.TxtTopLabelLeft.ReadOnly = True
        Me.TxtTopLabelLeft.Size = New System.Drawing.Size(150, 25)
        Me.TxtTopLabelLeft.TabIndex = 334
        Me.TxtTopLabelLeft.TabStop = False
        'TxtTopLabelRight
        Me.TxtTopLabelRight.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTopLabelRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTopLabelRight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtTopLabelRight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtTopLabelRight.Location = New System.Drawing.Point(6, 92)
        Me.TxtTopLabelRight.Name = "TxtTopLabelRight"
        Me.TxtTopLabelRight.ReadOnly = True
        Me.TxtTopLabelRight.Size = New System.Drawing.Size(150, 25)
        Me.TxtTopLabelRight.TabIndex = 337
        Me.TxtTopLabelRight.TabStop = False
        'BtnTornadoLabLeftAdd
        Me.BtnTornadoLabLeftAdd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnTornadoLabLeftAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnTornadoLabLeftAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTornadoLabLeftAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTornadoLabLeftAdd.Image = CType(resources.GetObject("BtnTornadoLabLeftAdd.Image"), System.Drawing.Image)
        Me.BtnTornadoLabLeftAdd.Location = New System.Drawing.Point(162, 31)
        Me.BtnTornadoLabLeftAdd.Name = "BtnTornadoLabLeftAdd"
        Me.BtnTornadoLabLeftAdd.Size = New System.Drawing.Size(25, 25)
        Me.BtnTornadoLabLeftAdd.TabIndex = 336
        Me.BtnTornadoLabLeftAdd.TabStop = False
        Me.BtnTornadoLabLeftAdd.UseVisualStyleBackColor = True
        'BtnTornadoLabRightCancel
        Me.BtnTornadoLabRightCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnTornadoLabRightCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnTornadoLabRightCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTornadoLabRightCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTornadoLabRightCancel.Image = CType(resources.GetObject("BtnTornadoLabRightCancel.Image"), System.Drawing.Image)
        Me.BtnTornadoLabRightCancel.Location = New System.Drawing.Point(193, 92)
        Me.BtnTornadoLabRightCancel.Name = "BtnTornadoLabRightCancel"
        Me.BtnTornadoLabRightCancel.Size = New System.Drawing.Size(25, 25)
        Me.BtnTornadoLabRightCancel.TabIndex = 338
        Me.BtnTornadoLabRightCancel.TabStop = False
        Me.BtnTornadoLabRightCancel.UseVisualStyleBackColor = True
        'PanelPivotLine1
        Me.PanelPivotLine1.BackColor = System.Drawing.Color.White
        Me.PanelPivotLine1.Controls.Add(Me.Label13)
        Me.PanelPivotLine1.Controls.Add(Me.CbxDataPivotName1)
        Me.PanelPivotLine1.Location = New System.Drawing.Point(45, 188)
        Me.PanelPivotLine1.Name = "PanelPivotLine1"
        Me.PanelPivotLine1.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLine1.TabIndex = 287
        'PanelPivotLine2
        Me.PanelPivotLine2.BackColor = System.Drawing.Color.White
        Me.PanelPivotLine2.Controls.Add(Me.Label15)
        Me.PanelPivotLine2.Controls.Add(Me.CbxDataPivotName2)
        Me.PanelPivotLine2.Location = New System.Drawing.Point(45, 249)
        Me.PanelPivotLine2.Name = "PanelPivotLine2"
        Me.PanelPivotLine2.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLine2.TabIndex = 288
        'PanelPivotLine3
        Me.PanelPivotLine3.BackColor = System.Drawing.Color.White
        Me.PanelPivotLine3.Controls.Add(Me.Label5)
        Me.PanelPivotLine3.Controls.Add(Me.CbxDataPivotName3)
        Me.PanelPivotLine3.Location = New System.Drawing.Point(45, 310)
        Me.PanelPivotLine3.Name = "PanelPivotLine3"
        Me.PanelPivotLine3.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLine3.TabIndex = 289
        'PanelPivotLine4
        Me.PanelPivotLine4.BackColor = System.Drawing.Color.White
        Me.PanelPivotLine4.Controls.Add(Me.Label21)
        Me.PanelPivotLine4.Controls.Add(Me.CbxDataPivotName4)
        Me.PanelPivotLine4.Location = New System.Drawing.Point(45, 371)
        Me.PanelPivotLine4.Name = "PanelPivotLine4"
        Me.PanelPivotLine4.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLine4.TabIndex = 290
        'PanelPivotLine5
        Me.PanelPivotLine5.BackColor = System.Drawing.Color.White
        Me.PanelPivotLine5.Controls.Add(Me.Label22)
        Me.PanelPivotLine5.Controls.Add(Me.CbxDataPivotName5)
        Me.PanelPivotLine5.Location = New System.Drawing.Point(45, 432)
        Me.PanelPivotLine5.Name = "PanelPivotLine5"
        Me.PanelPivotLine5.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLine5.TabIndex = 291
        'PanelPivotLine6
        Me.PanelPivotLine6.BackColor = System.Drawing.Color.White
        Me.PanelPivotLine6.Controls.Add(Me.CbxDataPivotName6)
        Me.PanelPivotLine6.Controls.Add(Me.Label23)
        Me.PanelPivotLine6.Location = New System.Drawing.Point(45, 493)
        Me.PanelPivotLine6.Name = "PanelPivotLine6"
        Me.PanelPivotLine6.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLine6.TabIndex = 292
        'PanelPivotColumnsFront
        Me.PanelPivotColumnsFront.BackColor = System.Drawing.Color.White
        Me.PanelPivotColumnsFront.Controls.Add(Me.LblFrontColumnsPivot)
        Me.PanelPivotColumnsFront.Controls.Add(Me.CbxDataFrontColumnName)
        Me.PanelPivotColumnsFront.Location = New System.Drawing.Point(45, 31)
        Me.PanelPivotColumnsFront.Name = "PanelPivotColumnsFront"
        Me.PanelPivotColumnsFront.Size = New System.Drawing.Size(250, 65)
        Me.PanelPivotColumnsFront.TabIndex = 293
        'PanelPivotColumnsBack
        Me.PanelPivotColumnsBack.BackColor = System.Drawing.Color.White
        Me.PanelPivotColumnsBack.Controls.Add(Me.CbxDataBackColumnName)
        Me.PanelPivotColumnsBack.Controls.Add(Me.LblBackColumnsPivot)
        Me.PanelPivotColumnsBack.Location = New System.Drawing.Point(45, 102)
        Me.PanelPivotColumnsBack.Name = "PanelPivotColumnsBack"
        Me.PanelPivotColumnsBack.Size = New System.Drawing.Size(250, 65)
        Me.PanelPivotColumnsBack.TabIndex = 294
        'PanelMain
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer8)
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer7)
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer6)
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer5)
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer4)
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer3)
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer2)
        Me.PanelMain.Controls.Add(Me.PanelPivotLayer1)
        Me.PanelMain.Controls.Add(Me.PanelStandardLayer)
        Me.PanelMain.Controls.Add(Me.PanelPivotColumnsFront)
        Me.PanelMain.Controls.Add(Me.PanelStandardLine)
        Me.PanelMain.Controls.Add(Me.PanelTornadoLabels)
        Me.PanelMain.Controls.Add(Me.PanelStandardCategory)
        Me.PanelMain.Controls.Add(Me.PanelPivotColumnsBack)
        Me.PanelMain.Controls.Add(Me.PanelStandardColumnsBack)
        Me.PanelMain.Controls.Add(Me.BtnUpdate)
        Me.PanelMain.Controls.Add(Me.PanelStandardColumnsFront)
        Me.PanelMain.Controls.Add(Me.PanelPivotSettings)
        Me.PanelMain.Controls.Add(Me.PanelPivotLine1)
        Me.PanelMain.Controls.Add(Me.PanelPivotLine6)
        Me.PanelMain.Controls.Add(Me.PanelPivotLine2)
        Me.PanelMain.Controls.Add(Me.PanelPivotMain)
        Me.PanelMain.Controls.Add(Me.PanelPivotLine5)
        Me.PanelMain.Controls.Add(Me.PanelPivotLine3)
        Me.PanelMain.Controls.Add(Me.PanelPivotLine4)
        Me.PanelMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanelMain.Location = New System.Drawing.Point(12, 60)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1387, 1229)
        Me.PanelMain.TabIndex = 295
        'PanelPivotLayer8
        Me.PanelPivotLayer8.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer8.Controls.Add(Me.Label34)
        Me.PanelPivotLayer8.Controls.Add(Me.CbxLayerPivotName8)
        Me.PanelPivotLayer8.Location = New System.Drawing.Point(348, 736)
        Me.PanelPivotLayer8.Name = "PanelPivotLayer8"
        Me.PanelPivotLayer8.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer8.TabIndex = 297
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label34.Location = New System.Drawing.Point(3, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 15)
        Me.Label34.TabIndex = 264
        Me.Label34.Text = "Layer 8:"
        'CbxLayerPivotName8
        Me.CbxLayerPivotName8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName8.FormattingEnabled = True
        Me.CbxLayerPivotName8.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName8.Name = "CbxLayerPivotName8"
        Me.CbxLayerPivotName8.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName8.TabIndex = 262
        Me.CbxLayerPivotName8.TabStop = False
        'PanelPivotLayer7
        Me.PanelPivotLayer7.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer7.Controls.Add(Me.Label33)
        Me.PanelPivotLayer7.Controls.Add(Me.CbxLayerPivotName7)
        Me.PanelPivotLayer7.Location = New System.Drawing.Point(348, 675)
        Me.PanelPivotLayer7.Name = "PanelPivotLayer7"
        Me.PanelPivotLayer7.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer7.TabIndex = 297
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 2)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 15)
        Me.Label33.TabIndex = 264
        Me.Label33.Text = "Layer 7:"
        'CbxLayerPivotName7
        Me.CbxLayerPivotName7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName7.FormattingEnabled = True
        Me.CbxLayerPivotName7.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName7.Name = "CbxLayerPivotName7"
        Me.CbxLayerPivotName7.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName7.TabIndex = 262
        Me.CbxLayerPivotName7.TabStop = False
        'PanelPivotLayer6
        Me.PanelPivotLayer6.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer6.Controls.Add(Me.Label32)
        Me.PanelPivotLayer6.Controls.Add(Me.CbxLayerPivotName6)
        Me.PanelPivotLayer6.Location = New System.Drawing.Point(348, 615)
        Me.PanelPivotLayer6.Name = "PanelPivotLayer6"
        Me.PanelPivotLayer6.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer6.TabIndex = 297
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 2)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 15)
        Me.Label32.TabIndex = 264
        Me.Label32.Text = "Layer 6:"
        'CbxLayerPivotName6
        Me.CbxLayerPivotName6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName6.FormattingEnabled = True
        Me.CbxLayerPivotName6.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName6.Name = "CbxLayerPivotName6"
        Me.CbxLayerPivotName6.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName6.TabIndex = 262
        Me.CbxLayerPivotName6.TabStop = False
        'PanelPivotLayer5
        Me.PanelPivotLayer5.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer5.Controls.Add(Me.Label31)
        Me.PanelPivotLayer5.Controls.Add(Me.CbxLayerPivotName5)
        Me.PanelPivotLayer5.Location = New System.Drawing.Point(348, 554)
        Me.PanelPivotLayer5.Name = "PanelPivotLayer5"
        Me.PanelPivotLayer5.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer5.TabIndex = 297
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 2)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 15)
        Me.Label31.TabIndex = 264
        Me.Label31.Text = "Layer 5:"
        'CbxLayerPivotName5
        Me.CbxLayerPivotName5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName5.FormattingEnabled = True
        Me.CbxLayerPivotName5.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName5.Name = "CbxLayerPivotName5"
        Me.CbxLayerPivotName5.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName5.TabIndex = 262
        Me.CbxLayerPivotName5.TabStop = False
        'PanelPivotLayer4
        Me.PanelPivotLayer4.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer4.Controls.Add(Me.Label30)
        Me.PanelPivotLayer4.Controls.Add(Me.CbxLayerPivotName4)
        Me.PanelPivotLayer4.Location = New System.Drawing.Point(348, 493)
        Me.PanelPivotLayer4.Name = "PanelPivotLayer4"
        Me.PanelPivotLayer4.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer4.TabIndex = 297
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 2)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 15)
        Me.Label30.TabIndex = 264
        Me.Label30.Text = "Layer 4:"
        'CbxLayerPivotName4
        Me.CbxLayerPivotName4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName4.FormattingEnabled = True
        Me.CbxLayerPivotName4.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName4.Name = "CbxLayerPivotName4"
        Me.CbxLayerPivotName4.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName4.TabIndex = 262
        Me.CbxLayerPivotName4.TabStop = False
        'PanelPivotLayer3
        Me.PanelPivotLayer3.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer3.Controls.Add(Me.Label29)
        Me.PanelPivotLayer3.Controls.Add(Me.CbxLayerPivotName3)
        Me.PanelPivotLayer3.Location = New System.Drawing.Point(348, 432)
        Me.PanelPivotLayer3.Name = "PanelPivotLayer3"
        Me.PanelPivotLayer3.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer3.TabIndex = 297
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 2)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 15)
        Me.Label29.TabIndex = 264
        Me.Label29.Text = "Layer 3:"
        'CbxLayerPivotName3
        Me.CbxLayerPivotName3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName3.FormattingEnabled = True
        Me.CbxLayerPivotName3.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName3.Name = "CbxLayerPivotName3"
        Me.CbxLayerPivotName3.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName3.TabIndex = 262
        Me.CbxLayerPivotName3.TabStop = False
        'PanelPivotLayer2
        Me.PanelPivotLayer2.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer2.Controls.Add(Me.Label28)
        Me.PanelPivotLayer2.Controls.Add(Me.CbxLayerPivotName2)
        Me.PanelPivotLayer2.Location = New System.Drawing.Point(348, 373)
        Me.PanelPivotLayer2.Name = "PanelPivotLayer2"
        Me.PanelPivotLayer2.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer2.TabIndex = 297
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 2)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 15)
        Me.Label28.TabIndex = 264
        Me.Label28.Text = "Layer 2:"
        'CbxLayerPivotName2
        Me.CbxLayerPivotName2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName2.FormattingEnabled = True
        Me.CbxLayerPivotName2.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName2.Name = "CbxLayerPivotName2"
        Me.CbxLayerPivotName2.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName2.TabIndex = 262
        Me.CbxLayerPivotName2.TabStop = False
        'PanelPivotLayer1
        Me.PanelPivotLayer1.BackColor = System.Drawing.Color.White
        Me.PanelPivotLayer1.Controls.Add(Me.Label27)
        Me.PanelPivotLayer1.Controls.Add(Me.CbxLayerPivotName1)
        Me.PanelPivotLayer1.Location = New System.Drawing.Point(348, 312)
        Me.PanelPivotLayer1.Name = "PanelPivotLayer1"
        Me.PanelPivotLayer1.Size = New System.Drawing.Size(250, 55)
        Me.PanelPivotLayer1.TabIndex = 296
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 15)
        Me.Label27.TabIndex = 264
        Me.Label27.Text = "Layer 1:"
        'CbxLayerPivotName1
        Me.CbxLayerPivotName1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CbxLayerPivotName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CbxLayerPivotName1.FormattingEnabled = True
        Me.CbxLayerPivotName1.Location = New System.Drawing.Point(6, 24)
        Me.CbxLayerPivotName1.Name = "CbxLayerPivotName1"
        Me.CbxLayerPivotName1.Size = New System.Drawing.Size(210, 23)
        Me.CbxLayerPivotName1.TabIndex = 262
        Me.CbxLayerPivotName1.TabStop = False
        'PanelStandardLayer
        Me.PanelStandardLayer.BackColor = System.Drawing.Color.White
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer8)
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer7)
        Me.PanelStandardLayer.Controls.Add(Me.Label2)
        Me.PanelStandardLayer.Controls.Add(Me.BtnLayerNext)
        Me.PanelStandardLayer.Controls.Add(Me.BtnLayerPrevious)
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer4)
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer1)
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer3)
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer5)
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer2)
        Me.PanelStandardLayer.Controls.Add(Me.PanelStandardLayer6)
        Me.PanelStandardLayer.Location = New System.Drawing.Point(738, 652)
        Me.PanelStandardLayer.Name = "PanelStandardLayer"
        Me.PanelStandardLayer.Size = New System.Drawing.Size(1051, 528)
        Me.PanelStandardLayer.TabIndex = 295
        'PanelStandardLayer8
        Me.PanelStandardLayer8.Controls.Add(Me.LblLabel8)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerLabelCancel8)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerLabelAdd8)
        Me.PanelStandardLayer8.Controls.Add(Me.TxtLayerLabel8)
        Me.PanelStandardLayer8.Controls.Add(Me.Label26)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerCancel84)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerCancel83)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerAdd81)
        Me.PanelStandardLayer8.Controls.Add(Me.TxtLayer82)
        Me.PanelStandardLayer8.Controls.Add(Me.TxtLayer84)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerCancel82)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerAdd83)
        Me.PanelStandardLayer8.Controls.Add(Me.TxtLayer83)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerAdd82)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerCancel81)
        Me.PanelStandardLayer8.Controls.Add(Me.BtnLayerAdd84)
        Me.PanelStandardLayer8.Controls.Add(Me.TxtLayer81)
        Me.PanelStandardLayer8.Location = New System.Drawing.Point(751, 261)
        Me.PanelStandardLayer8.Name = "PanelStandardLayer8"
        Me.PanelStandardLayer8.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer8.TabIndex = 283
        'LblLabel8
        Me.LblLabel8.AutoSize = True
        Me.LblLabel8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel8.Location = New System.Drawing.Point(3, 153)
        Me.LblLabel8.Name = "LblLabel8"
        Me.LblLabel8.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel8.TabIndex = 342
        Me.LblLabel8.Text = "Layer label:"
        'BtnLayerLabelCancel8
        Me.BtnLayerLabelCancel8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
    End Sub

End Class
