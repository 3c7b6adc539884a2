Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  The project's images (ribbon glyphs, form pictures and icons), read by name. Each is a blank
    '''  transparent bitmap of the size its name gives (16 pixels where it gives none).
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private Function Blank(ByVal size As Integer) As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(size, size)
        End Function
        
        Friend ReadOnly Property Align_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Align_center_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Align_horizontal_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Align_vertical_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowDown_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowLeft_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowLeft_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowOrientLeft_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowOrientRight_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowRight_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowRight_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowUp_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowWizard_18() As Global.System.Drawing.Bitmap
            Get
                Return Blank(18)
            End Get
        End Property
        
        Friend ReadOnly Property BackgroundGreen() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Bar() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_around_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_bottom_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_clear_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_color_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_default_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_left_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_right_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Border_top_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ChartCopyToRange_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ChartFormat_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ChartResize_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ChartResizeDef_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Collapse_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column_autofit_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column_delete_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column_deleteblank_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column_hide_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column_insert_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column_visibility_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Column_width_cycle_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Columns_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ColumnTp1() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Comment32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Comment_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Comment_add_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Comment_delete_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Comment_delete_empty_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Comment_format_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property comment_visibility_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property CommentAlign_left_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property CommentAlign_top_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property CommentCom_add_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property CommentMark_add_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property CommentNumber_add_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Comments_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property DecimalDecrease_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property DecimalIncrease_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property DecimalShiftLeft_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property DecimalShiftRight_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Document_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property EditPencil_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Expand_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Export_JPG_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Export_PDF_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ExportBlank() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ExportPic() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ExportPicLink2() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ExportPPT() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FastFill_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FastFillDown_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FastFillRight_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Fill_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Fill_alternate_columns_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Fill_alternate_rows_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Fill_cycle_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Fill_remove_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Font_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontBoldNew2_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property FontCaseCycle_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontColorCycle_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontColorDefault_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontDecrease_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontDecrease_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property FontIncrease_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontIncrease_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property FontSizecycle_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontSizing32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontStyleCycle_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontUnderline_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FontWrap_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property football_hor() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property football_rel() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Footnote_delete_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Footnote_hide_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Footnote_insert_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Footnote_show_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Footnotes_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormatCurrency_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormatDate_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormatGeneral_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormatMultiple_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormatPercent_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormatRatio_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Formula_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasAnchor_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasAudit_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasClearArrows_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasCommentOut_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasDependents_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasFlipSign_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasIfError_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasNamedRange_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasPrecedents_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FormulasRemoveSpaces_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property FreezePanes_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Gridlines_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Group_columns_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Group_rows_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Help_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Indent_left_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Indent_right_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property InterfejsChart() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property InterfejsPlusGruby() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property InterfejsTrash() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Labels_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property LibBtnChangeLibLoc_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibBtnChangeName_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibBtnLink_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibBtnLinkCancel_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibBtnLinkInfo_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibBtnNote_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibDown_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibExport_19() As Global.System.Drawing.Bitmap
            Get
                Return Blank(19)
            End Get
        End Property
        
        Friend ReadOnly Property LibFolderAdd_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibFolderDelete_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibImage_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibImport_19() As Global.System.Drawing.Bitmap
            Get
                Return Blank(19)
            End Get
        End Property
        
        Friend ReadOnly Property LibPres_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibraryNew_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property LibraryNewRestore_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibShape_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibSlide_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibUp_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibUsers_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibWorkbookSmall_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LibWorksheet_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Licensing_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Line() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property LinkDelete_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property LinkInfo_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property LinkManager_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property LinkOpen_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property LinkRefresh_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property MailBug_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Maximize_view_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Pagebreaks_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Phone_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Print_area_active_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Print_area_all_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Printarea_remove_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ResetView() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ResizeAlignLeft_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ResizeAlignTop_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ResizeStack_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Row_add_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Row_delete_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Row_deleteblank_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Row_height_cycle_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Row_hide_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Row_visibility_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property RowCol_add_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Rows_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Rows_autofit_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Save_x64() As Global.System.Drawing.Bitmap
            Get
                Return Blank(64)
            End Get
        End Property
        
        Friend ReadOnly Property Scale_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleChange_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleChangPluse_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup1() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup2() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup3() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup4() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup5() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup6() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup7() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup8() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroup9() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleGroupAuto() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleReset_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property ScaleUnify_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property Search_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property SelectAllCharts1() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Settings_x64() As Global.System.Drawing.Bitmap
            Get
                Return Blank(64)
            End Get
        End Property
        
        Friend ReadOnly Property Sheet__Very_hide_selected_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheet_select_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_first_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_hide_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_Hide_very_hidden_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_last_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_move_backward_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_move_forward_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_select_first_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_select_last_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_Very_hide_hidden_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Sheets_visibility_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property SheetsMovement_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property SizeCheck_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property SourceChange32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Split_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Stackec_bar() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Stacked_bar100() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Stacked_column100() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Stacked_columnNew() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Table_16() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Table_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property TableAdd_32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property tornado() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property TP_Back2() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Undo_x64() As Global.System.Drawing.Bitmap
            Get
                Return Blank(64)
            End Get
        End Property
        
        Friend ReadOnly Property Ungroupcolumns_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Ungrouprows_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property var_area() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property var_area_nonzero() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Var_hor_abs() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Var_hor_rel() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Var_ver_abs() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Var_ver_rel() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Varline_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property VarLineAdd_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property VarLineEdit_32px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(32)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoBAR() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoCOLUMN() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoFOOTHOR() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoFOOTVER() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoSTACKEDHOR() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoSTACKEDHOR100() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoSTACKEDVER() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoSTACKEDVER100() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoSTEP() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoTABLEnew() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoTORNADO() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARAREASTD() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARAREAZERO() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARHOR() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARHORRELnew() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARVER() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARVERREL() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARWATHOR() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoVARWATVER() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoWATHOR() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property velbenoWATVER() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property View_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Visual32() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Waterfall_horizontal() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Waterfall_var_hor() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Waterfall_var_rel() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Waterfall_vertical() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Zoom_in_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property Zoom_out_16px() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup1() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup2() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup3() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup4() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup5() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup6() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup7() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup8() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroup9() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroupAdd() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
        Friend ReadOnly Property zScaleGroupRemove() As Global.System.Drawing.Bitmap
            Get
                Return Blank(16)
            End Get
        End Property
        
    End Module
End Namespace
