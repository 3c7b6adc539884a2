Imports ObroVik.MSO
Imports ObroVik.XL
Imports System.Diagnostics
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Core

Partial Public Class TaskPaneChartChangeSource
    Inherits ADXExcelTaskPane

#Region "Designer"

    'Do not modify the contents of this method with the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPaneChartChangeSource))
        Me.BtnLayerAdd13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd13.Image = CType(resources.GetObject("BtnLayerAdd13.Image"), System.Drawing.Image)
        Me.BtnLayerAdd13.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd13.Name = "BtnLayerAdd13"
        Me.BtnLayerAdd13.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd13.TabIndex = 272
        Me.BtnLayerAdd13.TabStop = False
        Me.BtnLayerAdd13.UseVisualStyleBackColor = True
        '
        'PanelStandardLayer3
        '
        Me.PanelStandardLayer3.Controls.Add(Me.LblLabel3)
        Me.PanelStandardLayer3.Controls.Add(Me.Label7)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerLabelCancel3)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerCancel34)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerLabelAdd3)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerCancel33)
        Me.PanelStandardLayer3.Controls.Add(Me.TxtLayerLabel3)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerAdd31)
        Me.PanelStandardLayer3.Controls.Add(Me.TxtLayer32)
        Me.PanelStandardLayer3.Controls.Add(Me.TxtLayer34)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerCancel32)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerAdd33)
        Me.PanelStandardLayer3.Controls.Add(Me.TxtLayer33)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerAdd32)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerCancel31)
        Me.PanelStandardLayer3.Controls.Add(Me.BtnLayerAdd34)
        Me.PanelStandardLayer3.Controls.Add(Me.TxtLayer31)
        Me.PanelStandardLayer3.Location = New System.Drawing.Point(496, 35)
        Me.PanelStandardLayer3.Name = "PanelStandardLayer3"
        Me.PanelStandardLayer3.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer3.TabIndex = 280
        '
        'LblLabel3
        '
        Me.LblLabel3.AutoSize = True
        Me.LblLabel3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel3.Location = New System.Drawing.Point(3, 153)
        Me.LblLabel3.Name = "LblLabel3"
        Me.LblLabel3.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel3.TabIndex = 287
        Me.LblLabel3.Text = "Layer label:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 15)
        Me.Label7.TabIndex = 299
        Me.Label7.Text = "Layer 3 data:"
        '
        'BtnLayerLabelCancel3
        '
        Me.BtnLayerLabelCancel3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelCancel3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel3.Image = CType(resources.GetObject("BtnLayerLabelCancel3.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel3.Location = New System.Drawing.Point(193, 174)
        Me.BtnLayerLabelCancel3.Name = "BtnLayerLabelCancel3"
        Me.BtnLayerLabelCancel3.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel3.TabIndex = 285
        Me.BtnLayerLabelCancel3.TabStop = False
        Me.BtnLayerLabelCancel3.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel34
        '
        Me.BtnLayerCancel34.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel34.Image = CType(resources.GetObject("BtnLayerCancel34.Image"), System.Drawing.Image)
        Me.BtnLayerCancel34.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel34.Name = "BtnLayerCancel34"
        Me.BtnLayerCancel34.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel34.TabIndex = 295
        Me.BtnLayerCancel34.TabStop = False
        Me.BtnLayerCancel34.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd3
        '
        Me.BtnLayerLabelAdd3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd3.Image = CType(resources.GetObject("BtnLayerLabelAdd3.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd3.Location = New System.Drawing.Point(162, 174)
        Me.BtnLayerLabelAdd3.Name = "BtnLayerLabelAdd3"
        Me.BtnLayerLabelAdd3.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd3.TabIndex = 286
        Me.BtnLayerLabelAdd3.TabStop = False
        Me.BtnLayerLabelAdd3.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel33
        '
        Me.BtnLayerCancel33.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel33.Image = CType(resources.GetObject("BtnLayerCancel33.Image"), System.Drawing.Image)
        Me.BtnLayerCancel33.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel33.Name = "BtnLayerCancel33"
        Me.BtnLayerCancel33.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel33.TabIndex = 293
        Me.BtnLayerCancel33.TabStop = False
        Me.BtnLayerCancel33.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel3
        '
        Me.TxtLayerLabel3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel3.Location = New System.Drawing.Point(6, 174)
        Me.TxtLayerLabel3.Name = "TxtLayerLabel3"
        Me.TxtLayerLabel3.ReadOnly = True
        Me.TxtLayerLabel3.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel3.TabIndex = 284
        Me.TxtLayerLabel3.TabStop = False
        '
        'BtnLayerAdd31
        '
        Me.BtnLayerAdd31.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd31.Image = CType(resources.GetObject("BtnLayerAdd31.Image"), System.Drawing.Image)
        Me.BtnLayerAdd31.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd31.Name = "BtnLayerAdd31"
        Me.BtnLayerAdd31.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd31.TabIndex = 298
        Me.BtnLayerAdd31.TabStop = False
        Me.BtnLayerAdd31.UseVisualStyleBackColor = True
        '
        'TxtLayer32
        '
        Me.TxtLayer32.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer32.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer32.Name = "TxtLayer32"
        Me.TxtLayer32.ReadOnly = True
        Me.TxtLayer32.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer32.TabIndex = 288
        Me.TxtLayer32.TabStop = False
        '
        'TxtLayer34
        '
        Me.TxtLayer34.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer34.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer34.Name = "TxtLayer34"
        Me.TxtLayer34.ReadOnly = True
        Me.TxtLayer34.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer34.TabIndex = 290
        Me.TxtLayer34.TabStop = False
        '
        'BtnLayerCancel32
        '
        Me.BtnLayerCancel32.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel32.Image = CType(resources.GetObject("BtnLayerCancel32.Image"), System.Drawing.Image)
        Me.BtnLayerCancel32.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel32.Name = "BtnLayerCancel32"
        Me.BtnLayerCancel32.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel32.TabIndex = 291
        Me.BtnLayerCancel32.TabStop = False
        Me.BtnLayerCancel32.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd33
        '
        Me.BtnLayerAdd33.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd33.Image = CType(resources.GetObject("BtnLayerAdd33.Image"), System.Drawing.Image)
        Me.BtnLayerAdd33.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd33.Name = "BtnLayerAdd33"
        Me.BtnLayerAdd33.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd33.TabIndex = 294
        Me.BtnLayerAdd33.TabStop = False
        Me.BtnLayerAdd33.UseVisualStyleBackColor = True
        '
        'TxtLayer33
        '
        Me.TxtLayer33.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer33.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer33.Name = "TxtLayer33"
        Me.TxtLayer33.ReadOnly = True
        Me.TxtLayer33.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer33.TabIndex = 289
        Me.TxtLayer33.TabStop = False
        '
        'BtnLayerAdd32
        '
        Me.BtnLayerAdd32.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd32.Image = CType(resources.GetObject("BtnLayerAdd32.Image"), System.Drawing.Image)
        Me.BtnLayerAdd32.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd32.Name = "BtnLayerAdd32"
        Me.BtnLayerAdd32.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd32.TabIndex = 292
        Me.BtnLayerAdd32.TabStop = False
        Me.BtnLayerAdd32.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel31
        '
        Me.BtnLayerCancel31.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel31.Image = CType(resources.GetObject("BtnLayerCancel31.Image"), System.Drawing.Image)
        Me.BtnLayerCancel31.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel31.Name = "BtnLayerCancel31"
        Me.BtnLayerCancel31.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel31.TabIndex = 297
        Me.BtnLayerCancel31.TabStop = False
        Me.BtnLayerCancel31.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd34
        '
        Me.BtnLayerAdd34.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd34.Image = CType(resources.GetObject("BtnLayerAdd34.Image"), System.Drawing.Image)
        Me.BtnLayerAdd34.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd34.Name = "BtnLayerAdd34"
        Me.BtnLayerAdd34.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd34.TabIndex = 296
        Me.BtnLayerAdd34.TabStop = False
        Me.BtnLayerAdd34.UseVisualStyleBackColor = True
        '
        'TxtLayer31
        '
        Me.TxtLayer31.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer31.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer31.Name = "TxtLayer31"
        Me.TxtLayer31.ReadOnly = True
        Me.TxtLayer31.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer31.TabIndex = 287
        Me.TxtLayer31.TabStop = False
        '
        'PanelStandardLayer5
        '
        Me.PanelStandardLayer5.Controls.Add(Me.LblLabel5)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerLabelCancel5)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerLabelAdd5)
        Me.PanelStandardLayer5.Controls.Add(Me.TxtLayerLabel5)
        Me.PanelStandardLayer5.Controls.Add(Me.Label19)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerCancel54)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerCancel53)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerAdd51)
        Me.PanelStandardLayer5.Controls.Add(Me.TxtLayer52)
        Me.PanelStandardLayer5.Controls.Add(Me.TxtLayer54)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerCancel52)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerAdd53)
        Me.PanelStandardLayer5.Controls.Add(Me.TxtLayer53)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerAdd52)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerCancel51)
        Me.PanelStandardLayer5.Controls.Add(Me.BtnLayerAdd54)
        Me.PanelStandardLayer5.Controls.Add(Me.TxtLayer51)
        Me.PanelStandardLayer5.Location = New System.Drawing.Point(6, 261)
        Me.PanelStandardLayer5.Name = "PanelStandardLayer5"
        Me.PanelStandardLayer5.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer5.TabIndex = 279
        '
        'LblLabel5
        '
        Me.LblLabel5.AutoSize = True
        Me.LblLabel5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel5.Location = New System.Drawing.Point(3, 153)
        Me.LblLabel5.Name = "LblLabel5"
        Me.LblLabel5.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel5.TabIndex = 329
        Me.LblLabel5.Text = "Layer label:"
        '
        'BtnLayerLabelCancel5
        '
        Me.BtnLayerLabelCancel5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelCancel5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel5.Image = CType(resources.GetObject("BtnLayerLabelCancel5.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel5.Location = New System.Drawing.Point(193, 174)
        Me.BtnLayerLabelCancel5.Name = "BtnLayerLabelCancel5"
        Me.BtnLayerLabelCancel5.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel5.TabIndex = 327
        Me.BtnLayerLabelCancel5.TabStop = False
        Me.BtnLayerLabelCancel5.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd5
        '
        Me.BtnLayerLabelAdd5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd5.Image = CType(resources.GetObject("BtnLayerLabelAdd5.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd5.Location = New System.Drawing.Point(162, 174)
        Me.BtnLayerLabelAdd5.Name = "BtnLayerLabelAdd5"
        Me.BtnLayerLabelAdd5.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd5.TabIndex = 328
        Me.BtnLayerLabelAdd5.TabStop = False
        Me.BtnLayerLabelAdd5.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel5
        '
        Me.TxtLayerLabel5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel5.Location = New System.Drawing.Point(6, 174)
        Me.TxtLayerLabel5.Name = "TxtLayerLabel5"
        Me.TxtLayerLabel5.ReadOnly = True
        Me.TxtLayerLabel5.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel5.TabIndex = 326
        Me.TxtLayerLabel5.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 15)
        Me.Label19.TabIndex = 325
        Me.Label19.Text = "Layer 5 data:"
        '
        'BtnLayerCancel54
        '
        Me.BtnLayerCancel54.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel54.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel54.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel54.Image = CType(resources.GetObject("BtnLayerCancel54.Image"), System.Drawing.Image)
        Me.BtnLayerCancel54.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel54.Name = "BtnLayerCancel54"
        Me.BtnLayerCancel54.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel54.TabIndex = 321
        Me.BtnLayerCancel54.TabStop = False
        Me.BtnLayerCancel54.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel53
        '
        Me.BtnLayerCancel53.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel53.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel53.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel53.Image = CType(resources.GetObject("BtnLayerCancel53.Image"), System.Drawing.Image)
        Me.BtnLayerCancel53.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel53.Name = "BtnLayerCancel53"
        Me.BtnLayerCancel53.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel53.TabIndex = 319
        Me.BtnLayerCancel53.TabStop = False
        Me.BtnLayerCancel53.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd51
        '
        Me.BtnLayerAdd51.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd51.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd51.Image = CType(resources.GetObject("BtnLayerAdd51.Image"), System.Drawing.Image)
        Me.BtnLayerAdd51.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd51.Name = "BtnLayerAdd51"
        Me.BtnLayerAdd51.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd51.TabIndex = 324
        Me.BtnLayerAdd51.TabStop = False
        Me.BtnLayerAdd51.UseVisualStyleBackColor = True
        '
        'TxtLayer52
        '
        Me.TxtLayer52.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer52.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer52.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer52.Name = "TxtLayer52"
        Me.TxtLayer52.ReadOnly = True
        Me.TxtLayer52.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer52.TabIndex = 314
        Me.TxtLayer52.TabStop = False
        '
        'TxtLayer54
        '
        Me.TxtLayer54.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer54.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer54.Name = "TxtLayer54"
        Me.TxtLayer54.ReadOnly = True
        Me.TxtLayer54.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer54.TabIndex = 316
        Me.TxtLayer54.TabStop = False
        '
        'BtnLayerCancel52
        '
        Me.BtnLayerCancel52.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel52.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel52.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel52.Image = CType(resources.GetObject("BtnLayerCancel52.Image"), System.Drawing.Image)
        Me.BtnLayerCancel52.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel52.Name = "BtnLayerCancel52"
        Me.BtnLayerCancel52.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel52.TabIndex = 317
        Me.BtnLayerCancel52.TabStop = False
        Me.BtnLayerCancel52.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd53
        '
        Me.BtnLayerAdd53.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd53.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd53.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd53.Image = CType(resources.GetObject("BtnLayerAdd53.Image"), System.Drawing.Image)
        Me.BtnLayerAdd53.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd53.Name = "BtnLayerAdd53"
        Me.BtnLayerAdd53.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd53.TabIndex = 320
        Me.BtnLayerAdd53.TabStop = False
        Me.BtnLayerAdd53.UseVisualStyleBackColor = True
        '
        'TxtLayer53
        '
        Me.TxtLayer53.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer53.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer53.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer53.Name = "TxtLayer53"
        Me.TxtLayer53.ReadOnly = True
        Me.TxtLayer53.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer53.TabIndex = 315
        Me.TxtLayer53.TabStop = False
        '
        'BtnLayerAdd52
        '
        Me.BtnLayerAdd52.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd52.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd52.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd52.Image = CType(resources.GetObject("BtnLayerAdd52.Image"), System.Drawing.Image)
        Me.BtnLayerAdd52.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd52.Name = "BtnLayerAdd52"
        Me.BtnLayerAdd52.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd52.TabIndex = 318
        Me.BtnLayerAdd52.TabStop = False
        Me.BtnLayerAdd52.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel51
        '
        Me.BtnLayerCancel51.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel51.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel51.Image = CType(resources.GetObject("BtnLayerCancel51.Image"), System.Drawing.Image)
        Me.BtnLayerCancel51.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel51.Name = "BtnLayerCancel51"
        Me.BtnLayerCancel51.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel51.TabIndex = 323
        Me.BtnLayerCancel51.TabStop = False
        Me.BtnLayerCancel51.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd54
        '
        Me.BtnLayerAdd54.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd54.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd54.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd54.Image = CType(resources.GetObject("BtnLayerAdd54.Image"), System.Drawing.Image)
        Me.BtnLayerAdd54.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd54.Name = "BtnLayerAdd54"
        Me.BtnLayerAdd54.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd54.TabIndex = 322
        Me.BtnLayerAdd54.TabStop = False
        Me.BtnLayerAdd54.UseVisualStyleBackColor = True
        '
        'TxtLayer51
        '
        Me.TxtLayer51.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer51.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer51.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer51.Name = "TxtLayer51"
        Me.TxtLayer51.ReadOnly = True
        Me.TxtLayer51.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer51.TabIndex = 313
        Me.TxtLayer51.TabStop = False
        '
        'PanelStandardLayer2
        '
        Me.PanelStandardLayer2.Controls.Add(Me.LblLabel2)
        Me.PanelStandardLayer2.Controls.Add(Me.Label20)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerLabelCancel2)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerCancel24)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerLabelAdd2)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerCancel23)
        Me.PanelStandardLayer2.Controls.Add(Me.TxtLayerLabel2)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerAdd21)
        Me.PanelStandardLayer2.Controls.Add(Me.TxtLayer22)
        Me.PanelStandardLayer2.Controls.Add(Me.TxtLayer24)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerCancel22)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerAdd23)
        Me.PanelStandardLayer2.Controls.Add(Me.TxtLayer23)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerAdd22)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerCancel21)
        Me.PanelStandardLayer2.Controls.Add(Me.BtnLayerAdd24)
        Me.PanelStandardLayer2.Controls.Add(Me.TxtLayer21)
        Me.PanelStandardLayer2.Location = New System.Drawing.Point(254, 35)
        Me.PanelStandardLayer2.Name = "PanelStandardLayer2"
        Me.PanelStandardLayer2.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer2.TabIndex = 279
        '
        'LblLabel2
        '
        Me.LblLabel2.AutoSize = True
        Me.LblLabel2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel2.Location = New System.Drawing.Point(3, 154)
        Me.LblLabel2.Name = "LblLabel2"
        Me.LblLabel2.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel2.TabIndex = 287
        Me.LblLabel2.Text = "Layer label:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 15)
        Me.Label20.TabIndex = 294
        Me.Label20.Text = "Layer 2 data:"
        '
        'BtnLayerLabelCancel2
        '
        Me.BtnLayerLabelCancel2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelCancel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel2.Image = CType(resources.GetObject("BtnLayerLabelCancel2.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel2.Location = New System.Drawing.Point(193, 175)
        Me.BtnLayerLabelCancel2.Name = "BtnLayerLabelCancel2"
        Me.BtnLayerLabelCancel2.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel2.TabIndex = 285
        Me.BtnLayerLabelCancel2.TabStop = False
        Me.BtnLayerLabelCancel2.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel24
        '
        Me.BtnLayerCancel24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel24.Image = CType(resources.GetObject("BtnLayerCancel24.Image"), System.Drawing.Image)
        Me.BtnLayerCancel24.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel24.Name = "BtnLayerCancel24"
        Me.BtnLayerCancel24.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel24.TabIndex = 290
        Me.BtnLayerCancel24.TabStop = False
        Me.BtnLayerCancel24.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd2
        '
        Me.BtnLayerLabelAdd2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd2.Image = CType(resources.GetObject("BtnLayerLabelAdd2.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd2.Location = New System.Drawing.Point(162, 175)
        Me.BtnLayerLabelAdd2.Name = "BtnLayerLabelAdd2"
        Me.BtnLayerLabelAdd2.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd2.TabIndex = 286
        Me.BtnLayerLabelAdd2.TabStop = False
        Me.BtnLayerLabelAdd2.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel23
        '
        Me.BtnLayerCancel23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel23.Image = CType(resources.GetObject("BtnLayerCancel23.Image"), System.Drawing.Image)
        Me.BtnLayerCancel23.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel23.Name = "BtnLayerCancel23"
        Me.BtnLayerCancel23.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel23.TabIndex = 288
        Me.BtnLayerCancel23.TabStop = False
        Me.BtnLayerCancel23.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel2
        '
        Me.TxtLayerLabel2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel2.Location = New System.Drawing.Point(6, 175)
        Me.TxtLayerLabel2.Name = "TxtLayerLabel2"
        Me.TxtLayerLabel2.ReadOnly = True
        Me.TxtLayerLabel2.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel2.TabIndex = 284
        Me.TxtLayerLabel2.TabStop = False
        '
        'BtnLayerAdd21
        '
        Me.BtnLayerAdd21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd21.Image = CType(resources.GetObject("BtnLayerAdd21.Image"), System.Drawing.Image)
        Me.BtnLayerAdd21.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd21.Name = "BtnLayerAdd21"
        Me.BtnLayerAdd21.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd21.TabIndex = 293
        Me.BtnLayerAdd21.TabStop = False
        Me.BtnLayerAdd21.UseVisualStyleBackColor = True
        '
        'TxtLayer22
        '
        Me.TxtLayer22.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer22.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer22.Name = "TxtLayer22"
        Me.TxtLayer22.ReadOnly = True
        Me.TxtLayer22.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer22.TabIndex = 283
        Me.TxtLayer22.TabStop = False
        '
        'TxtLayer24
        '
        Me.TxtLayer24.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer24.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer24.Name = "TxtLayer24"
        Me.TxtLayer24.ReadOnly = True
        Me.TxtLayer24.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer24.TabIndex = 285
        Me.TxtLayer24.TabStop = False
        '
        'BtnLayerCancel22
        '
        Me.BtnLayerCancel22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel22.Image = CType(resources.GetObject("BtnLayerCancel22.Image"), System.Drawing.Image)
        Me.BtnLayerCancel22.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel22.Name = "BtnLayerCancel22"
        Me.BtnLayerCancel22.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel22.TabIndex = 286
        Me.BtnLayerCancel22.TabStop = False
        Me.BtnLayerCancel22.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd23
        '
        Me.BtnLayerAdd23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd23.Image = CType(resources.GetObject("BtnLayerAdd23.Image"), System.Drawing.Image)
        Me.BtnLayerAdd23.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd23.Name = "BtnLayerAdd23"
        Me.BtnLayerAdd23.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd23.TabIndex = 289
        Me.BtnLayerAdd23.TabStop = False
        Me.BtnLayerAdd23.UseVisualStyleBackColor = True
        '
        'TxtLayer23
        '
        Me.TxtLayer23.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer23.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer23.Name = "TxtLayer23"
        Me.TxtLayer23.ReadOnly = True
        Me.TxtLayer23.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer23.TabIndex = 284
        Me.TxtLayer23.TabStop = False
        '
        'BtnLayerAdd22
        '
        Me.BtnLayerAdd22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd22.Image = CType(resources.GetObject("BtnLayerAdd22.Image"), System.Drawing.Image)
        Me.BtnLayerAdd22.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd22.Name = "BtnLayerAdd22"
        Me.BtnLayerAdd22.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd22.TabIndex = 287
        Me.BtnLayerAdd22.TabStop = False
        Me.BtnLayerAdd22.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel21
        '
        Me.BtnLayerCancel21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel21.Image = CType(resources.GetObject("BtnLayerCancel21.Image"), System.Drawing.Image)
        Me.BtnLayerCancel21.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel21.Name = "BtnLayerCancel21"
        Me.BtnLayerCancel21.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel21.TabIndex = 292
        Me.BtnLayerCancel21.TabStop = False
        Me.BtnLayerCancel21.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd24
        '
        Me.BtnLayerAdd24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd24.Image = CType(resources.GetObject("BtnLayerAdd24.Image"), System.Drawing.Image)
        Me.BtnLayerAdd24.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd24.Name = "BtnLayerAdd24"
        Me.BtnLayerAdd24.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd24.TabIndex = 291
        Me.BtnLayerAdd24.TabStop = False
        Me.BtnLayerAdd24.UseVisualStyleBackColor = True
        '
        'TxtLayer21
        '
        Me.TxtLayer21.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer21.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer21.Name = "TxtLayer21"
        Me.TxtLayer21.ReadOnly = True
        Me.TxtLayer21.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer21.TabIndex = 282
        Me.TxtLayer21.TabStop = False
        '
        'PanelStandardLayer6
        '
        Me.PanelStandardLayer6.Controls.Add(Me.LblLabel6)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerLabelCancel6)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerLabelAdd6)
        Me.PanelStandardLayer6.Controls.Add(Me.TxtLayerLabel6)
        Me.PanelStandardLayer6.Controls.Add(Me.Label24)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerCancel64)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerCancel63)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerAdd61)
        Me.PanelStandardLayer6.Controls.Add(Me.TxtLayer62)
        Me.PanelStandardLayer6.Controls.Add(Me.TxtLayer64)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerCancel62)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerAdd63)
        Me.PanelStandardLayer6.Controls.Add(Me.TxtLayer63)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerAdd62)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerCancel61)
        Me.PanelStandardLayer6.Controls.Add(Me.BtnLayerAdd64)
        Me.PanelStandardLayer6.Controls.Add(Me.TxtLayer61)
        Me.PanelStandardLayer6.Location = New System.Drawing.Point(254, 261)
        Me.PanelStandardLayer6.Name = "PanelStandardLayer6"
        Me.PanelStandardLayer6.Size = New System.Drawing.Size(236, 210)
        Me.PanelStandardLayer6.TabIndex = 279
        '
        'LblLabel6
        '
        Me.LblLabel6.AutoSize = True
        Me.LblLabel6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblLabel6.Location = New System.Drawing.Point(3, 153)
        Me.LblLabel6.Name = "LblLabel6"
        Me.LblLabel6.Size = New System.Drawing.Size(66, 15)
        Me.LblLabel6.TabIndex = 342
        Me.LblLabel6.Text = "Layer label:"
        '
        'BtnLayerLabelCancel6
        '
        Me.BtnLayerLabelCancel6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelCancel6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelCancel6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelCancel6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelCancel6.Image = CType(resources.GetObject("BtnLayerLabelCancel6.Image"), System.Drawing.Image)
        Me.BtnLayerLabelCancel6.Location = New System.Drawing.Point(193, 174)
        Me.BtnLayerLabelCancel6.Name = "BtnLayerLabelCancel6"
        Me.BtnLayerLabelCancel6.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelCancel6.TabIndex = 340
        Me.BtnLayerLabelCancel6.TabStop = False
        Me.BtnLayerLabelCancel6.UseVisualStyleBackColor = True
        '
        'BtnLayerLabelAdd6
        '
        Me.BtnLayerLabelAdd6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerLabelAdd6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerLabelAdd6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerLabelAdd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerLabelAdd6.Image = CType(resources.GetObject("BtnLayerLabelAdd6.Image"), System.Drawing.Image)
        Me.BtnLayerLabelAdd6.Location = New System.Drawing.Point(162, 174)
        Me.BtnLayerLabelAdd6.Name = "BtnLayerLabelAdd6"
        Me.BtnLayerLabelAdd6.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerLabelAdd6.TabIndex = 341
        Me.BtnLayerLabelAdd6.TabStop = False
        Me.BtnLayerLabelAdd6.UseVisualStyleBackColor = True
        '
        'TxtLayerLabel6
        '
        Me.TxtLayerLabel6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayerLabel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayerLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayerLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayerLabel6.Location = New System.Drawing.Point(6, 174)
        Me.TxtLayerLabel6.Name = "TxtLayerLabel6"
        Me.TxtLayerLabel6.ReadOnly = True
        Me.TxtLayerLabel6.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayerLabel6.TabIndex = 339
        Me.TxtLayerLabel6.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 15)
        Me.Label24.TabIndex = 338
        Me.Label24.Text = "Layer 6 data:"
    End Sub

#End Region

End Class
