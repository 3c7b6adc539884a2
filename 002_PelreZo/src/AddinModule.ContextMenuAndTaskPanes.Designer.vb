Partial Public Class AddinModule
	Inherits ObroVik.MSO.ADXAddinModule

	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.AdxRibbonChartStyle3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonChartStyle4.Caption = "Custom style 4"
        Me.AdxRibbonChartStyle4.Id = "adxRibbonItem_c0df4c814ae445299d49adb4b62b817c"
        Me.AdxRibbonChartStyle4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonChartStyle5.Caption = "Custom style 5"
        Me.AdxRibbonChartStyle5.Id = "adxRibbonItem_e18722c88ece4d59bca5facff852e2f8"
        Me.AdxRibbonChartStyle5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRCheckAutoScale.Caption = "Auto chart scaling"
        Me.AdxRCheckAutoScale.Enabled = False
        Me.AdxRCheckAutoScale.Id = "adxRibbonCheckBox_cf18b93033cc4c8e883bd12117fa9dca"
        Me.AdxRCheckAutoScale.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRibbonSeparator1.Id = "adxRibbonSeparator_d0fd984e6be848bcb6f85c9b90d7c2d7"
        Me.AdxRibbonSeparator1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnOthersSettings.Caption = "Settings"
        Me.AdxRBtnOthersSettings.Enabled = False
        Me.AdxRBtnOthersSettings.Glyph = Global.PelreZo.My.Resources.Resources.Settings_x64
        Me.AdxRBtnOthersSettings.Id = "adxRibbonButton_96f9bac2b4dd436f8e70bf3b40f5de67"
        Me.AdxRBtnOthersSettings.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnOthersSettings.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnOthersSettings.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRBtnOthersLicense.Caption = "License"
        Me.AdxRBtnOthersLicense.Glyph = Global.PelreZo.My.Resources.Resources.Licensing_32px
        Me.AdxRBtnOthersLicense.Id = "adxRibbonButton_a2786e6fb7ed445d89e08b7ed604a7d7"
        Me.AdxRBtnOthersLicense.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnOthersLicense.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnOthersLicense.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRMenuHelp.Caption = "Help"
        Me.AdxRMenuHelp.Controls.Add(Me.AdxRBtnReportIssue)
        Me.AdxRMenuHelp.Controls.Add(Me.AdxRBtnContactSupport)
        Me.AdxRMenuHelp.Enabled = False
        Me.AdxRMenuHelp.Glyph = Global.PelreZo.My.Resources.Resources.Help_32
        Me.AdxRMenuHelp.Id = "adxRibbonMenu_d444b20145104d5e898f4448b41ce60f"
        Me.AdxRMenuHelp.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuHelp.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuHelp.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRBtnReportIssue.Caption = "Report issue through e-mail"
        Me.AdxRBtnReportIssue.Enabled = False
        Me.AdxRBtnReportIssue.Glyph = Global.PelreZo.My.Resources.Resources.MailBug_32
        Me.AdxRBtnReportIssue.Id = "adxRibbonButton_d32a3185951f4e2eb5570ab3e15b615b"
        Me.AdxRBtnReportIssue.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnReportIssue.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnContactSupport.Caption = "Support page"
        Me.AdxRBtnContactSupport.Enabled = False
        Me.AdxRBtnContactSupport.Glyph = Global.PelreZo.My.Resources.Resources.Phone_16px
        Me.AdxRBtnContactSupport.Id = "adxRibbonButton_f051b3339cf7454f952aa5f702b86fe9"
        Me.AdxRBtnContactSupport.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnContactSupport.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxKeyboardShortcut2.Enabled = False
        Me.AdxKeyboardShortcut2.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.TaskPanesManagerChart.Items.Add(Me.TaskPaneGeneral)
        Me.TaskPanesManagerChart.Items.Add(Me.TaskPaneDataLabels)
        Me.TaskPanesManagerChart.Items.Add(Me.TaskPaneVarianceLine)
        Me.TaskPanesManagerChart.Items.Add(Me.TaskPaneVarianceLineEdit)
        Me.TaskPanesManagerChart.Items.Add(Me.TaskPaneChartStart)
        Me.TaskPanesManagerChart.Items.Add(Me.TaskPaneSourceChange)
        Me.TaskPanesManagerChart.SetOwner(Me)
        Me.TaskPaneGeneral.IsHiddenStateAllowed = False
        Me.TaskPaneGeneral.IsMinimizedStateAllowed = False
        Me.TaskPaneGeneral.Position = CType(3, ObroVik.XL.ADXExcelTaskPanePosition)
        Me.TaskPaneGeneral.RegionBorder = CType(0, ObroVik.XL.ADXRegionBorderStyle)
        Me.TaskPaneGeneral.Splitter = CType(0, ObroVik.XL.ADXExcelSplitter)
        Me.TaskPaneGeneral.TaskPaneClassName = "PelreZo.TaskPaneChartGeneral"
        Me.TaskPaneGeneral.UseOfficeThemeForBackground = False
        Me.TaskPaneDataLabels.IsHiddenStateAllowed = False
        Me.TaskPaneDataLabels.IsMinimizedStateAllowed = False
        Me.TaskPaneDataLabels.Position = CType(3, ObroVik.XL.ADXExcelTaskPanePosition)
        Me.TaskPaneDataLabels.RegionBorder = CType(0, ObroVik.XL.ADXRegionBorderStyle)
        Me.TaskPaneDataLabels.Splitter = CType(0, ObroVik.XL.ADXExcelSplitter)
        Me.TaskPaneDataLabels.TaskPaneClassName = "PelreZo.TaskPanechartDataLabels"
        Me.TaskPaneDataLabels.UseOfficeThemeForBackground = False
        Me.TaskPaneVarianceLine.IsHiddenStateAllowed = False
        Me.TaskPaneVarianceLine.IsMinimizedStateAllowed = False
        Me.TaskPaneVarianceLine.Position = CType(3, ObroVik.XL.ADXExcelTaskPanePosition)
        Me.TaskPaneVarianceLine.RegionBorder = CType(0, ObroVik.XL.ADXRegionBorderStyle)
        Me.TaskPaneVarianceLine.Splitter = CType(0, ObroVik.XL.ADXExcelSplitter)
        Me.TaskPaneVarianceLine.TaskPaneClassName = "PelreZo.TaskPaneChartVarianceLine"
        Me.TaskPaneVarianceLine.UseOfficeThemeForBackground = False
        Me.TaskPaneVarianceLineEdit.IsHiddenStateAllowed = False
        Me.TaskPaneVarianceLineEdit.IsMinimizedStateAllowed = False
        Me.TaskPaneVarianceLineEdit.Position = CType(3, ObroVik.XL.ADXExcelTaskPanePosition)
        Me.TaskPaneVarianceLineEdit.RegionBorder = CType(0, ObroVik.XL.ADXRegionBorderStyle)
        Me.TaskPaneVarianceLineEdit.Splitter = CType(0, ObroVik.XL.ADXExcelSplitter)
        Me.TaskPaneVarianceLineEdit.TaskPaneClassName = "PelreZo.TaskPaneChartVarianceLineEdit"
        Me.TaskPaneVarianceLineEdit.UseOfficeThemeForBackground = False
        Me.TaskPaneChartStart.IsHiddenStateAllowed = False
        Me.TaskPaneChartStart.IsMinimizedStateAllowed = False
        Me.TaskPaneChartStart.Position = CType(3, ObroVik.XL.ADXExcelTaskPanePosition)
        Me.TaskPaneChartStart.Splitter = CType(0, ObroVik.XL.ADXExcelSplitter)
        Me.TaskPaneChartStart.TaskPaneClassName = "PelreZo.TaskPaneChartStart"
        Me.TaskPaneChartStart.UseOfficeThemeForBackground = False
        Me.TaskPaneSourceChange.IsHiddenStateAllowed = False
        Me.TaskPaneSourceChange.IsMinimizedStateAllowed = False
        Me.TaskPaneSourceChange.Position = CType(3, ObroVik.XL.ADXExcelTaskPanePosition)
        Me.TaskPaneSourceChange.RegionBorder = CType(0, ObroVik.XL.ADXRegionBorderStyle)
        Me.TaskPaneSourceChange.Splitter = CType(0, ObroVik.XL.ADXExcelSplitter)
        Me.TaskPaneSourceChange.TaskPaneClassName = "PelreZo.TaskPaneChartChangeSource"
        Me.TaskPaneSourceChange.UseOfficeThemeForBackground = False
        Me.AdxRibbonButton4.Caption = "Expand rows"
        Me.AdxRibbonButton4.Id = "adxRibbonButton_f6828fae8d164cb3afddc7dd328b9bda"
        Me.AdxRibbonButton4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRibbonGallery1.Caption = "Grouping"
        Me.AdxRibbonGallery1.Controls.Add(Me.AdxRibbonButton5)
        Me.AdxRibbonGallery1.Controls.Add(Me.AdxRibbonButton6)
        Me.AdxRibbonGallery1.Id = "adxRibbonGallery_6161434d19ee432480f643ac8e4d7bee"
        Me.AdxRibbonGallery1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonGallery1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRibbonButton5.Caption = "Group rows"
        Me.AdxRibbonButton5.Id = "adxRibbonButton_1b35d130a3b84859b36bf7112dea72b3"
        Me.AdxRibbonButton5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRibbonButton6.Caption = "Ungroup rows"
        Me.AdxRibbonButton6.Id = "adxRibbonButton_62ac4fd4f60b435b9dff6a886d0a5b59"
        Me.AdxRibbonButton6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRibbonButton6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.ExcelRibbonContextMenu.ContextMenuNames.AddRange(New String() {"Excel.ContextMenuChartArea", "Excel.ContextMenuChartPlotArea", "Excel.ContextMenuObjectsGroup"})
        Me.ExcelRibbonContextMenu.Controls.Add(Me.AdxRContextMenuMAIN)
        Me.ExcelRibbonContextMenu.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextMenuMAIN.Caption = "PelreZo"
        Me.AdxRContextMenuMAIN.Controls.Add(Me.AdxRContextMenuScale)
        Me.AdxRContextMenuMAIN.Controls.Add(Me.AdxRContextMenuSize)
        Me.AdxRContextMenuMAIN.Controls.Add(Me.AdxRContextButtonSizeSelectAll)
        Me.AdxRContextMenuMAIN.Controls.Add(Me.AdxRContextButtonSourceChange)
        Me.AdxRContextMenuMAIN.Controls.Add(Me.AdxRContextButtonFormat)
        Me.AdxRContextMenuMAIN.Controls.Add(Me.AdxRContextButtonLabels)
        Me.AdxRContextMenuMAIN.Controls.Add(Me.AdxRContextMenuVL)
        Me.AdxRContextMenuMAIN.Dynamic = True
        Me.AdxRContextMenuMAIN.Enabled = False
        Me.AdxRContextMenuMAIN.Glyph = Global.PelreZo.My.Resources.Resources.Column
        Me.AdxRContextMenuMAIN.Id = "adxRibbonMenu_0596303eea0a4afeb1b550a62c0d339f"
        Me.AdxRContextMenuMAIN.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuMAIN.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuMAIN.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextMenuScale.Caption = "Scale"
        Me.AdxRContextMenuScale.Controls.Add(Me.AdxRContextButtonScaleChange)
        Me.AdxRContextMenuScale.Controls.Add(Me.AdxRContextButtonScaleReset)
        Me.AdxRContextMenuScale.Controls.Add(Me.AdxRContextButtonScaleUnify)
        Me.AdxRContextMenuScale.Controls.Add(Me.AdxRContextButtonMenuScaleGroupMain)
        Me.AdxRContextMenuScale.Enabled = False
        Me.AdxRContextMenuScale.Glyph = Global.PelreZo.My.Resources.Resources.ScaleChange_32px
        Me.AdxRContextMenuScale.Id = "adxRibbonMenu_7a194f606eff41bf948bf8d402fa76b8"
        Me.AdxRContextMenuScale.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScale.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScale.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleChange.Caption = "Change"
        Me.AdxRContextButtonScaleChange.Enabled = False
        Me.AdxRContextButtonScaleChange.Glyph = Global.PelreZo.My.Resources.Resources.ScaleChangPluse_32px
        Me.AdxRContextButtonScaleChange.Id = "adxRibbonButton_e512ade7d861463a8153ca2f6a2e9dc7"
        Me.AdxRContextButtonScaleChange.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleChange.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleChange.ScreenTip = "ScreenTip"
        Me.AdxRContextButtonScaleChange.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleChange.SuperTip = "SuperTip"
        Me.AdxRContextButtonScaleReset.Caption = "Reset"
        Me.AdxRContextButtonScaleReset.Enabled = False
        Me.AdxRContextButtonScaleReset.Glyph = Global.PelreZo.My.Resources.Resources.ScaleReset_32px
        Me.AdxRContextButtonScaleReset.Id = "adxRibbonButton_7a6cdc9bc7ae4bb79a1c209d5dfb8fce"
        Me.AdxRContextButtonScaleReset.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleReset.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleReset.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleUnify.Caption = "Unify"
        Me.AdxRContextButtonScaleUnify.Enabled = False
        Me.AdxRContextButtonScaleUnify.Glyph = Global.PelreZo.My.Resources.Resources.ScaleUnify_32px
        Me.AdxRContextButtonScaleUnify.Id = "adxRibbonButton_4dc09c72f9e440959cae47452e2f8ef2"
        Me.AdxRContextButtonScaleUnify.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleUnify.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleUnify.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonMenuScaleGroupMain.Caption = "Scale groups"
        Me.AdxRContextButtonMenuScaleGroupMain.Controls.Add(Me.AdxRContextButtonScaleGroupAdd)
        Me.AdxRContextButtonMenuScaleGroupMain.Controls.Add(Me.AdxRContextButtonScaleGroupRemove)
        Me.AdxRContextButtonMenuScaleGroupMain.Controls.Add(Me.AdxRContextButtonScaleGroupAuto)
        Me.AdxRContextButtonMenuScaleGroupMain.Enabled = False
        Me.AdxRContextButtonMenuScaleGroupMain.Glyph = Global.PelreZo.My.Resources.Resources.ScaleGroup
        Me.AdxRContextButtonMenuScaleGroupMain.Id = "adxRibbonMenu_9bcf78615fd34f6e81ee1d273d93f5b0"
        Me.AdxRContextButtonMenuScaleGroupMain.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonMenuScaleGroupMain.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextButtonMenuScaleGroupMain.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonMenuScaleGroupMain.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleGroupAdd.Caption = "Set scale group"
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd1)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd2)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd3)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd4)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd5)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd6)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd7)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd8)
        Me.AdxRContextButtonScaleGroupAdd.Controls.Add(Me.AdxRContextMenuScaleGroupAdd9)
        Me.AdxRContextButtonScaleGroupAdd.Enabled = False
        Me.AdxRContextButtonScaleGroupAdd.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroupAdd
        Me.AdxRContextButtonScaleGroupAdd.Id = "adxRibbonMenu_1846fa853a76468c82fcb2b3d82f54c5"
        Me.AdxRContextButtonScaleGroupAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleGroupAdd.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextButtonScaleGroupAdd.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleGroupAdd.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd1.Caption = "Scale group '1'"
        Me.AdxRContextMenuScaleGroupAdd1.Controls.Add(Me.AdxRContextButtonScaleRelative1)
        Me.AdxRContextMenuScaleGroupAdd1.Controls.Add(Me.AdxRContextButtonScaleFixed1)
        Me.AdxRContextMenuScaleGroupAdd1.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd1.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup1
        Me.AdxRContextMenuScaleGroupAdd1.Id = "adxRibbonMenu_353fba97fd3546d888d5cc2662a117f5"
        Me.AdxRContextMenuScaleGroupAdd1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd1.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative1.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative1.Enabled = False
        Me.AdxRContextButtonScaleRelative1.Id = "adxRibbonButton_948433903efd4c0abb7b154f5f2dd97a"
        Me.AdxRContextButtonScaleRelative1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative1.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed1.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed1.Enabled = False
        Me.AdxRContextButtonScaleFixed1.Id = "adxRibbonButton_6e0051c834c1440e82b2d973b552d650"
        Me.AdxRContextButtonScaleFixed1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed1.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd2.Caption = "Scale group '2'"
        Me.AdxRContextMenuScaleGroupAdd2.Controls.Add(Me.AdxRContextButtonScaleRelative2)
        Me.AdxRContextMenuScaleGroupAdd2.Controls.Add(Me.AdxRContextButtonScaleFixed2)
        Me.AdxRContextMenuScaleGroupAdd2.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd2.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup2
        Me.AdxRContextMenuScaleGroupAdd2.Id = "adxRibbonMenu_cee2aa0732d14575afa935f15613c6f1"
        Me.AdxRContextMenuScaleGroupAdd2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd2.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd2.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative2.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative2.Enabled = False
        Me.AdxRContextButtonScaleRelative2.Id = "adxRibbonButton_eec7815668504a73b5e4cd957b998432"
        Me.AdxRContextButtonScaleRelative2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative2.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative2.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed2.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed2.Enabled = False
        Me.AdxRContextButtonScaleFixed2.Id = "adxRibbonButton_6908a56ba77549e29539edc5871607ec"
        Me.AdxRContextButtonScaleFixed2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed2.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed2.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd3.Caption = "Scale group '3'"
        Me.AdxRContextMenuScaleGroupAdd3.Controls.Add(Me.AdxRContextButtonScaleRelative3)
        Me.AdxRContextMenuScaleGroupAdd3.Controls.Add(Me.AdxRContextButtonScaleFixed3)
        Me.AdxRContextMenuScaleGroupAdd3.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd3.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup3
        Me.AdxRContextMenuScaleGroupAdd3.Id = "adxRibbonMenu_0cce47b9ebad4b89ad249d8b79845546"
        Me.AdxRContextMenuScaleGroupAdd3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd3.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd3.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative3.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative3.Enabled = False
        Me.AdxRContextButtonScaleRelative3.Id = "adxRibbonButton_7419ef86694f47869dccf5380ceedabf"
        Me.AdxRContextButtonScaleRelative3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative3.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative3.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed3.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed3.Enabled = False
        Me.AdxRContextButtonScaleFixed3.Id = "adxRibbonButton_e06b167e64f84df2aa17c8476e4ee843"
        Me.AdxRContextButtonScaleFixed3.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed3.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed3.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd4.Caption = "Scale group '4'"
        Me.AdxRContextMenuScaleGroupAdd4.Controls.Add(Me.AdxRContextButtonScaleRelative4)
        Me.AdxRContextMenuScaleGroupAdd4.Controls.Add(Me.AdxRContextButtonScaleFixed4)
        Me.AdxRContextMenuScaleGroupAdd4.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd4.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup4
        Me.AdxRContextMenuScaleGroupAdd4.Id = "adxRibbonMenu_32a871081fb14e3bbeaeaaf9bf4276d5"
        Me.AdxRContextMenuScaleGroupAdd4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd4.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative4.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative4.Enabled = False
        Me.AdxRContextButtonScaleRelative4.Id = "adxRibbonButton_d4570185cfa4400d923a01347c3a5800"
        Me.AdxRContextButtonScaleRelative4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative4.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed4.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed4.Enabled = False
        Me.AdxRContextButtonScaleFixed4.Id = "adxRibbonButton_80b28f336ffd426b94ddf9c905b07a3a"
        Me.AdxRContextButtonScaleFixed4.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed4.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd5.Caption = "Scale group '5'"
        Me.AdxRContextMenuScaleGroupAdd5.Controls.Add(Me.AdxRContextButtonScaleRelative5)
        Me.AdxRContextMenuScaleGroupAdd5.Controls.Add(Me.AdxRContextButtonScaleFixed5)
        Me.AdxRContextMenuScaleGroupAdd5.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd5.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup5
        Me.AdxRContextMenuScaleGroupAdd5.Id = "adxRibbonMenu_5a9a0b1263bd4d71b63d648c2d67e5d8"
        Me.AdxRContextMenuScaleGroupAdd5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd5.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative5.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative5.Enabled = False
        Me.AdxRContextButtonScaleRelative5.Id = "adxRibbonButton_6ec3f5be6dc245b9ba8d22605de1bd19"
        Me.AdxRContextButtonScaleRelative5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative5.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed5.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed5.Enabled = False
        Me.AdxRContextButtonScaleFixed5.Id = "adxRibbonButton_16092c2e49d24360bb668c69e8bd35bb"
        Me.AdxRContextButtonScaleFixed5.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed5.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd6.Caption = "Scale group '6'"
        Me.AdxRContextMenuScaleGroupAdd6.Controls.Add(Me.AdxRContextButtonScaleRelative6)
        Me.AdxRContextMenuScaleGroupAdd6.Controls.Add(Me.AdxRContextButtonScaleFixed6)
        Me.AdxRContextMenuScaleGroupAdd6.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd6.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup6
        Me.AdxRContextMenuScaleGroupAdd6.Id = "adxRibbonMenu_54c6be3ee4e4489ab0ce732e9678bf4f"
        Me.AdxRContextMenuScaleGroupAdd6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd6.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative6.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative6.Enabled = False
        Me.AdxRContextButtonScaleRelative6.Id = "adxRibbonButton_9816ba22f82743429bcd7b19aae99890"
        Me.AdxRContextButtonScaleRelative6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative6.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed6.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed6.Enabled = False
        Me.AdxRContextButtonScaleFixed6.Id = "adxRibbonButton_6ff00f6dba284cc5a84abac3db6b6b43"
        Me.AdxRContextButtonScaleFixed6.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed6.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd7.Caption = "Scale group '7'"
        Me.AdxRContextMenuScaleGroupAdd7.Controls.Add(Me.AdxRContextButtonScaleRelative7)
        Me.AdxRContextMenuScaleGroupAdd7.Controls.Add(Me.AdxRContextButtonScaleFixed7)
        Me.AdxRContextMenuScaleGroupAdd7.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd7.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup7
        Me.AdxRContextMenuScaleGroupAdd7.Id = "adxRibbonMenu_c64daa90a5464f2bb1affe8e972847e5"
        Me.AdxRContextMenuScaleGroupAdd7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd7.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd7.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative7.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative7.Enabled = False
        Me.AdxRContextButtonScaleRelative7.Id = "adxRibbonButton_8fdf4582701447cbae5f66a91cd4d4aa"
        Me.AdxRContextButtonScaleRelative7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative7.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative7.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed7.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed7.Enabled = False
        Me.AdxRContextButtonScaleFixed7.Id = "adxRibbonButton_f37f741d3f5c47fdbdc3dd641e6c5dfd"
        Me.AdxRContextButtonScaleFixed7.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed7.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed7.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd8.Caption = "Scale group '8'"
        Me.AdxRContextMenuScaleGroupAdd8.Controls.Add(Me.AdxRContextButtonScaleRelative8)
        Me.AdxRContextMenuScaleGroupAdd8.Controls.Add(Me.AdxRContextButtonScaleFixed8)
        Me.AdxRContextMenuScaleGroupAdd8.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd8.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup8
        Me.AdxRContextMenuScaleGroupAdd8.Id = "adxRibbonMenu_33f9cb9789b145d78b256bc893731851"
        Me.AdxRContextMenuScaleGroupAdd8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd8.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd8.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative8.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative8.Enabled = False
        Me.AdxRContextButtonScaleRelative8.Id = "adxRibbonButton_52993a31e5364def8bf38215b3e06637"
        Me.AdxRContextButtonScaleRelative8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative8.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative8.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed8.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed8.Enabled = False
        Me.AdxRContextButtonScaleFixed8.Id = "adxRibbonButton_27364779ee6a4c12bbd1d08a300f414b"
        Me.AdxRContextButtonScaleFixed8.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed8.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed8.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuScaleGroupAdd9.Caption = "Scale group '9'"
        Me.AdxRContextMenuScaleGroupAdd9.Controls.Add(Me.AdxRContextButtonScaleRelative9)
        Me.AdxRContextMenuScaleGroupAdd9.Controls.Add(Me.AdxRContextButtonScaleFixed9)
        Me.AdxRContextMenuScaleGroupAdd9.Enabled = False
        Me.AdxRContextMenuScaleGroupAdd9.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroup9
        Me.AdxRContextMenuScaleGroupAdd9.Id = "adxRibbonMenu_24dd4a1cfcdf4c33a01c84905cc7dadc"
        Me.AdxRContextMenuScaleGroupAdd9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuScaleGroupAdd9.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuScaleGroupAdd9.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative9.Caption = "Relative"
        Me.AdxRContextButtonScaleRelative9.Enabled = False
        Me.AdxRContextButtonScaleRelative9.Id = "adxRibbonButton_5d5a8f2da8b449839e618f9db5f93e07"
        Me.AdxRContextButtonScaleRelative9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleRelative9.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleRelative9.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleFixed9.Caption = "Fixed"
        Me.AdxRContextButtonScaleFixed9.Enabled = False
        Me.AdxRContextButtonScaleFixed9.Id = "adxRibbonButton_d7432989c78844b39be6d4328aed26c0"
        Me.AdxRContextButtonScaleFixed9.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleFixed9.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleFixed9.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleGroupRemove.Caption = "Remove scale grouping"
        Me.AdxRContextButtonScaleGroupRemove.Enabled = False
        Me.AdxRContextButtonScaleGroupRemove.Glyph = Global.PelreZo.My.Resources.Resources.zScaleGroupRemove
        Me.AdxRContextButtonScaleGroupRemove.Id = "adxRibbonButton_75dfc8b8c2374b3e91d8e82fcf595703"
        Me.AdxRContextButtonScaleGroupRemove.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleGroupRemove.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleGroupRemove.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonScaleGroupAuto.Caption = "Unify scales for all groups"
        Me.AdxRContextButtonScaleGroupAuto.Enabled = False
        Me.AdxRContextButtonScaleGroupAuto.Glyph = Global.PelreZo.My.Resources.Resources.ScaleGroupAuto
        Me.AdxRContextButtonScaleGroupAuto.Id = "adxRibbonButton_a413e6dce229481984aeaf9d9c1c3a2f"
        Me.AdxRContextButtonScaleGroupAuto.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonScaleGroupAuto.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonScaleGroupAuto.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuSize.Caption = "Size"
        Me.AdxRContextMenuSize.Controls.Add(Me.AdxRContextButtonSizeCopyToRange)
        Me.AdxRContextMenuSize.Controls.Add(Me.AdxRContextButtonSizeCheck)
        Me.AdxRContextMenuSize.Controls.Add(Me.AdxRContextButtonSizeSetCustom)
        Me.AdxRContextMenuSize.Controls.Add(Me.AdxRContextButtonSizeResizeToDefault)
        Me.AdxRContextMenuSize.Controls.Add(Me.AdxRContextButtonSizeResizeAndAlignLeft)
        Me.AdxRContextMenuSize.Controls.Add(Me.AdxRContextButtonSizeResizeAndAlignTop)
        Me.AdxRContextMenuSize.Controls.Add(Me.AdxRContextButtonSizeResizeAndStack)
        Me.AdxRContextMenuSize.Enabled = False
        Me.AdxRContextMenuSize.Glyph = Global.PelreZo.My.Resources.Resources.Scale_32px
        Me.AdxRContextMenuSize.Id = "adxRibbonMenu_c87cf3dc858d4cebbd5d5f772e9b1f41"
        Me.AdxRContextMenuSize.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuSize.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuSize.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeCopyToRange.Caption = "Copy chart to range"
        Me.AdxRContextButtonSizeCopyToRange.Enabled = False
        Me.AdxRContextButtonSizeCopyToRange.Glyph = Global.PelreZo.My.Resources.Resources.ChartCopyToRange_32px
        Me.AdxRContextButtonSizeCopyToRange.Id = "adxRibbonButton_16bbd16c79674e97b0debff9f1b72d64"
        Me.AdxRContextButtonSizeCopyToRange.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeCopyToRange.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeCopyToRange.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSizeCheck.Caption = "Check size"
        Me.AdxRContextButtonSizeCheck.Enabled = False
        Me.AdxRContextButtonSizeCheck.Glyph = Global.PelreZo.My.Resources.Resources.SizeCheck_32px
        Me.AdxRContextButtonSizeCheck.Id = "adxRibbonButton_0bf02566743b4aa0a540c8f9429bfd32"
        Me.AdxRContextButtonSizeCheck.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeCheck.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeCheck.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSizeSetCustom.Caption = "Set custom size"
        Me.AdxRContextButtonSizeSetCustom.Enabled = False
        Me.AdxRContextButtonSizeSetCustom.Glyph = Global.PelreZo.My.Resources.Resources.ChartResize_32px
        Me.AdxRContextButtonSizeSetCustom.Id = "adxRibbonButton_7d094bfffc0b4d4d8aaaf8958f2b9b1c"
        Me.AdxRContextButtonSizeSetCustom.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeSetCustom.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeSetCustom.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSizeResizeToDefault.Caption = "Resize to default"
        Me.AdxRContextButtonSizeResizeToDefault.Enabled = False
        Me.AdxRContextButtonSizeResizeToDefault.Glyph = Global.PelreZo.My.Resources.Resources.ChartResizeDef_32px
        Me.AdxRContextButtonSizeResizeToDefault.Id = "adxRibbonButton_bf6ef09f718b43daa89038650cabeac8"
        Me.AdxRContextButtonSizeResizeToDefault.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeResizeToDefault.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeResizeToDefault.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSizeResizeAndAlignLeft.Caption = "Resize and align left"
        Me.AdxRContextButtonSizeResizeAndAlignLeft.Enabled = False
        Me.AdxRContextButtonSizeResizeAndAlignLeft.Glyph = Global.PelreZo.My.Resources.Resources.ResizeAlignLeft_32px
        Me.AdxRContextButtonSizeResizeAndAlignLeft.Id = "adxRibbonButton_5e6aac8c8f734f8f9858b3df5147beab"
        Me.AdxRContextButtonSizeResizeAndAlignLeft.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeResizeAndAlignLeft.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeResizeAndAlignLeft.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSizeResizeAndAlignTop.Caption = "Resize and align top"
        Me.AdxRContextButtonSizeResizeAndAlignTop.Enabled = False
        Me.AdxRContextButtonSizeResizeAndAlignTop.Glyph = Global.PelreZo.My.Resources.Resources.ResizeAlignTop_32px
        Me.AdxRContextButtonSizeResizeAndAlignTop.Id = "adxRibbonButton_fab51b19c5a0445988b470d6b92712f1"
        Me.AdxRContextButtonSizeResizeAndAlignTop.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeResizeAndAlignTop.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeResizeAndAlignTop.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSizeResizeAndStack.Caption = "Resize and stack"
        Me.AdxRContextButtonSizeResizeAndStack.Enabled = False
        Me.AdxRContextButtonSizeResizeAndStack.Glyph = Global.PelreZo.My.Resources.Resources.ResizeStack_32px
        Me.AdxRContextButtonSizeResizeAndStack.Id = "adxRibbonButton_ce2d48dd66fe41eab85511677519608a"
        Me.AdxRContextButtonSizeResizeAndStack.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeResizeAndStack.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeResizeAndStack.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSizeSelectAll.Caption = "Select all charts"
        Me.AdxRContextButtonSizeSelectAll.Enabled = False
        Me.AdxRContextButtonSizeSelectAll.Glyph = Global.PelreZo.My.Resources.Resources.SelectAllCharts1
        Me.AdxRContextButtonSizeSelectAll.Id = "adxRibbonButton_3739a39345c246ca85e97d2d6c34974e"
        Me.AdxRContextButtonSizeSelectAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSizeSelectAll.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSizeSelectAll.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonSourceChange.Caption = "Source data"
        Me.AdxRContextButtonSourceChange.Enabled = False
        Me.AdxRContextButtonSourceChange.Glyph = Global.PelreZo.My.Resources.Resources.SourceChange32
        Me.AdxRContextButtonSourceChange.Id = "adxRibbonButton_023fba217866493d810ca8d31afc0498"
        Me.AdxRContextButtonSourceChange.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonSourceChange.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonSourceChange.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonFormat.Caption = "Formatting"
        Me.AdxRContextButtonFormat.Enabled = False
        Me.AdxRContextButtonFormat.Glyph = Global.PelreZo.My.Resources.Resources.ChartFormat_32px
        Me.AdxRContextButtonFormat.Id = "adxRibbonButton_48d5f4aebc52491cb3294003e90d0ddc"
        Me.AdxRContextButtonFormat.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonFormat.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonFormat.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonLabels.Caption = "Labels"
        Me.AdxRContextButtonLabels.Enabled = False
        Me.AdxRContextButtonLabels.Glyph = Global.PelreZo.My.Resources.Resources.Labels_32px
        Me.AdxRContextButtonLabels.Id = "adxRibbonButton_8074db23e42e4db1ba2e078b5afabe46"
        Me.AdxRContextButtonLabels.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonLabels.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonLabels.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextMenuVL.Caption = "Difference marker"
        Me.AdxRContextMenuVL.Controls.Add(Me.AdxRContextButtonVLAdd)
        Me.AdxRContextMenuVL.Controls.Add(Me.AdxRContextButtonVLEdit)
        Me.AdxRContextMenuVL.Enabled = False
        Me.AdxRContextMenuVL.Glyph = Global.PelreZo.My.Resources.Resources.Varline_32px
        Me.AdxRContextMenuVL.Id = "adxRibbonMenu_849aacc21d6a44e285962e7f7619a401"
        Me.AdxRContextMenuVL.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextMenuVL.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.RibbonXItemSizeLarge
        Me.AdxRContextMenuVL.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonVLAdd.Caption = "Add"
        Me.AdxRContextButtonVLAdd.Enabled = False
        Me.AdxRContextButtonVLAdd.Glyph = Global.PelreZo.My.Resources.Resources.VarLineAdd_32px
        Me.AdxRContextButtonVLAdd.Id = "adxRibbonButton_29865eb993c74840b373a806f2390161"
        Me.AdxRContextButtonVLAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonVLAdd.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonVLAdd.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxRContextButtonVLEdit.Caption = "Edit"
        Me.AdxRContextButtonVLEdit.Enabled = False
        Me.AdxRContextButtonVLEdit.Glyph = Global.PelreZo.My.Resources.Resources.VarLineEdit_32px
        Me.AdxRContextButtonVLEdit.Id = "adxRibbonButton_5187a771a83643fb96e0cf61ac0369a9"
        Me.AdxRContextButtonVLEdit.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRContextButtonVLEdit.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRContextButtonVLEdit.Size = ObroVik.MSO.ADXRibbonXControlSize.RibbonXControlSizeLarge
        Me.AdxKeyboardShortcut3.Enabled = False
        Me.AdxKeyboardShortcut3.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut4.Enabled = False
        Me.AdxKeyboardShortcut4.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut5.Enabled = False
        Me.AdxKeyboardShortcut5.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut6.Enabled = False
        Me.AdxKeyboardShortcut6.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut7.Enabled = False
        Me.AdxKeyboardShortcut7.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut8.Enabled = False
        Me.AdxKeyboardShortcut8.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut9.Enabled = False
        Me.AdxKeyboardShortcut9.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut10.Enabled = False
        Me.AdxKeyboardShortcut10.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut11.Enabled = False
        Me.AdxKeyboardShortcut11.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut12.Enabled = False
        Me.AdxKeyboardShortcut12.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut13.Enabled = False
        Me.AdxKeyboardShortcut13.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut14.Enabled = False
        Me.AdxKeyboardShortcut14.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut15.Enabled = False
        Me.AdxKeyboardShortcut15.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut16.Enabled = False
        Me.AdxKeyboardShortcut16.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut17.Enabled = False
        Me.AdxKeyboardShortcut17.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut18.Enabled = False
        Me.AdxKeyboardShortcut18.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut19.Enabled = False
        Me.AdxKeyboardShortcut19.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut20.Enabled = False
        Me.AdxKeyboardShortcut20.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut21.Enabled = False
        Me.AdxKeyboardShortcut21.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut22.Enabled = False
        Me.AdxKeyboardShortcut22.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut23.Enabled = False
        Me.AdxKeyboardShortcut23.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut24.Enabled = False
        Me.AdxKeyboardShortcut24.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut25.Enabled = False
        Me.AdxKeyboardShortcut25.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut26.Enabled = False
        Me.AdxKeyboardShortcut26.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut27.Enabled = False
        Me.AdxKeyboardShortcut27.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut28.Enabled = False
        Me.AdxKeyboardShortcut28.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut29.Enabled = False
        Me.AdxKeyboardShortcut29.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut30.Enabled = False
        Me.AdxKeyboardShortcut30.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut31.Enabled = False
        Me.AdxKeyboardShortcut31.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut32.Enabled = False
        Me.AdxKeyboardShortcut32.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut33.Enabled = False
        Me.AdxKeyboardShortcut33.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut34.Enabled = False
        Me.AdxKeyboardShortcut34.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut35.Enabled = False
        Me.AdxKeyboardShortcut35.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut36.Enabled = False
        Me.AdxKeyboardShortcut36.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut37.Enabled = False
        Me.AdxKeyboardShortcut37.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut38.Enabled = False
        Me.AdxKeyboardShortcut38.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut39.Enabled = False
        Me.AdxKeyboardShortcut39.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut40.Enabled = False
        Me.AdxKeyboardShortcut40.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut41.Enabled = False
        Me.AdxKeyboardShortcut41.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut42.Enabled = False
        Me.AdxKeyboardShortcut42.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut43.Enabled = False
        Me.AdxKeyboardShortcut43.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut44.Enabled = False
        Me.AdxKeyboardShortcut44.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut45.Enabled = False
        Me.AdxKeyboardShortcut45.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut46.Enabled = False
        Me.AdxKeyboardShortcut46.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut47.Enabled = False
        Me.AdxKeyboardShortcut47.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut48.Enabled = False
        Me.AdxKeyboardShortcut48.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut49.Enabled = False
        Me.AdxKeyboardShortcut49.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut50.Enabled = False
        Me.AdxKeyboardShortcut50.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut51.Enabled = False
        Me.AdxKeyboardShortcut51.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut52.Enabled = False
        Me.AdxKeyboardShortcut52.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut53.Enabled = False
        Me.AdxKeyboardShortcut53.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut54.Enabled = False
        Me.AdxKeyboardShortcut54.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut55.Enabled = False
        Me.AdxKeyboardShortcut55.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut56.Enabled = False
        Me.AdxKeyboardShortcut56.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut57.Enabled = False
        Me.AdxKeyboardShortcut57.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut58.Enabled = False
        Me.AdxKeyboardShortcut58.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut59.Enabled = False
        Me.AdxKeyboardShortcut59.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut60.Enabled = False
        Me.AdxKeyboardShortcut60.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut61.Enabled = False
        Me.AdxKeyboardShortcut61.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut62.Enabled = False
        Me.AdxKeyboardShortcut62.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut63.Enabled = False
        Me.AdxKeyboardShortcut63.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut64.Enabled = False
        Me.AdxKeyboardShortcut64.SupportedApps = CType(1, ObroVik.MSO.ADXOfficeHostApp)
        Me.AdxKeyboardShortcut65.Enabled = False

    End Sub

End Class
