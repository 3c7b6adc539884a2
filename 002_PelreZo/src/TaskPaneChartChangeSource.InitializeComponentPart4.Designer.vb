Partial Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPaneChartChangeSource))
        '
        'BtnLayerLabelCancel8
        '
        Me.BtnLayerLabelCancel8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel8.Image = CType(resources.GetObject("BtnLayerLabelCancel8.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel8.Location = New System.Drawing.Point(193, 174)
        Me.BtnLayerLabelCancel8.Name = "BtnLayerLabelCancel8"
        Me.BtnLayerLabelCancel8.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel8.TabIndex = 340
        Me.BtnLayerLabelCancel8.TabStop = False
        Me.BtnLayerLabelCancel8.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd8
        '
        Me.BtnLayerLabelAdd8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd8.Image = CType(resources.GetObject("BtnLayerLabelAdd8.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd8.Location = New System.Drawing.Point(162, 174)
        Me.BtnLayerLabelAdd8.Name = "BtnLayerLabelAdd8"
        Me.BtnLayerLabelAdd8.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd8.TabIndex = 341
        Me.BtnLayerLabelAdd8.TabStop = False
        Me.BtnLayerLabelAdd8.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel8
        '
        Me.TxtLayerLabel8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel8.Location = New System.Drawing.Point(6, 174)
        Me.TxtLayerLabel8.Name = "TxtLayerLabel8"
        Me.TxtLayerLabel8.ReadOnly = True
        Me.TxtLayerLabel8.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel8.TabIndex = 339
        Me.TxtLayerLabel8.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(74, 15)
        Me.Label26.TabIndex = 338
        Me.Label26.Text = "Layer 8 data:"
        '
        'BtnLayerCancel84
        '
        Me.BtnLayerCancel84.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel84.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel84.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel84.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel84.Image = CType(resources.GetObject("BtnLayerCancel84.Image"), System.Drawing.Image)
        Me.BtnLayerCancel84.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel84.Name = "BtnLayerCancel84"
        Me.BtnLayerCancel84.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel84.TabIndex = 334
        Me.BtnLayerCancel84.TabStop = False
        Me.BtnLayerCancel84.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel83
        '
        Me.BtnLayerCancel83.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel83.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel83.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel83.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel83.Image = CType(resources.GetObject("BtnLayerCancel83.Image"), System.Drawing.Image)
        Me.BtnLayerCancel83.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel83.Name = "BtnLayerCancel83"
        Me.BtnLayerCancel83.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel83.TabIndex = 332
        Me.BtnLayerCancel83.TabStop = False
        Me.BtnLayerCancel83.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd81
        '
        Me.BtnLayerAdd81.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd81.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd81.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd81.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd81.Image = CType(resources.GetObject("BtnLayerAdd81.Image"), System.Drawing.Image)
        Me.BtnLayerAdd81.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd81.Name = "BtnLayerAdd81"
        Me.BtnLayerAdd81.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd81.TabIndex = 337
        Me.BtnLayerAdd81.TabStop = False
        Me.BtnLayerAdd81.UseVisualStyleBackColor = True
        '
        'TxtLayer82
        '
        Me.TxtLayer82.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer82.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer82.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer82.Name = "TxtLayer82"
        Me.TxtLayer82.ReadOnly = True
        Me.TxtLayer82.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer82.TabIndex = 327
        Me.TxtLayer82.TabStop = False
        '
        'TxtLayer84
        '
        Me.TxtLayer84.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer84.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer84.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer84.Name = "TxtLayer84"
        Me.TxtLayer84.ReadOnly = True
        Me.TxtLayer84.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer84.TabIndex = 329
        Me.TxtLayer84.TabStop = False
        '
        'BtnLayerCancel82
        '
        Me.BtnLayerCancel82.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel82.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel82.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel82.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel82.Image = CType(resources.GetObject("BtnLayerCancel82.Image"), System.Drawing.Image)
        Me.BtnLayerCancel82.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel82.Name = "BtnLayerCancel82"
        Me.BtnLayerCancel82.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel82.TabIndex = 330
        Me.BtnLayerCancel82.TabStop = False
        Me.BtnLayerCancel82.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd83
        '
        Me.BtnLayerAdd83.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd83.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd83.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd83.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd83.Image = CType(resources.GetObject("BtnLayerAdd83.Image"), System.Drawing.Image)
        Me.BtnLayerAdd83.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd83.Name = "BtnLayerAdd83"
        Me.BtnLayerAdd83.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd83.TabIndex = 333
        Me.BtnLayerAdd83.TabStop = False
        Me.BtnLayerAdd83.UseVisualStyleBackColor = True
        '
        'TxtLayer83
        '
        Me.TxtLayer83.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer83.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer83.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer83.Name = "TxtLayer83"
        Me.TxtLayer83.ReadOnly = True
        Me.TxtLayer83.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer83.TabIndex = 328
        Me.TxtLayer83.TabStop = False
        '
        'BtnLayerAdd82
        '
        Me.BtnLayerAdd82.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd82.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd82.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd82.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd82.Image = CType(resources.GetObject("BtnLayerAdd82.Image"), System.Drawing.Image)
        Me.BtnLayerAdd82.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd82.Name = "BtnLayerAdd82"
        Me.BtnLayerAdd82.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd82.TabIndex = 331
        Me.BtnLayerAdd82.TabStop = False
        Me.BtnLayerAdd82.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel81
        '
        Me.BtnLayerCancel81.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel81.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel81.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel81.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel81.Image = CType(resources.GetObject("BtnLayerCancel81.Image"), System.Drawing.Image)
        Me.BtnLayerCancel81.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel81.Name = "BtnLayerCancel81"
        Me.BtnLayerCancel81.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel81.TabIndex = 336
        Me.BtnLayerCancel81.TabStop = False
        Me.BtnLayerCancel81.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd84
        '
        Me.BtnLayerAdd84.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd84.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd84.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd84.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd84.Image = CType(resources.GetObject("BtnLayerAdd84.Image"), System.Drawing.Image)
        Me.BtnLayerAdd84.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd84.Name = "BtnLayerAdd84"
        Me.BtnLayerAdd84.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd84.TabIndex = 335
        Me.BtnLayerAdd84.TabStop = False
        Me.BtnLayerAdd84.UseVisualStyleBackColor = True
        '
        'TxtLayer81
        '
        Me.TxtLayer81.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer81.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer81.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer81.Name = "TxtLayer81"
        Me.TxtLayer81.ReadOnly = True
        Me.TxtLayer81.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer81.TabIndex = 326
        Me.TxtLayer81.TabStop = False
        '
        'PanelStandardLayer7
        '
        Me.PanelStandardLayer7.Controls.Add(Me.LblLabel7)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerLabelCancel7)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerLabelAdd7)
        Me.PanelStandardLayer7.Controls.Add(Me.TxtLayerLabel7)
        Me.PanelStandardLayer7.Controls.Add(Me.Label25)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerCancel74)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerCancel73)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerAdd71)
        Me.PanelStandardLayer7.Controls.Add(Me.TxtLayer72)
        Me.PanelStandardLayer7.Controls.Add(Me.TxtLayer74)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerCancel72)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerAdd73)
        Me.PanelStandardLayer7.Controls.Add(Me.TxtLayer73)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerAdd72)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerCancel71)
        Me.PanelStandardLayer7.Controls.Add(Me.BtnLayerAdd74)
        Me.PanelStandardLayer7.Controls.Add(Me.TxtLayer71)
        Me.PanelStandardLayer7.Location = New System.Drawing.Point(496, 261)
        Me.PanelStandardLayer7.Name = "PanelStandardLayer7"
        Me.PanelStandardLayer7.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer7.TabIndex = 282
        '
        'LblLabel7
        '
        Me.LblLabel7.AutoSize = True
        Me.LblLabel7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel7.Location = New System.Drawing.Point(3, 153)
        Me.LblLabel7.Name = "LblLabel7"
        Me.LblLabel7.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel7.TabIndex = 342
        Me.LblLabel7.Text = "Layer label:"
        '
        'BtnLayerLabelCancel7
        '
        Me.BtnLayerLabelCancel7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelCancel7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel7.Image = CType(resources.GetObject("BtnLayerLabelCancel7.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel7.Location = New System.Drawing.Point(193, 174)
        Me.BtnLayerLabelCancel7.Name = "BtnLayerLabelCancel7"
        Me.BtnLayerLabelCancel7.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel7.TabIndex = 340
        Me.BtnLayerLabelCancel7.TabStop = False
        Me.BtnLayerLabelCancel7.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd7
        '
        Me.BtnLayerLabelAdd7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd7.Image = CType(resources.GetObject("BtnLayerLabelAdd7.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd7.Location = New System.Drawing.Point(162, 174)
        Me.BtnLayerLabelAdd7.Name = "BtnLayerLabelAdd7"
        Me.BtnLayerLabelAdd7.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd7.TabIndex = 341
        Me.BtnLayerLabelAdd7.TabStop = False
        Me.BtnLayerLabelAdd7.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel7
        '
        Me.TxtLayerLabel7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel7.Location = New System.Drawing.Point(6, 174)
        Me.TxtLayerLabel7.Name = "TxtLayerLabel7"
        Me.TxtLayerLabel7.ReadOnly = True
        Me.TxtLayerLabel7.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel7.TabIndex = 339
        Me.TxtLayerLabel7.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 15)
        Me.Label25.TabIndex = 338
        Me.Label25.Text = "Layer 7 data:"
        '
        'BtnLayerCancel74
        '
        Me.BtnLayerCancel74.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel74.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel74.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel74.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel74.Image = CType(resources.GetObject("BtnLayerCancel74.Image"), System.Drawing.Image)
        Me.BtnLayerCancel74.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel74.Name = "BtnLayerCancel74"
        Me.BtnLayerCancel74.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel74.TabIndex = 334
        Me.BtnLayerCancel74.TabStop = False
        Me.BtnLayerCancel74.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel73
        '
        Me.BtnLayerCancel73.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel73.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel73.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel73.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel73.Image = CType(resources.GetObject("BtnLayerCancel73.Image"), System.Drawing.Image)
        Me.BtnLayerCancel73.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel73.Name = "BtnLayerCancel73"
        Me.BtnLayerCancel73.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel73.TabIndex = 332
        Me.BtnLayerCancel73.TabStop = False
        Me.BtnLayerCancel73.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd71
        '
        Me.BtnLayerAdd71.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd71.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd71.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd71.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd71.Image = CType(resources.GetObject("BtnLayerAdd71.Image"), System.Drawing.Image)
        Me.BtnLayerAdd71.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd71.Name = "BtnLayerAdd71"
        Me.BtnLayerAdd71.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd71.TabIndex = 337
        Me.BtnLayerAdd71.TabStop = False
        Me.BtnLayerAdd71.UseVisualStyleBackColor = True
        '
        'TxtLayer72
        '
        Me.TxtLayer72.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer72.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer72.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer72.Name = "TxtLayer72"
        Me.TxtLayer72.ReadOnly = True
        Me.TxtLayer72.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer72.TabIndex = 327
        Me.TxtLayer72.TabStop = False
        '
        'TxtLayer74
        '
        Me.TxtLayer74.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer74.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer74.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer74.Name = "TxtLayer74"
        Me.TxtLayer74.ReadOnly = True
        Me.TxtLayer74.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer74.TabIndex = 329
        Me.TxtLayer74.TabStop = False
        '
        'BtnLayerCancel72
        '
        Me.BtnLayerCancel72.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel72.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel72.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel72.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel72.Image = CType(resources.GetObject("BtnLayerCancel72.Image"), System.Drawing.Image)
        Me.BtnLayerCancel72.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel72.Name = "BtnLayerCancel72"
        Me.BtnLayerCancel72.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel72.TabIndex = 330
        Me.BtnLayerCancel72.TabStop = False
        Me.BtnLayerCancel72.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd73
        '
        Me.BtnLayerAdd73.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd73.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd73.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd73.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd73.Image = CType(resources.GetObject("BtnLayerAdd73.Image"), System.Drawing.Image)
        Me.BtnLayerAdd73.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd73.Name = "BtnLayerAdd73"
        Me.BtnLayerAdd73.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd73.TabIndex = 333
        Me.BtnLayerAdd73.TabStop = False
        Me.BtnLayerAdd73.UseVisualStyleBackColor = True
        '
        'TxtLayer73
        '
        Me.TxtLayer73.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer73.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer73.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer73.Name = "TxtLayer73"
        Me.TxtLayer73.ReadOnly = True
        Me.TxtLayer73.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer73.TabIndex = 328
        Me.TxtLayer73.TabStop = False
        '
        'BtnLayerAdd72
        '
        Me.BtnLayerAdd72.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd72.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd72.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd72.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd72.Image = CType(resources.GetObject("BtnLayerAdd72.Image"), System.Drawing.Image)
        Me.BtnLayerAdd72.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd72.Name = "BtnLayerAdd72"
        Me.BtnLayerAdd72.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd72.TabIndex = 331
        Me.BtnLayerAdd72.TabStop = False
        Me.BtnLayerAdd72.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel71
        '
        Me.BtnLayerCancel71.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel71.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel71.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel71.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel71.Image = CType(resources.GetObject("BtnLayerCancel71.Image"), System.Drawing.Image)
        Me.BtnLayerCancel71.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel71.Name = "BtnLayerCancel71"
        Me.BtnLayerCancel71.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel71.TabIndex = 336
        Me.BtnLayerCancel71.TabStop = False
        Me.BtnLayerCancel71.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd74
        '
        Me.BtnLayerAdd74.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd74.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd74.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd74.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd74.Image = CType(resources.GetObject("BtnLayerAdd74.Image"), System.Drawing.Image)
        Me.BtnLayerAdd74.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd74.Name = "BtnLayerAdd74"
        Me.BtnLayerAdd74.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd74.TabIndex = 335
        Me.BtnLayerAdd74.TabStop = False
        Me.BtnLayerAdd74.UseVisualStyleBackColor = True
        '
        'TxtLayer71
        '
        Me.TxtLayer71.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer71.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer71.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer71.Name = "TxtLayer71"
        Me.TxtLayer71.ReadOnly = True
        Me.TxtLayer71.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer71.TabIndex = 326
        Me.TxtLayer71.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 15)
        Me.Label2.TabIndex = 214
        Me.Label2.Text = "Switch between layers:"
        '
        'BtnLayerNext
        '
        Me.BtnLayerNext.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnLayerNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerNext.Image = My.Resources.Resources.ArrowRight_16px
        Me.BtnLayerNext.Location = New System.Drawing.Point(170, 6)
        Me.BtnLayerNext.Name = "BtnLayerNext"
        Me.BtnLayerNext.Size = New System.Drawing.Size(25, 25)
        Me.BtnLayerNext.TabIndex = 260
        Me.BtnLayerNext.TabStop = False
        Me.BtnLayerNext.UseVisualStyleBackColor = True
        '
        'BtnLayerPrevious
        '
        Me.BtnLayerPrevious.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.BtnLayerPrevious.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerPrevious.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerPrevious.Image = My.Resources.Resources.ArrowLeft_16px
        Me.BtnLayerPrevious.Location = New System.Drawing.Point(139, 6)
        Me.BtnLayerPrevious.Name = "BtnLayerPrevious"
        Me.BtnLayerPrevious.Size = New System.Drawing.Size(25, 25)
        Me.BtnLayerPrevious.TabIndex = 261
        Me.BtnLayerPrevious.TabStop = False
        Me.BtnLayerPrevious.UseVisualStyleBackColor = True
        '
        'PanelStandardLayer4
        '
        Me.PanelStandardLayer4.Controls.Add(Me.LblLabel4)
        Me.PanelStandardLayer4.Controls.Add(Me.Label3)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerLabelCancel4)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerCancel44)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerLabelAdd4)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerCancel43)
        Me.PanelStandardLayer4.Controls.Add(Me.TxtLayerLabel4)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerAdd41)
        Me.PanelStandardLayer4.Controls.Add(Me.TxtLayer42)
        Me.PanelStandardLayer4.Controls.Add(Me.TxtLayer44)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerCancel42)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerAdd43)
        Me.PanelStandardLayer4.Controls.Add(Me.TxtLayer43)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerAdd42)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerCancel41)
        Me.PanelStandardLayer4.Controls.Add(Me.BtnLayerAdd44)
        Me.PanelStandardLayer4.Controls.Add(Me.TxtLayer41)
        Me.PanelStandardLayer4.Location = New System.Drawing.Point(751, 35)
        Me.PanelStandardLayer4.Name = "PanelStandardLayer4"
        Me.PanelStandardLayer4.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer4.TabIndex = 281
        '
        'LblLabel4
        '
        Me.LblLabel4.AutoSize = True
        Me.LblLabel4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel4.Location = New System.Drawing.Point(3, 153)
        Me.LblLabel4.Name = "LblLabel4"
        Me.LblLabel4.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel4.TabIndex = 287
        Me.LblLabel4.Text = "Layer label:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 15)
        Me.Label3.TabIndex = 312
        Me.Label3.Text = "Layer 4 data:"
        '
        'BtnLayerLabelCancel4
        '
        Me.BtnLayerLabelCancel4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelCancel4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel4.Image = CType(resources.GetObject("BtnLayerLabelCancel4.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel4.Location = New System.Drawing.Point(193, 174)
        Me.BtnLayerLabelCancel4.Name = "BtnLayerLabelCancel4"
        Me.BtnLayerLabelCancel4.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel4.TabIndex = 285
        Me.BtnLayerLabelCancel4.TabStop = False
        Me.BtnLayerLabelCancel4.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel44
        '
        Me.BtnLayerCancel44.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel44.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel44.Image = CType(resources.GetObject("BtnLayerCancel44.Image"), System.Drawing.Image)
        Me.BtnLayerCancel44.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel44.Name = "BtnLayerCancel44"
        Me.BtnLayerCancel44.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel44.TabIndex = 308
        Me.BtnLayerCancel44.TabStop = False
        Me.BtnLayerCancel44.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd4
        '
        Me.BtnLayerLabelAdd4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd4.Image = CType(resources.GetObject("BtnLayerLabelAdd4.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd4.Location = New System.Drawing.Point(162, 174)
        Me.BtnLayerLabelAdd4.Name = "BtnLayerLabelAdd4"
        Me.BtnLayerLabelAdd4.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd4.TabIndex = 286
        Me.BtnLayerLabelAdd4.TabStop = False
        Me.BtnLayerLabelAdd4.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel43
        '
        Me.BtnLayerCancel43.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel43.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel43.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel43.Image = CType(resources.GetObject("BtnLayerCancel43.Image"), System.Drawing.Image)
        Me.BtnLayerCancel43.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel43.Name = "BtnLayerCancel43"
        Me.BtnLayerCancel43.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel43.TabIndex = 306
        Me.BtnLayerCancel43.TabStop = False
        Me.BtnLayerCancel43.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel4
        '
        Me.TxtLayerLabel4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel4.Location = New System.Drawing.Point(6, 174)
        Me.TxtLayerLabel4.Name = "TxtLayerLabel4"
        Me.TxtLayerLabel4.ReadOnly = True
        Me.TxtLayerLabel4.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel4.TabIndex = 284
        Me.TxtLayerLabel4.TabStop = False
        '
        'BtnLayerAdd41
        '
        Me.BtnLayerAdd41.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd41.Image = CType(resources.GetObject("BtnLayerAdd41.Image"), System.Drawing.Image)
        Me.BtnLayerAdd41.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd41.Name = "BtnLayerAdd41"
        Me.BtnLayerAdd41.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd41.TabIndex = 311
        Me.BtnLayerAdd41.TabStop = False
        Me.BtnLayerAdd41.UseVisualStyleBackColor = True
        '
        'TxtLayer42
        '
        Me.TxtLayer42.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer42.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer42.Name = "TxtLayer42"
        Me.TxtLayer42.ReadOnly = True
        Me.TxtLayer42.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer42.TabIndex = 301
        Me.TxtLayer42.TabStop = False
        '
        'TxtLayer44
        '
        Me.TxtLayer44.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer44.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer44.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer44.Name = "TxtLayer44"
        Me.TxtLayer44.ReadOnly = True
        Me.TxtLayer44.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer44.TabIndex = 303
        Me.TxtLayer44.TabStop = False
        '
        'BtnLayerCancel42
        '
        Me.BtnLayerCancel42.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel42.Image = CType(resources.GetObject("BtnLayerCancel42.Image"), System.Drawing.Image)
        Me.BtnLayerCancel42.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel42.Name = "BtnLayerCancel42"
        Me.BtnLayerCancel42.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel42.TabIndex = 304
        Me.BtnLayerCancel42.TabStop = False
        Me.BtnLayerCancel42.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd43
        '
        Me.BtnLayerAdd43.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd43.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd43.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd43.Image = CType(resources.GetObject("BtnLayerAdd43.Image"), System.Drawing.Image)
        Me.BtnLayerAdd43.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd43.Name = "BtnLayerAdd43"
        Me.BtnLayerAdd43.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd43.TabIndex = 307
        Me.BtnLayerAdd43.TabStop = False
        Me.BtnLayerAdd43.UseVisualStyleBackColor = True
        '
        'TxtLayer43
        '
        Me.TxtLayer43.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer43.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer43.Name = "TxtLayer43"
        Me.TxtLayer43.ReadOnly = True
        Me.TxtLayer43.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer43.TabIndex = 302
        Me.TxtLayer43.TabStop = False
        '
        'BtnLayerAdd42
        '
        Me.BtnLayerAdd42.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd42.Image = CType(resources.GetObject("BtnLayerAdd42.Image"), System.Drawing.Image)
        Me.BtnLayerAdd42.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd42.Name = "BtnLayerAdd42"
        Me.BtnLayerAdd42.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd42.TabIndex = 305
        Me.BtnLayerAdd42.TabStop = False
        Me.BtnLayerAdd42.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel41
        '
        Me.BtnLayerCancel41.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel41.Image = CType(resources.GetObject("BtnLayerCancel41.Image"), System.Drawing.Image)
        Me.BtnLayerCancel41.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel41.Name = "BtnLayerCancel41"
        Me.BtnLayerCancel41.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel41.TabIndex = 310
        Me.BtnLayerCancel41.TabStop = False
        Me.BtnLayerCancel41.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd44
        '
        Me.BtnLayerAdd44.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd44.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd44.Image = CType(resources.GetObject("BtnLayerAdd44.Image"), System.Drawing.Image)
        Me.BtnLayerAdd44.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd44.Name = "BtnLayerAdd44"
        Me.BtnLayerAdd44.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd44.TabIndex = 309
        Me.BtnLayerAdd44.TabStop = False
        Me.BtnLayerAdd44.UseVisualStyleBackColor = True
        '
        'TxtLayer41
        '
        Me.TxtLayer41.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer41.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer41.Name = "TxtLayer41"
        Me.TxtLayer41.ReadOnly = True
        Me.TxtLayer41.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer41.TabIndex = 300
        Me.TxtLayer41.TabStop = False
        '
        'PanelStandardLayer1
        '
        Me.PanelStandardLayer1.Controls.Add(Me.LblLabel1)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerLabelCancel1)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerLabelAdd1)
        Me.PanelStandardLayer1.Controls.Add(Me.TxtLayerLabel1)
        Me.PanelStandardLayer1.Controls.Add(Me.Label6)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerCancel13)
        Me.PanelStandardLayer1.Controls.Add(Me.TxtLayer12)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerCancel12)
        Me.PanelStandardLayer1.Controls.Add(Me.TxtLayer13)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerCancel11)
        Me.PanelStandardLayer1.Controls.Add(Me.TxtLayer11)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerCancel14)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerAdd14)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerAdd11)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerAdd12)
        Me.PanelStandardLayer1.Controls.Add(Me.TxtLayer14)
        Me.PanelStandardLayer1.Controls.Add(Me.BtnLayerAdd13)
        Me.PanelStandardLayer1.Location = New System.Drawing.Point(6, 35)
        Me.PanelStandardLayer1.Name = "PanelStandardLayer1"
        Me.PanelStandardLayer1.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer1.TabIndex = 278
        '
        'LblLabel1
        '
        Me.LblLabel1.AutoSize = True
        Me.LblLabel1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel1.Location = New System.Drawing.Point(3, 153)
        Me.LblLabel1.Name = "LblLabel1"
        Me.LblLabel1.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel1.TabIndex = 281
        Me.LblLabel1.Text = "Layer label:"
        '
        'BtnLayerLabelCancel1
        '
        Me.BtnLayerLabelCancel1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelCancel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel1.Image = CType(resources.GetObject("BtnLayerLabelCancel1.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel1.Location = New System.Drawing.Point(193, 174)
        Me.BtnLayerLabelCancel1.Name = "BtnLayerLabelCancel1"
        Me.BtnLayerLabelCancel1.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel1.TabIndex = 279
        Me.BtnLayerLabelCancel1.TabStop = False
        Me.BtnLayerLabelCancel1.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd1
        '
        Me.BtnLayerLabelAdd1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd1.Image = CType(resources.GetObject("BtnLayerLabelAdd1.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd1.Location = New System.Drawing.Point(162, 174)
        Me.BtnLayerLabelAdd1.Name = "BtnLayerLabelAdd1"
        Me.BtnLayerLabelAdd1.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd1.TabIndex = 280
        Me.BtnLayerLabelAdd1.TabStop = False
        Me.BtnLayerLabelAdd1.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel1
        '
        Me.TxtLayerLabel1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel1.Location = New System.Drawing.Point(6, 174)
        Me.TxtLayerLabel1.Name = "TxtLayerLabel1"
        Me.TxtLayerLabel1.ReadOnly = True
        Me.TxtLayerLabel1.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel1.TabIndex = 278
        Me.TxtLayerLabel1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 15)
        Me.Label6.TabIndex = 277
        Me.Label6.Text = "Layer 1 data:"
        '
        'BtnLayerCancel13
        '
        Me.BtnLayerCancel13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel13.Image = CType(resources.GetObject("BtnLayerCancel13.Image"), System.Drawing.Image)
        Me.BtnLayerCancel13.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel13.Name = "BtnLayerCancel13"
        Me.BtnLayerCancel13.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel13.TabIndex = 271
        Me.BtnLayerCancel13.TabStop = False
        Me.BtnLayerCancel13.UseVisualStyleBackColor = True
        '
        'TxtLayer12
        '
        Me.TxtLayer12.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer12.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer12.Name = "TxtLayer12"
        Me.TxtLayer12.ReadOnly = True
        Me.TxtLayer12.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer12.TabIndex = 266
        Me.TxtLayer12.TabStop = False
        '
        'BtnLayerCancel12
        '
        Me.BtnLayerCancel12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel12.Image = CType(resources.GetObject("BtnLayerCancel12.Image"), System.Drawing.Image)
        Me.BtnLayerCancel12.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel12.Name = "BtnLayerCancel12"
        Me.BtnLayerCancel12.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel12.TabIndex = 269
        Me.BtnLayerCancel12.TabStop = False
        Me.BtnLayerCancel12.UseVisualStyleBackColor = True
        '
        'TxtLayer13
        '
        Me.TxtLayer13.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer13.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer13.Name = "TxtLayer13"
        Me.TxtLayer13.ReadOnly = True
        Me.TxtLayer13.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer13.TabIndex = 267
        Me.TxtLayer13.TabStop = False
        '
        'BtnLayerCancel11
        '
        Me.BtnLayerCancel11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel11.Image = CType(resources.GetObject("BtnLayerCancel11.Image"), System.Drawing.Image)
        Me.BtnLayerCancel11.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel11.Name = "BtnLayerCancel11"
        Me.BtnLayerCancel11.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel11.TabIndex = 275
        Me.BtnLayerCancel11.TabStop = False
        Me.BtnLayerCancel11.UseVisualStyleBackColor = True
        '
        'TxtLayer11
        '
        Me.TxtLayer11.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer11.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer11.Name = "TxtLayer11"
        Me.TxtLayer11.ReadOnly = True
        Me.TxtLayer11.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer11.TabIndex = 265
        Me.TxtLayer11.TabStop = False
        '
        'BtnLayerCancel14
        '
        Me.BtnLayerCancel14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel14.Image = CType(resources.GetObject("BtnLayerCancel14.Image"), System.Drawing.Image)
        Me.BtnLayerCancel14.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel14.Name = "BtnLayerCancel14"
        Me.BtnLayerCancel14.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel14.TabIndex = 273
        Me.BtnLayerCancel14.TabStop = False
        Me.BtnLayerCancel14.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd14
        '
        Me.BtnLayerAdd14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd14.Image = CType(resources.GetObject("BtnLayerAdd14.Image"), System.Drawing.Image)
        Me.BtnLayerAdd14.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd14.Name = "BtnLayerAdd14"
        Me.BtnLayerAdd14.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd14.TabIndex = 274
        Me.BtnLayerAdd14.TabStop = False
        Me.BtnLayerAdd14.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd11
        '
        Me.BtnLayerAdd11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd11.Image = CType(resources.GetObject("BtnLayerAdd11.Image"), System.Drawing.Image)
        Me.BtnLayerAdd11.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd11.Name = "BtnLayerAdd11"
        Me.BtnLayerAdd11.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd11.TabIndex = 276
        Me.BtnLayerAdd11.TabStop = False
        Me.BtnLayerAdd11.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd12
        '
        Me.BtnLayerAdd12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd12.Image = CType(resources.GetObject("BtnLayerAdd12.Image"), System.Drawing.Image)
        Me.BtnLayerAdd12.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd12.Name = "BtnLayerAdd12"
        Me.BtnLayerAdd12.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd12.TabIndex = 270
        Me.BtnLayerAdd12.TabStop = False
        Me.BtnLayerAdd12.UseVisualStyleBackColor = True
        '
        'TxtLayer14
        '
        Me.TxtLayer14.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer14.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer14.Name = "TxtLayer14"
        Me.TxtLayer14.ReadOnly = True
        Me.TxtLayer14.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer14.TabIndex = 268
        Me.TxtLayer14.TabStop = False
        '
        'BtnLayerAdd13
        '
        Me.BtnLayerAdd13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
    End Sub

End Class
