Imports Microsoft.VisualBasic
Imports System
Imports ObroVik.MSO
Imports ObroVik.XL
Imports ObroVik.PP
Imports ObroVik.XL.CW
Imports System.ComponentModel
Imports System.Collections.Generic

Partial Public Class AddinModule
    Inherits ADXAddinModule

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        ' Do not change the source code manually !
        ' If you want to modify this method, use the Add-in Express Control Panel
        '
        'AdxRMenuScaleGroup
        '
        AdxRMenuScaleGroup.Id = "adxRibbonMenu_a86f99500bf04aa0824e08fb5bd0ae3e"
        AdxRMenuScaleGroup.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRMenuScaleGroup.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRMenuScaleGroup1
        '
        AdxRMenuScaleGroup1.Caption = "Scale group '1'"
        AdxRMenuScaleGroup1.Controls.Add(AdxRBtnScaleRelative1)
        AdxRMenuScaleGroup1.Controls.Add(AdxRBtnScaleFixed1)
        AdxRMenuScaleGroup1.Enabled = False
        AdxRMenuScaleGroup1.Glyph = My.Resources.Resources.zScaleGroup1
        AdxRMenuScaleGroup1.Id = "adxRibbonMenu_156b503c7cff4e6f81289eef8230b268"
        AdxRMenuScaleGroup1.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative1
        '
        AdxRBtnScaleRelative1.Caption = "Relative"
        AdxRBtnScaleRelative1.Enabled = False
        AdxRBtnScaleRelative1.Id = "adxRibbonButton_bbbbd168f784462ea79554fbabc1f0ef"
        AdxRBtnScaleRelative1.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed1
        '
        AdxRBtnScaleFixed1.Caption = "Fixed"
        AdxRBtnScaleFixed1.Enabled = False
        AdxRBtnScaleFixed1.Id = "adxRibbonButton_8858aac072fc4305a6ab604eda425828"
        AdxRBtnScaleFixed1.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup2
        '
        AdxRMenuScaleGroup2.Caption = "Scale group '2'"
        AdxRMenuScaleGroup2.Controls.Add(AdxRBtnScaleRelative2)
        AdxRMenuScaleGroup2.Controls.Add(AdxRBtnScaleFixed2)
        AdxRMenuScaleGroup2.Enabled = False
        AdxRMenuScaleGroup2.Glyph = My.Resources.Resources.zScaleGroup2
        AdxRMenuScaleGroup2.Id = "adxRibbonMenu_2a48f055377d42b4977c9852249f314e"
        AdxRMenuScaleGroup2.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup2.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative2
        '
        AdxRBtnScaleRelative2.Caption = "Relative"
        AdxRBtnScaleRelative2.Enabled = False
        AdxRBtnScaleRelative2.Id = "adxRibbonButton_bb84b2fa3a3f431cacee0e01499d4941"
        AdxRBtnScaleRelative2.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative2.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed2
        '
        AdxRBtnScaleFixed2.Caption = "Fixed"
        AdxRBtnScaleFixed2.Enabled = False
        AdxRBtnScaleFixed2.Id = "adxRibbonButton_cc22867b712d475bad3af9f3c3893ef9"
        AdxRBtnScaleFixed2.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed2.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup3
        '
        AdxRMenuScaleGroup3.Caption = "Scale group '3'"
        AdxRMenuScaleGroup3.Controls.Add(AdxRBtnScaleRelative3)
        AdxRMenuScaleGroup3.Controls.Add(AdxRBtnScaleFixed3)
        AdxRMenuScaleGroup3.Enabled = False
        AdxRMenuScaleGroup3.Glyph = My.Resources.Resources.zScaleGroup3
        AdxRMenuScaleGroup3.Id = "adxRibbonMenu_3f15bc856e444ac3aef2ae660238d74c"
        AdxRMenuScaleGroup3.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup3.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative3
        '
        AdxRBtnScaleRelative3.Caption = "Relative"
        AdxRBtnScaleRelative3.Enabled = False
        AdxRBtnScaleRelative3.Id = "adxRibbonButton_b1f9683d411444369944b199ee4074e2"
        AdxRBtnScaleRelative3.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative3.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed3
        '
        AdxRBtnScaleFixed3.Caption = "Fixed"
        AdxRBtnScaleFixed3.Enabled = False
        AdxRBtnScaleFixed3.Id = "adxRibbonButton_7c194df1b01547a39cfa2acf7a47f132"
        AdxRBtnScaleFixed3.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed3.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup4
        '
        AdxRMenuScaleGroup4.Caption = "Scale group '4'"
        AdxRMenuScaleGroup4.Controls.Add(AdxRBtnScaleRelative4)
        AdxRMenuScaleGroup4.Controls.Add(AdxRBtnScaleFixed4)
        AdxRMenuScaleGroup4.Enabled = False
        AdxRMenuScaleGroup4.Glyph = My.Resources.Resources.zScaleGroup4
        AdxRMenuScaleGroup4.Id = "adxRibbonMenu_3be8159da68646fcbfb259af34ed9061"
        AdxRMenuScaleGroup4.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative4
        '
        AdxRBtnScaleRelative4.Caption = "Relative"
        AdxRBtnScaleRelative4.Enabled = False
        AdxRBtnScaleRelative4.Id = "adxRibbonButton_f5eb80d6218a40f3b38310ffca24329f"
        AdxRBtnScaleRelative4.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed4
        '
        AdxRBtnScaleFixed4.Caption = "Fixed"
        AdxRBtnScaleFixed4.Enabled = False
        AdxRBtnScaleFixed4.Id = "adxRibbonButton_6f88ecb50533455485a39f37442f8174"
        AdxRBtnScaleFixed4.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup5
        '
        AdxRMenuScaleGroup5.Caption = "Scale group '5'"
        AdxRMenuScaleGroup5.Controls.Add(AdxRBtnScaleRelative5)
        AdxRMenuScaleGroup5.Controls.Add(AdxRBtnScaleFixed5)
        AdxRMenuScaleGroup5.Enabled = False
        AdxRMenuScaleGroup5.Glyph = My.Resources.Resources.zScaleGroup5
        AdxRMenuScaleGroup5.Id = "adxRibbonMenu_1eebbff603984b81a636b7b3bff7f72f"
        AdxRMenuScaleGroup5.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative5
        '
        AdxRBtnScaleRelative5.Caption = "Relative"
        AdxRBtnScaleRelative5.Enabled = False
        AdxRBtnScaleRelative5.Id = "adxRibbonButton_d0f63258b5c349f09b38616625d19a73"
        AdxRBtnScaleRelative5.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed5
        '
        AdxRBtnScaleFixed5.Caption = "Fixed"
        AdxRBtnScaleFixed5.Enabled = False
        AdxRBtnScaleFixed5.Id = "adxRibbonButton_b34deb763acd47cd929c1ac6b0c10c53"
        AdxRBtnScaleFixed5.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup6
        '
        AdxRMenuScaleGroup6.Caption = "Scale group '6'"
        AdxRMenuScaleGroup6.Controls.Add(AdxRBtnScaleRelative6)
        AdxRMenuScaleGroup6.Controls.Add(AdxRBtnScaleFixed6)
        AdxRMenuScaleGroup6.Enabled = False
        AdxRMenuScaleGroup6.Glyph = My.Resources.Resources.zScaleGroup6
        AdxRMenuScaleGroup6.Id = "adxRibbonMenu_71b908643156439a9115e2633045c220"
        AdxRMenuScaleGroup6.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative6
        '
        AdxRBtnScaleRelative6.Caption = "Relative"
        AdxRBtnScaleRelative6.Enabled = False
        AdxRBtnScaleRelative6.Id = "adxRibbonButton_c8090f8a361b4aa7b3d42ad71e3b8b1e"
        AdxRBtnScaleRelative6.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed6
        '
        AdxRBtnScaleFixed6.Caption = "Fixed"
        AdxRBtnScaleFixed6.Enabled = False
        AdxRBtnScaleFixed6.Id = "adxRibbonButton_6d84ef12a8044a3cb1635975c0c5001d"
        AdxRBtnScaleFixed6.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup7
        '
        AdxRMenuScaleGroup7.Caption = "Scale group '7'"
        AdxRMenuScaleGroup7.Controls.Add(AdxRBtnScaleRelative7)
        AdxRMenuScaleGroup7.Controls.Add(AdxRBtnScaleFixed7)
        AdxRMenuScaleGroup7.Enabled = False
        AdxRMenuScaleGroup7.Glyph = My.Resources.Resources.zScaleGroup7
        AdxRMenuScaleGroup7.Id = "adxRibbonMenu_f03a679f925a4a2d90cb76dfeeebdd76"
        AdxRMenuScaleGroup7.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup7.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative7
        '
        AdxRBtnScaleRelative7.Caption = "Relative"
        AdxRBtnScaleRelative7.Enabled = False
        AdxRBtnScaleRelative7.Id = "adxRibbonButton_e4affecc7e2e4d61b5e961645a6b85ea"
        AdxRBtnScaleRelative7.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative7.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed7
        '
        AdxRBtnScaleFixed7.Caption = "Fixed"
        AdxRBtnScaleFixed7.Enabled = False
        AdxRBtnScaleFixed7.Id = "adxRibbonButton_e169eda1094b477292dd4abae1e5a175"
        AdxRBtnScaleFixed7.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed7.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup8
        '
        AdxRMenuScaleGroup8.Caption = "Scale group '8'"
        AdxRMenuScaleGroup8.Controls.Add(AdxRBtnScaleRelative8)
        AdxRMenuScaleGroup8.Controls.Add(AdxRBtnScaleFixed8)
        AdxRMenuScaleGroup8.Enabled = False
        AdxRMenuScaleGroup8.Glyph = My.Resources.Resources.zScaleGroup8
        AdxRMenuScaleGroup8.Id = "adxRibbonMenu_74001aacaf204586b8b498c2adb8a42a"
        AdxRMenuScaleGroup8.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup8.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative8
        '
        AdxRBtnScaleRelative8.Caption = "Relative"
        AdxRBtnScaleRelative8.Enabled = False
        AdxRBtnScaleRelative8.Id = "adxRibbonButton_358418c4c21247ad8a42d641044b239e"
        AdxRBtnScaleRelative8.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative8.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed8
        '
        AdxRBtnScaleFixed8.Caption = "Fixed"
        AdxRBtnScaleFixed8.Enabled = False
        AdxRBtnScaleFixed8.Id = "adxRibbonButton_4d396b270a804df1ac45280054d80b42"
        AdxRBtnScaleFixed8.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed8.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuScaleGroup9
        '
        AdxRMenuScaleGroup9.Caption = "Scale group '9'"
        AdxRMenuScaleGroup9.Controls.Add(AdxRBtnScaleRelative9)
        AdxRMenuScaleGroup9.Controls.Add(AdxRBtnScaleFixed9)
        AdxRMenuScaleGroup9.Enabled = False
        AdxRMenuScaleGroup9.Glyph = My.Resources.Resources.zScaleGroup9
        AdxRMenuScaleGroup9.Id = "adxRibbonMenu_990c32c831ca4337a554376ecd8bb092"
        AdxRMenuScaleGroup9.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuScaleGroup9.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleRelative9
        '
        AdxRBtnScaleRelative9.Caption = "Relative"
        AdxRBtnScaleRelative9.Enabled = False
        AdxRBtnScaleRelative9.Id = "adxRibbonButton_a87c3f0ced22495a80b7b8e384c73021"
        AdxRBtnScaleRelative9.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleRelative9.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleFixed9
        '
        AdxRBtnScaleFixed9.Caption = "Fixed"
        AdxRBtnScaleFixed9.Enabled = False
        AdxRBtnScaleFixed9.Id = "adxRibbonButton_3c2caef691714b71b13035a62d2b6beb"
        AdxRBtnScaleFixed9.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleFixed9.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnRemoveScaleGroup
        '
        AdxRBtnRemoveScaleGroup.Caption = "Remove scale group"
        AdxRBtnRemoveScaleGroup.Enabled = False
        AdxRBtnRemoveScaleGroup.Glyph = My.Resources.Resources.zScaleGroupRemove
        AdxRBtnRemoveScaleGroup.Id = "adxRibbonButton_1d5747e0d5d24267907a569dc0042c79"
        AdxRBtnRemoveScaleGroup.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnRemoveScaleGroup.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnScaleGroups
        '
        AdxRBtnScaleGroups.Caption = "Unify scales for all groups"
        AdxRBtnScaleGroups.Enabled = False
        AdxRBtnScaleGroups.Glyph = My.Resources.Resources.ScaleGroupAuto
        AdxRBtnScaleGroups.Id = "adxRibbonButton_808726f197c1420f85bc7781062dbb39"
        AdxRBtnScaleGroups.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnScaleGroups.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSize
        '
        AdxRMenuSize.Caption = "Size"
        AdxRMenuSize.Controls.Add(AdxRBtnSizeCopyToRange)
        AdxRMenuSize.Controls.Add(AdxRBtnSizeCheck)
        AdxRMenuSize.Controls.Add(AdxRBtnSizeResize)
        AdxRMenuSize.Controls.Add(AdxRBtnSizeResizeDef)
        AdxRMenuSize.Controls.Add(AdxRBtnSizeAlignLeft)
        AdxRMenuSize.Controls.Add(AdxRBtnSizeAlignTop)
        AdxRMenuSize.Controls.Add(AdxRBtnSizeResizeCustom)
        AdxRMenuSize.Enabled = False
        AdxRMenuSize.Glyph = My.Resources.Resources.Scale_32px
        AdxRMenuSize.Id = "adxRibbonMenu_521ba5b5730c4230b94588cd63f84995"
        AdxRMenuSize.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSize.ItemSize = CType(1, ObroVik.MSO.ADXRibbonXItemSize)
        AdxRMenuSize.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRMenuSize.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSizeCopyToRange
        '
        AdxRBtnSizeCopyToRange.Caption = "Copy chart to range"
        AdxRBtnSizeCopyToRange.Enabled = False
        AdxRBtnSizeCopyToRange.Glyph = My.Resources.Resources.ChartCopyToRange_32px
        AdxRBtnSizeCopyToRange.Id = "adxRibbonButton_8c1ea25191e344489e44b349689d3c31"
        AdxRBtnSizeCopyToRange.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSizeCopyToRange.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnSizeCopyToRange.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSizeCheck
        '
        AdxRBtnSizeCheck.Caption = "Check size"
        AdxRBtnSizeCheck.Enabled = False
        AdxRBtnSizeCheck.Glyph = My.Resources.Resources.SizeCheck_32px
        AdxRBtnSizeCheck.Id = "adxRibbonButton_92237c837e2742febb28b0db0873547b"
        AdxRBtnSizeCheck.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSizeCheck.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnSizeCheck.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSizeResize
        '
        AdxRBtnSizeResize.Caption = "Set custom size"
        AdxRBtnSizeResize.Enabled = False
        AdxRBtnSizeResize.Glyph = My.Resources.Resources.ChartResize_32px
        AdxRBtnSizeResize.Id = "adxRibbonButton_1b7ce446d3304947855d729d22f7cf2d"
        AdxRBtnSizeResize.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSizeResize.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnSizeResize.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSizeResizeDef
        '
        AdxRBtnSizeResizeDef.Caption = "Resize to default"
        AdxRBtnSizeResizeDef.Enabled = False
        AdxRBtnSizeResizeDef.Glyph = My.Resources.Resources.ChartResizeDef_32px
        AdxRBtnSizeResizeDef.Id = "adxRibbonButton_f1169263011243cd8c455a48a62aa89f"
        AdxRBtnSizeResizeDef.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSizeResizeDef.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnSizeResizeDef.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSizeAlignLeft
        '
        AdxRBtnSizeAlignLeft.Caption = "Resize and align left"
        AdxRBtnSizeAlignLeft.Enabled = False
        AdxRBtnSizeAlignLeft.Glyph = My.Resources.Resources.ResizeAlignLeft_32px
        AdxRBtnSizeAlignLeft.Id = "adxRibbonButton_5c16254fcbb74ac98644be74966d5c6b"
        AdxRBtnSizeAlignLeft.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSizeAlignLeft.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnSizeAlignLeft.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSizeAlignTop
        '
        AdxRBtnSizeAlignTop.Caption = "Resize and align top"
        AdxRBtnSizeAlignTop.Enabled = False
        AdxRBtnSizeAlignTop.Glyph = My.Resources.Resources.ResizeAlignTop_32px
        AdxRBtnSizeAlignTop.Id = "adxRibbonButton_7150424fa89c407bb2f733a45f332f7e"
        AdxRBtnSizeAlignTop.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSizeAlignTop.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnSizeAlignTop.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSizeResizeCustom
        '
        AdxRBtnSizeResizeCustom.Caption = "Resize and stack"
        AdxRBtnSizeResizeCustom.Enabled = False
        AdxRBtnSizeResizeCustom.Glyph = My.Resources.Resources.ResizeStack_32px
        AdxRBtnSizeResizeCustom.Id = "adxRibbonButton_98f6602fca954eed8bd2c725ed1ac409"
        AdxRBtnSizeResizeCustom.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSizeResizeCustom.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnSizeResizeCustom.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRMenuSelectCharts
        '
        AdxRMenuSelectCharts.Caption = "Select charts"
        AdxRMenuSelectCharts.Controls.Add(AdxRBtnSelectChartsAll)
        AdxRMenuSelectCharts.Controls.Add(AdxRBtnSelectChartsSelectedGroup)
        AdxRMenuSelectCharts.Controls.Add(AdxRMenuSelectChartsSpecificGroup)
        AdxRMenuSelectCharts.Enabled = False
        AdxRMenuSelectCharts.Glyph = My.Resources.Resources.SelectAllCharts1
        AdxRMenuSelectCharts.Id = "adxRibbonMenu_915f30937ea24ccf960a0d7b3d9392a7"
        AdxRMenuSelectCharts.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectCharts.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRMenuSelectCharts.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnSelectChartsAll
        '
        AdxRBtnSelectChartsAll.Caption = "All charts"
        AdxRBtnSelectChartsAll.Id = "adxRibbonButton_4ca1b8f091a849cc83025a44ec67e90a"
        AdxRBtnSelectChartsAll.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsAll.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSelectedGroup
        '
        AdxRBtnSelectChartsSelectedGroup.Caption = "Selected chart scaling group"
        AdxRBtnSelectChartsSelectedGroup.Id = "adxRibbonButton_9dc3fcc6b51c4a409da5c944db921bad"
        AdxRBtnSelectChartsSelectedGroup.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSelectedGroup.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup
        '
        AdxRMenuSelectChartsSpecificGroup.Caption = "Specific scaling group"
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup1)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup2)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup3)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup4)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup5)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup6)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup7)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup8)
        AdxRMenuSelectChartsSpecificGroup.Controls.Add(AdxRMenuSelectChartsSpecificGroup9)
        AdxRMenuSelectChartsSpecificGroup.Id = "adxRibbonMenu_b5d3f3765d66466480253269c3deaab1"
        AdxRMenuSelectChartsSpecificGroup.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup1
        '
        AdxRMenuSelectChartsSpecificGroup1.Caption = "Scale group '1'"
        AdxRMenuSelectChartsSpecificGroup1.Controls.Add(AdxRBtnSelectChartsSpecificGroup1Relative)
        AdxRMenuSelectChartsSpecificGroup1.Controls.Add(AdxRBtnSelectChartsSpecificGroup1Fixed)
        AdxRMenuSelectChartsSpecificGroup1.Glyph = My.Resources.Resources.ScaleGroup1
        AdxRMenuSelectChartsSpecificGroup1.Id = "adxRibbonMenu_a4527f738f8744be927d8266ae1822c1"
        AdxRMenuSelectChartsSpecificGroup1.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup1.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup1Relative
        '
        AdxRBtnSelectChartsSpecificGroup1Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup1Relative.Id = "adxRibbonButton_794edc6a3b1a4b9ebbd36c34ed6a19ab"
        AdxRBtnSelectChartsSpecificGroup1Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup1Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup1Fixed
        '
        AdxRBtnSelectChartsSpecificGroup1Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup1Fixed.Id = "adxRibbonButton_175b835e42aa4d65a2cf31a4d9e9b72b"
        AdxRBtnSelectChartsSpecificGroup1Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup1Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup2
        '
        AdxRMenuSelectChartsSpecificGroup2.Caption = "Scale group '2'"
        AdxRMenuSelectChartsSpecificGroup2.Controls.Add(AdxRBtnSelectChartsSpecificGroup2Relative)
        AdxRMenuSelectChartsSpecificGroup2.Controls.Add(AdxRBtnSelectChartsSpecificGroup2Fixed)
        AdxRMenuSelectChartsSpecificGroup2.Glyph = My.Resources.Resources.ScaleGroup2
        AdxRMenuSelectChartsSpecificGroup2.Id = "adxRibbonMenu_e1929615318b47ff9a6514395cd98195"
        AdxRMenuSelectChartsSpecificGroup2.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup2.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup2Relative
        '
        AdxRBtnSelectChartsSpecificGroup2Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup2Relative.Id = "adxRibbonButton_442eb06cc2324262ade501e5cf068030"
        AdxRBtnSelectChartsSpecificGroup2Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup2Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup2Fixed
        '
        AdxRBtnSelectChartsSpecificGroup2Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup2Fixed.Id = "adxRibbonButton_a4ab9b895f4a40e6a916abf0a2bab7e5"
        AdxRBtnSelectChartsSpecificGroup2Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup2Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup3
        '
        AdxRMenuSelectChartsSpecificGroup3.Caption = "Scale group '3'"
        AdxRMenuSelectChartsSpecificGroup3.Controls.Add(AdxRBtnSelectChartsSpecificGroup3Relative)
        AdxRMenuSelectChartsSpecificGroup3.Controls.Add(AdxRBtnSelectChartsSpecificGroup3Fixed)
        AdxRMenuSelectChartsSpecificGroup3.Glyph = My.Resources.Resources.ScaleGroup3
        AdxRMenuSelectChartsSpecificGroup3.Id = "adxRibbonMenu_e3440cfad81345c3a7485efb5f5410f8"
        AdxRMenuSelectChartsSpecificGroup3.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup3.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup3Relative
        '
        AdxRBtnSelectChartsSpecificGroup3Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup3Relative.Id = "adxRibbonButton_fb9dfbf72ec54280a3d4ae5e9edd604a"
        AdxRBtnSelectChartsSpecificGroup3Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup3Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup3Fixed
        '
        AdxRBtnSelectChartsSpecificGroup3Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup3Fixed.Id = "adxRibbonButton_b0b14b3028a54554b40fa9ce237af32a"
        AdxRBtnSelectChartsSpecificGroup3Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup3Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup4
        '
        AdxRMenuSelectChartsSpecificGroup4.Caption = "Scale group '4'"
        AdxRMenuSelectChartsSpecificGroup4.Controls.Add(AdxRBtnSelectChartsSpecificGroup4Relative)
        AdxRMenuSelectChartsSpecificGroup4.Controls.Add(AdxRBtnSelectChartsSpecificGroup4Fixed)
        AdxRMenuSelectChartsSpecificGroup4.Glyph = My.Resources.Resources.ScaleGroup4
        AdxRMenuSelectChartsSpecificGroup4.Id = "adxRibbonMenu_c7898e4373884cfdb1cecedcec2953c4"
        AdxRMenuSelectChartsSpecificGroup4.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup4.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup4Relative
        '
        AdxRBtnSelectChartsSpecificGroup4Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup4Relative.Id = "adxRibbonButton_0052efb4b6c347cb87a6e0183ae11461"
        AdxRBtnSelectChartsSpecificGroup4Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup4Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup4Fixed
        '
        AdxRBtnSelectChartsSpecificGroup4Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup4Fixed.Id = "adxRibbonButton_5df3a94d8d394fb2a884088c308e7fd6"
        AdxRBtnSelectChartsSpecificGroup4Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup4Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup5
        '
        AdxRMenuSelectChartsSpecificGroup5.Caption = "Scale group '5'"
        AdxRMenuSelectChartsSpecificGroup5.Controls.Add(AdxRBtnSelectChartsSpecificGroup5Relative)
        AdxRMenuSelectChartsSpecificGroup5.Controls.Add(AdxRBtnSelectChartsSpecificGroup5Fixed)
        AdxRMenuSelectChartsSpecificGroup5.Glyph = My.Resources.Resources.ScaleGroup5
        AdxRMenuSelectChartsSpecificGroup5.Id = "adxRibbonMenu_1d618f0591104f65ad2cfb073112a624"
        AdxRMenuSelectChartsSpecificGroup5.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup5.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup5Relative
        '
        AdxRBtnSelectChartsSpecificGroup5Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup5Relative.Id = "adxRibbonButton_1898180a970c4e579b9e30f78fdedf1e"
        AdxRBtnSelectChartsSpecificGroup5Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup5Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup5Fixed
        '
        AdxRBtnSelectChartsSpecificGroup5Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup5Fixed.Id = "adxRibbonButton_dc3c5f6f262c4782948c52b91fcb6fc9"
        AdxRBtnSelectChartsSpecificGroup5Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup5Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup6
        '
        AdxRMenuSelectChartsSpecificGroup6.Caption = "Scale group '6'"
        AdxRMenuSelectChartsSpecificGroup6.Controls.Add(AdxRBtnSelectChartsSpecificGroup6Relative)
        AdxRMenuSelectChartsSpecificGroup6.Controls.Add(AdxRBtnSelectChartsSpecificGroup6Fixed)
        AdxRMenuSelectChartsSpecificGroup6.Glyph = My.Resources.Resources.ScaleGroup6
        AdxRMenuSelectChartsSpecificGroup6.Id = "adxRibbonMenu_da10ccbfde5e4ce2a41be7e1b760a56b"
        AdxRMenuSelectChartsSpecificGroup6.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup6.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup6Relative
        '
        AdxRBtnSelectChartsSpecificGroup6Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup6Relative.Id = "adxRibbonButton_c98f571f24c349339edfecd7ca12ce1e"
        AdxRBtnSelectChartsSpecificGroup6Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup6Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup6Fixed
        '
        AdxRBtnSelectChartsSpecificGroup6Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup6Fixed.Id = "adxRibbonButton_a89cb77c736f416e9400366388560c2f"
        AdxRBtnSelectChartsSpecificGroup6Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup6Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup7
        '
        AdxRMenuSelectChartsSpecificGroup7.Caption = "Scale group '7'"
        AdxRMenuSelectChartsSpecificGroup7.Controls.Add(AdxRBtnSelectChartsSpecificGroup7Relative)
        AdxRMenuSelectChartsSpecificGroup7.Controls.Add(AdxRBtnSelectChartsSpecificGroup7Fixed)
        AdxRMenuSelectChartsSpecificGroup7.Glyph = My.Resources.Resources.ScaleGroup7
        AdxRMenuSelectChartsSpecificGroup7.Id = "adxRibbonMenu_a038352211ab44a0bac1791fec426e61"
        AdxRMenuSelectChartsSpecificGroup7.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup7.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup7Relative
        '
        AdxRBtnSelectChartsSpecificGroup7Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup7Relative.Id = "adxRibbonButton_7221ef23943a41569b4fbb40d2a4e9fc"
        AdxRBtnSelectChartsSpecificGroup7Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup7Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup7Fixed
        '
        AdxRBtnSelectChartsSpecificGroup7Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup7Fixed.Id = "adxRibbonButton_a149840be15b4ad583ead9cc4250de3e"
        AdxRBtnSelectChartsSpecificGroup7Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup7Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup8
        '
        AdxRMenuSelectChartsSpecificGroup8.Caption = "Scale group '8'"
        AdxRMenuSelectChartsSpecificGroup8.Controls.Add(AdxRBtnSelectChartsSpecificGroup8Relative)
        AdxRMenuSelectChartsSpecificGroup8.Controls.Add(AdxRBtnSelectChartsSpecificGroup8Fixed)
        AdxRMenuSelectChartsSpecificGroup8.Glyph = My.Resources.Resources.ScaleGroup8
        AdxRMenuSelectChartsSpecificGroup8.Id = "adxRibbonMenu_51691fbdf5c449f2ab35da02c0d34704"
        AdxRMenuSelectChartsSpecificGroup8.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup8.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup8Relative
        '
        AdxRBtnSelectChartsSpecificGroup8Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup8Relative.Id = "adxRibbonButton_2bfac18688f8478e900a59297f6bcc02"
        AdxRBtnSelectChartsSpecificGroup8Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup8Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup8Fixed
        '
        AdxRBtnSelectChartsSpecificGroup8Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup8Fixed.Id = "adxRibbonButton_952fe856e6dc4699af9cca25927d8a47"
        AdxRBtnSelectChartsSpecificGroup8Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup8Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuSelectChartsSpecificGroup9
        '
        AdxRMenuSelectChartsSpecificGroup9.Caption = "Scale group '9'"
        AdxRMenuSelectChartsSpecificGroup9.Controls.Add(AdxRBtnSelectChartsSpecificGroup9Relative)
        AdxRMenuSelectChartsSpecificGroup9.Controls.Add(AdxRBtnSelectChartsSpecificGroup9Fixed)
        AdxRMenuSelectChartsSpecificGroup9.Glyph = My.Resources.Resources.ScaleGroup9
        AdxRMenuSelectChartsSpecificGroup9.Id = "adxRibbonMenu_7363bae8cfc5435cb01d2412e30707f3"
        AdxRMenuSelectChartsSpecificGroup9.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuSelectChartsSpecificGroup9.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup9Relative
        '
        AdxRBtnSelectChartsSpecificGroup9Relative.Caption = "Relative"
        AdxRBtnSelectChartsSpecificGroup9Relative.Id = "adxRibbonButton_615d098148d64d0c901ee76a696ca361"
        AdxRBtnSelectChartsSpecificGroup9Relative.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup9Relative.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnSelectChartsSpecificGroup9Fixed
        '
        AdxRBtnSelectChartsSpecificGroup9Fixed.Caption = "Fixed"
        AdxRBtnSelectChartsSpecificGroup9Fixed.Id = "adxRibbonButton_cd37ddc990e84dbd95f0d139759d3a86"
        AdxRBtnSelectChartsSpecificGroup9Fixed.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnSelectChartsSpecificGroup9Fixed.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnChangeSource
        '
        AdxRBtnChangeSource.Caption = "Source data"
        AdxRBtnChangeSource.Enabled = False
        AdxRBtnChangeSource.Glyph = My.Resources.Resources.SourceChange32
        AdxRBtnChangeSource.Id = "adxRibbonButton_4051fe907caf4e57b13f021d857fd5b0"
        AdxRBtnChangeSource.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnChangeSource.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnChangeSource.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnFormat
        '
        AdxRBtnFormat.Caption = "Formatting"
        AdxRBtnFormat.Enabled = False
        AdxRBtnFormat.Glyph = My.Resources.Resources.ChartFormat_32px
        AdxRBtnFormat.Id = "adxRibbonButton_b170c72039ce4292989c8fe33244d392"
        AdxRBtnFormat.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnFormat.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnFormat.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnLabels
        '
        AdxRBtnLabels.Caption = "Labels"
        AdxRBtnLabels.Enabled = False
        AdxRBtnLabels.Glyph = My.Resources.Resources.Labels_32px
        AdxRBtnLabels.Id = "adxRibbonButton_66a048def384463791d4470d3684d4ac"
        AdxRBtnLabels.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnLabels.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnLabels.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRMenuVarLine
        '
        AdxRMenuVarLine.Caption = "Difference marker"
        AdxRMenuVarLine.Controls.Add(AdxRBtnVarLineAdd)
        AdxRMenuVarLine.Controls.Add(AdxRBtnVarLineEdit)
        AdxRMenuVarLine.Enabled = False
        AdxRMenuVarLine.Glyph = My.Resources.Resources.Varline_32px
        AdxRMenuVarLine.Id = "adxRibbonMenu_7740a28d907e4364a9394683218990ed"
        AdxRMenuVarLine.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuVarLine.ItemSize = CType(1, ObroVik.MSO.ADXRibbonXItemSize)
        AdxRMenuVarLine.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRMenuVarLine.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnVarLineAdd
        '
        AdxRBtnVarLineAdd.Caption = "Add"
        AdxRBtnVarLineAdd.Enabled = False
        AdxRBtnVarLineAdd.Glyph = My.Resources.Resources.VarLineAdd_32px
        AdxRBtnVarLineAdd.Id = "adxRibbonButton_9b45696bf88e41f4985fd2c0d1b234e3"
        AdxRBtnVarLineAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnVarLineAdd.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnVarLineAdd.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnVarLineEdit
        '
        AdxRBtnVarLineEdit.Caption = "Edit"
        AdxRBtnVarLineEdit.Enabled = False
        AdxRBtnVarLineEdit.Glyph = My.Resources.Resources.VarLineEdit_32px
        AdxRBtnVarLineEdit.Id = "adxRibbonButton_af7511b1880d4c61abb8ff7c130ad086"
        AdxRBtnVarLineEdit.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnVarLineEdit.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnVarLineEdit.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRGroupTables
        '
        AdxRGroupTables.Caption = "Tables"
        AdxRGroupTables.Controls.Add(AdxRBtnTable)
        AdxRGroupTables.Id = "adxRibbonGroup_bd54f0aa4551409484adc2fb490390f4"
        AdxRGroupTables.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRGroupTables.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnTable
        '
        AdxRBtnTable.Caption = "Table creator"
        AdxRBtnTable.Enabled = False
        AdxRBtnTable.Glyph = My.Resources.Resources.TableAdd_32
        AdxRBtnTable.Id = "adxRibbonButton_4b7d464fb07c40dba8bfbcabf3807732"
        AdxRBtnTable.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnTable.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnTable.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRGroupExports
        '
        AdxRGroupExports.Caption = "Exports"
        AdxRGroupExports.Controls.Add(AdxRMenuExports)
        AdxRGroupExports.Controls.Add(AdxRMenuPPT)
        AdxRGroupExports.Id = "adxRibbonGroup_e83309a5f7f6447eba66ab62d0a66ab6"
        AdxRGroupExports.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRGroupExports.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuExports
        '
        AdxRMenuExports.Caption = " Export to file"
        AdxRMenuExports.Controls.Add(AdxRBtnExportPDF)
        AdxRMenuExports.Controls.Add(AdxRBtnExportImage)
        AdxRMenuExports.Enabled = False
        AdxRMenuExports.Glyph = My.Resources.Resources.ExportBlank
        AdxRMenuExports.Id = "adxRibbonMenu_371477f534e8439ca5be9973f0639595"
        AdxRMenuExports.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuExports.ItemSize = CType(1, ObroVik.MSO.ADXRibbonXItemSize)
        AdxRMenuExports.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRMenuExports.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnExportPDF
        '
        AdxRBtnExportPDF.Caption = "As PDF"
        AdxRBtnExportPDF.Enabled = False
        AdxRBtnExportPDF.Glyph = My.Resources.Resources.Export_PDF_32
        AdxRBtnExportPDF.Id = "adxRibbonButton_67ef29211b6a4e72b586a6fed5318f24"
        AdxRBtnExportPDF.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnExportPDF.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnExportPDF.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnExportImage
        '
        AdxRBtnExportImage.Caption = "As Image"
        AdxRBtnExportImage.Enabled = False
        AdxRBtnExportImage.Glyph = My.Resources.Resources.Export_JPG_32
        AdxRBtnExportImage.Id = "adxRibbonButton_eabf90af62424353ba7c6cb307267a82"
        AdxRBtnExportImage.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnExportImage.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnExportImage.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRMenuPPT
        '
        AdxRMenuPPT.Caption = "Export to PPT"
        AdxRMenuPPT.Controls.Add(AdxRBtnPPTcopy)
        AdxRMenuPPT.Controls.Add(AdxRBtnPPTlink)
        AdxRMenuPPT.Controls.Add(AdxRBtnPPTLinksRemove)
        AdxRMenuPPT.Enabled = False
        AdxRMenuPPT.Glyph = My.Resources.Resources.ExportPPT
        AdxRMenuPPT.Id = "adxRibbonMenu_255af8aae654451b9908f32325b0b9d4"
        AdxRMenuPPT.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuPPT.ItemSize = CType(1, ObroVik.MSO.ADXRibbonXItemSize)
        AdxRMenuPPT.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRMenuPPT.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnPPTcopy
        '
        AdxRBtnPPTcopy.Caption = "As simple image"
        AdxRBtnPPTcopy.Enabled = False
        AdxRBtnPPTcopy.Glyph = My.Resources.Resources.ExportPic
        AdxRBtnPPTcopy.Id = "adxRibbonButton_edfbe75030c447c49b658a801a5ee904"
        AdxRBtnPPTcopy.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnPPTcopy.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnPPTcopy.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnPPTlink
        '
        AdxRBtnPPTlink.Caption = "As linked image"
        AdxRBtnPPTlink.Enabled = False
        AdxRBtnPPTlink.Glyph = My.Resources.Resources.ExportPicLink2
        AdxRBtnPPTlink.Id = "adxRibbonButton_4134fb320bca42caac796ab9a0c21280"
        AdxRBtnPPTlink.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnPPTlink.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnPPTlink.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnPPTLinksRemove
        '
        AdxRBtnPPTLinksRemove.Caption = "Remove all links"
        AdxRBtnPPTLinksRemove.Enabled = False
        AdxRBtnPPTLinksRemove.Glyph = My.Resources.Resources.LinkDelete_32
        AdxRBtnPPTLinksRemove.Id = "adxRibbonButton_b159fafdc256486bb1b44c151295eab4"
        AdxRBtnPPTLinksRemove.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnPPTLinksRemove.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnPPTLinksRemove.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRGroupComments
        '
        AdxRGroupComments.Caption = "Comments"
        AdxRGroupComments.Controls.Add(AdxRMenuComments)
        AdxRGroupComments.Id = "adxRibbonGroup_49940633553849eea9b26a81be02d3d3"
        AdxRGroupComments.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRGroupComments.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRMenuComments
        '
        AdxRMenuComments.Caption = " Add comment"
        AdxRMenuComments.Controls.Add(AdxRBtnCommentAdd)
        AdxRMenuComments.Controls.Add(AdxRBtnCommentNumberAdd)
        AdxRMenuComments.Controls.Add(AdxRBtnCommentMarkingAdd)
        AdxRMenuComments.Controls.Add(AdxRBtnCommentAlignLeft)
        AdxRMenuComments.Controls.Add(AdxRBtnCommentAlignTop)
        AdxRMenuComments.Enabled = False
        AdxRMenuComments.Glyph = My.Resources.Resources.Comments_32px
        AdxRMenuComments.Id = "adxRibbonMenu_27a7b0bd677c4b04a336cf414a8eacf3"
        AdxRMenuComments.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRMenuComments.ItemSize = CType(1, ObroVik.MSO.ADXRibbonXItemSize)
        AdxRMenuComments.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRMenuComments.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnCommentAdd
        '
        AdxRBtnCommentAdd.Caption = "Whole comment"
        AdxRBtnCommentAdd.Enabled = False
        AdxRBtnCommentAdd.Glyph = My.Resources.Resources.CommentCom_add_32px
        AdxRBtnCommentAdd.Id = "adxRibbonButton_3bdae256536946d5bfabe22287aad104"
        AdxRBtnCommentAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnCommentAdd.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnCommentAdd.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnCommentNumberAdd
        '
        AdxRBtnCommentNumberAdd.Caption = "Number only"
        AdxRBtnCommentNumberAdd.Enabled = False
        AdxRBtnCommentNumberAdd.Glyph = My.Resources.Resources.CommentNumber_add_32px
        AdxRBtnCommentNumberAdd.Id = "adxRibbonButton_3437760acb134a2d861342f2d632c7ba"
        AdxRBtnCommentNumberAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnCommentNumberAdd.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnCommentNumberAdd.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnCommentMarkingAdd
        '
        AdxRBtnCommentMarkingAdd.Caption = "Marking only"
        AdxRBtnCommentMarkingAdd.Enabled = False
        AdxRBtnCommentMarkingAdd.Glyph = My.Resources.Resources.CommentMark_add_32px
        AdxRBtnCommentMarkingAdd.Id = "adxRibbonButton_3b4e69db63ba42f8a2eb7abccc52d593"
        AdxRBtnCommentMarkingAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnCommentMarkingAdd.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnCommentMarkingAdd.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnCommentAlignLeft
        '
        AdxRBtnCommentAlignLeft.Caption = "Align all left"
        AdxRBtnCommentAlignLeft.Enabled = False
        AdxRBtnCommentAlignLeft.Glyph = My.Resources.Resources.CommentAlign_left_32px
        AdxRBtnCommentAlignLeft.Id = "adxRibbonButton_00c275bf2822499a88474447a69d2ff9"
        AdxRBtnCommentAlignLeft.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnCommentAlignLeft.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnCommentAlignLeft.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRBtnCommentAlignTop
        '
        AdxRBtnCommentAlignTop.Caption = "Align all top"
        AdxRBtnCommentAlignTop.Enabled = False
        AdxRBtnCommentAlignTop.Glyph = My.Resources.Resources.CommentAlign_top_32px
        AdxRBtnCommentAlignTop.Id = "adxRibbonButton_4bed1816b95f4c4ebad1e9974669c508"
        AdxRBtnCommentAlignTop.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnCommentAlignTop.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnCommentAlignTop.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRGroupTemplates
        '
        AdxRGroupTemplates.Caption = "Templates"
        AdxRGroupTemplates.Controls.Add(AdxRBtnLibrary)
        AdxRGroupTemplates.Id = "adxRibbonGroup_f7ac831ca1914d3490f8de7adbfb4e87"
        AdxRGroupTemplates.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRGroupTemplates.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnLibrary
        '
        AdxRBtnLibrary.Caption = "Library"
        AdxRBtnLibrary.Enabled = False
        AdxRBtnLibrary.Glyph = My.Resources.Resources.LibraryNew_32
        AdxRBtnLibrary.Id = "adxRibbonButton_cbd9882719284199b798dcd36ac243b4"
        AdxRBtnLibrary.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnLibrary.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnLibrary.Size = CType(1, ObroVik.MSO.ADXRibbonXControlSize)
        '
        'AdxRGroupOthers
        '
        AdxRGroupOthers.Caption = "Others"
        AdxRGroupOthers.Controls.Add(AdxRLabelActiveStyle)
        AdxRGroupOthers.Controls.Add(AdxRBtnActiveStyle)
        AdxRGroupOthers.Controls.Add(AdxRCheckAutoScale)
        AdxRGroupOthers.Controls.Add(AdxRibbonSeparator1)
        AdxRGroupOthers.Controls.Add(AdxRBtnOthersSettings)
        AdxRGroupOthers.Controls.Add(AdxRBtnOthersLicense)
        AdxRGroupOthers.Controls.Add(AdxRMenuHelp)
        AdxRGroupOthers.Id = "adxRibbonGroup_0c08053e93174650a28541bb5e0a26de"
        AdxRGroupOthers.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRGroupOthers.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRLabelActiveStyle
        '
        AdxRLabelActiveStyle.Caption = "   Active style:"
        AdxRLabelActiveStyle.Enabled = False
        AdxRLabelActiveStyle.Id = "adxRibbonLabel_03f49c82bcdb4f34a9f9b490a0e4fa1f"
        AdxRLabelActiveStyle.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        '
        'AdxRBtnActiveStyle
        '
        AdxRBtnActiveStyle.Caption = "Active style"
        AdxRBtnActiveStyle.Enabled = False
        AdxRBtnActiveStyle.Id = "adxRibbonComboBox_2bd94c272a9442fe8125fb2a6068235e"
        AdxRBtnActiveStyle.ImageTransparentColor = System.Drawing.Color.Transparent
        AdxRBtnActiveStyle.Items.Add(AdxRibbonChartStyle1)
        AdxRBtnActiveStyle.Items.Add(AdxRibbonChartStyle2)
        AdxRBtnActiveStyle.Items.Add(AdxRibbonChartStyle3)
        AdxRBtnActiveStyle.Items.Add(AdxRibbonChartStyle4)
        AdxRBtnActiveStyle.Items.Add(AdxRibbonChartStyle5)
        AdxRBtnActiveStyle.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        AdxRBtnActiveStyle.ShowCaption = False
        '
        'AdxRibbonChartStyle1
        '
        AdxRibbonChartStyle1.Caption = "Custom style 1"
        AdxRibbonChartStyle1.Id = "adxRibbonItem_dc9a3405cb794890a2f7143ec0808f7a"
        AdxRibbonChartStyle1.ImageTransparentColor = System.Drawing.Color.Transparent
        '
        'AdxRibbonChartStyle2
        '
        AdxRibbonChartStyle2.Caption = "Custom style 2"
        AdxRibbonChartStyle2.Id = "adxRibbonItem_1a7c73041da2490a9457be86acfbb7a7"
        AdxRibbonChartStyle2.ImageTransparentColor = System.Drawing.Color.Transparent
        '
        'AdxRibbonChartStyle3
        '
        AdxRibbonChartStyle3.Caption = "Custom style 3"
        AdxRibbonChartStyle3.Id = "adxRibbonItem_8b02ba55e88145bf9e9a50cc25c9b649"
    End Sub
#End Region

End Class
