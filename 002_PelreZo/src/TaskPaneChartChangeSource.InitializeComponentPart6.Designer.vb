Partial Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskPaneChartChangeSource))
        Me.BtnLayerCancel64.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel64.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel64.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel64.Image = CType(resources.GetObject("BtnLayerCancel64.Image"), System.Drawing.Image)
        Me.BtnLayerCancel64.Location = New System.Drawing.Point(193, 123)
        Me.BtnLayerCancel64.Name = "BtnLayerCancel64"
        Me.BtnLayerCancel64.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel64.TabIndex = 334
        Me.BtnLayerCancel64.TabStop = False
        Me.BtnLayerCancel64.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel63
        '
        Me.BtnLayerCancel63.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel63.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel63.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel63.Image = CType(resources.GetObject("BtnLayerCancel63.Image"), System.Drawing.Image)
        Me.BtnLayerCancel63.Location = New System.Drawing.Point(193, 92)
        Me.BtnLayerCancel63.Name = "BtnLayerCancel63"
        Me.BtnLayerCancel63.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel63.TabIndex = 332
        Me.BtnLayerCancel63.TabStop = False
        Me.BtnLayerCancel63.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd61
        '
        Me.BtnLayerAdd61.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd61.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd61.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd61.Image = CType(resources.GetObject("BtnLayerAdd61.Image"), System.Drawing.Image)
        Me.BtnLayerAdd61.Location = New System.Drawing.Point(162, 30)
        Me.BtnLayerAdd61.Name = "BtnLayerAdd61"
        Me.BtnLayerAdd61.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd61.TabIndex = 337
        Me.BtnLayerAdd61.TabStop = False
        Me.BtnLayerAdd61.UseVisualStyleBackColor = True
        '
        'TxtLayer62
        '
        Me.TxtLayer62.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer62.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer62.Location = New System.Drawing.Point(6, 61)
        Me.TxtLayer62.Name = "TxtLayer62"
        Me.TxtLayer62.ReadOnly = True
        Me.TxtLayer62.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer62.TabIndex = 327
        Me.TxtLayer62.TabStop = False
        '
        'TxtLayer64
        '
        Me.TxtLayer64.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer64.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer64.Location = New System.Drawing.Point(6, 123)
        Me.TxtLayer64.Name = "TxtLayer64"
        Me.TxtLayer64.ReadOnly = True
        Me.TxtLayer64.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer64.TabIndex = 329
        Me.TxtLayer64.TabStop = False
        '
        'BtnLayerCancel62
        '
        Me.BtnLayerCancel62.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel62.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel62.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel62.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel62.Image = CType(resources.GetObject("BtnLayerCancel62.Image"), System.Drawing.Image)
        Me.BtnLayerCancel62.Location = New System.Drawing.Point(193, 61)
        Me.BtnLayerCancel62.Name = "BtnLayerCancel62"
        Me.BtnLayerCancel62.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel62.TabIndex = 330
        Me.BtnLayerCancel62.TabStop = False
        Me.BtnLayerCancel62.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd63
        '
        Me.BtnLayerAdd63.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd63.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd63.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd63.Image = CType(resources.GetObject("BtnLayerAdd63.Image"), System.Drawing.Image)
        Me.BtnLayerAdd63.Location = New System.Drawing.Point(162, 92)
        Me.BtnLayerAdd63.Name = "BtnLayerAdd63"
        Me.BtnLayerAdd63.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd63.TabIndex = 333
        Me.BtnLayerAdd63.TabStop = False
        Me.BtnLayerAdd63.UseVisualStyleBackColor = True
        '
        'TxtLayer63
        '
        Me.TxtLayer63.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer63.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer63.Location = New System.Drawing.Point(6, 92)
        Me.TxtLayer63.Name = "TxtLayer63"
        Me.TxtLayer63.ReadOnly = True
        Me.TxtLayer63.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer63.TabIndex = 328
        Me.TxtLayer63.TabStop = False
        '
        'BtnLayerAdd62
        '
        Me.BtnLayerAdd62.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd62.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd62.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd62.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd62.Image = CType(resources.GetObject("BtnLayerAdd62.Image"), System.Drawing.Image)
        Me.BtnLayerAdd62.Location = New System.Drawing.Point(162, 61)
        Me.BtnLayerAdd62.Name = "BtnLayerAdd62"
        Me.BtnLayerAdd62.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd62.TabIndex = 331
        Me.BtnLayerAdd62.TabStop = False
        Me.BtnLayerAdd62.UseVisualStyleBackColor = True
        '
        'BtnLayerCancel61
        '
        Me.BtnLayerCancel61.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerCancel61.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerCancel61.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerCancel61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerCancel61.Image = CType(resources.GetObject("BtnLayerCancel61.Image"), System.Drawing.Image)
        Me.BtnLayerCancel61.Location = New System.Drawing.Point(193, 30)
        Me.BtnLayerCancel61.Name = "BtnLayerCancel61"
        Me.BtnLayerCancel61.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerCancel61.TabIndex = 336
        Me.BtnLayerCancel61.TabStop = False
        Me.BtnLayerCancel61.UseVisualStyleBackColor = True
        '
        'BtnLayerAdd64
        '
        Me.BtnLayerAdd64.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.BtnLayerAdd64.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.BtnLayerAdd64.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLayerAdd64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLayerAdd64.Image = CType(resources.GetObject("BtnLayerAdd64.Image"), System.Drawing.Image)
        Me.BtnLayerAdd64.Location = New System.Drawing.Point(162, 123)
        Me.BtnLayerAdd64.Name = "BtnLayerAdd64"
        Me.BtnLayerAdd64.Size = New System.Drawing.Size(23, 23)
        Me.BtnLayerAdd64.TabIndex = 335
        Me.BtnLayerAdd64.TabStop = False
        Me.BtnLayerAdd64.UseVisualStyleBackColor = True
        '
        'TxtLayer61
        '
        Me.TxtLayer61.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLayer61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLayer61.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtLayer61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLayer61.Location = New System.Drawing.Point(6, 30)
        Me.TxtLayer61.Name = "TxtLayer61"
        Me.TxtLayer61.ReadOnly = True
        Me.TxtLayer61.Size = New System.Drawing.Size(150, 23)
        Me.TxtLayer61.TabIndex = 326
        Me.TxtLayer61.TabStop = False
        '
        'TaskPaneChartChangeSource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1456, 1334)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "TaskPaneChartChangeSource"
        Me.ShowIcon = False
        Me.Text = "Variance line creator"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPivotMain.ResumeLayout(False)
        Me.PanelPivotMain.PerformLayout()
        Me.PanelPivotSettings.ResumeLayout(False)
        Me.PanelPivotSettings.PerformLayout()
        Me.PanelStandardColumnsFront.ResumeLayout(False)
        Me.PanelStandardColumnsFront.PerformLayout()
        Me.PanelStandardColumnsBack.ResumeLayout(False)
        Me.PanelStandardColumnsBack.PerformLayout()
        Me.PanelStandardCategory.ResumeLayout(False)
        Me.PanelStandardCategory.PerformLayout()
        Me.PanelStandardLine1.ResumeLayout(False)
        Me.PanelStandardLine1.PerformLayout()
        Me.PanelStandardLine2.ResumeLayout(False)
        Me.PanelStandardLine2.PerformLayout()
        Me.PanelStandardLine3.ResumeLayout(False)
        Me.PanelStandardLine3.PerformLayout()
        Me.PanelStandardLine4.ResumeLayout(False)
        Me.PanelStandardLine4.PerformLayout()
        Me.PanelStandardLine5.ResumeLayout(False)
        Me.PanelStandardLine5.PerformLayout()
        Me.PanelStandardLine6.ResumeLayout(False)
        Me.PanelStandardLine6.PerformLayout()
        Me.PanelStandardLine.ResumeLayout(False)
        Me.PanelStandardLine.PerformLayout()
        Me.PanelTornadoLabels.ResumeLayout(False)
        Me.PanelTornadoLabels.PerformLayout()
        Me.PanelPivotLine1.ResumeLayout(False)
        Me.PanelPivotLine1.PerformLayout()
        Me.PanelPivotLine2.ResumeLayout(False)
        Me.PanelPivotLine2.PerformLayout()
        Me.PanelPivotLine3.ResumeLayout(False)
        Me.PanelPivotLine3.PerformLayout()
        Me.PanelPivotLine4.ResumeLayout(False)
        Me.PanelPivotLine4.PerformLayout()
        Me.PanelPivotLine5.ResumeLayout(False)
        Me.PanelPivotLine5.PerformLayout()
        Me.PanelPivotLine6.ResumeLayout(False)
        Me.PanelPivotLine6.PerformLayout()
        Me.PanelPivotColumnsFront.ResumeLayout(False)
        Me.PanelPivotColumnsFront.PerformLayout()
        Me.PanelPivotColumnsBack.ResumeLayout(False)
        Me.PanelPivotColumnsBack.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelPivotLayer8.ResumeLayout(False)
        Me.PanelPivotLayer8.PerformLayout()
        Me.PanelPivotLayer7.ResumeLayout(False)
        Me.PanelPivotLayer7.PerformLayout()
        Me.PanelPivotLayer6.ResumeLayout(False)
        Me.PanelPivotLayer6.PerformLayout()
        Me.PanelPivotLayer5.ResumeLayout(False)
        Me.PanelPivotLayer5.PerformLayout()
        Me.PanelPivotLayer4.ResumeLayout(False)
        Me.PanelPivotLayer4.PerformLayout()
        Me.PanelPivotLayer3.ResumeLayout(False)
        Me.PanelPivotLayer3.PerformLayout()
        Me.PanelPivotLayer2.ResumeLayout(False)
        Me.PanelPivotLayer2.PerformLayout()
        Me.PanelPivotLayer1.ResumeLayout(False)
        Me.PanelPivotLayer1.PerformLayout()
        Me.PanelStandardLayer.ResumeLayout(False)
        Me.PanelStandardLayer.PerformLayout()
        Me.PanelStandardLayer8.ResumeLayout(False)
        Me.PanelStandardLayer8.PerformLayout()
        Me.PanelStandardLayer7.ResumeLayout(False)
        Me.PanelStandardLayer7.PerformLayout()
        Me.PanelStandardLayer4.ResumeLayout(False)
        Me.PanelStandardLayer4.PerformLayout()
        Me.PanelStandardLayer1.ResumeLayout(False)
        Me.PanelStandardLayer1.PerformLayout()
        Me.PanelStandardLayer3.ResumeLayout(False)
        Me.PanelStandardLayer3.PerformLayout()
        Me.PanelStandardLayer5.ResumeLayout(False)
        Me.PanelStandardLayer5.PerformLayout()
        Me.PanelStandardLayer2.ResumeLayout(False)
        Me.PanelStandardLayer2.PerformLayout()
        Me.PanelStandardLayer6.ResumeLayout(False)
        Me.PanelStandardLayer6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
