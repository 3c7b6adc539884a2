Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsNEW

    ''' <summary>
    ''' Creates a multiple series smart column chart
    ''' </summary>
    Public Shared Sub ColumnSMARTbackup(
            Dest As String,
            Optional Front1 As String = "",
            Optional Front2 As String = "",
            Optional Front3 As String = "",
            Optional Front4 As String = "",
            Optional Back1 As String = "",
            Optional Back2 As String = "",
            Optional Back3 As String = "",
            Optional Back4 As String = "",
            Optional FormatFront1 As Integer = 0,
            Optional FormatFront2 As Integer = 0,
            Optional FormatFront3 As Integer = 0,
            Optional FormatFront4 As Integer = 0,
            Optional FormatBack1 As Integer = 0,
            Optional FormatBack2 As Integer = 0,
            Optional FormatBack3 As Integer = 0,
            Optional FormatBack4 As Integer = 0,
            Optional Axis As String = ""
                    )

        ' Builds a layered column chart at Dest. Each row shows one front column, taken from
        ' the first filled front slot; Back1 is drawn behind it; Axis supplies category
        ' labels. All data reaches the chart through workbook names and formulas in a new
        ' block of the calc sheet, so later edits to the input cells show up in the chart. The
        ' Rg*Index strings hold sheet-qualified name references used as series values, and are
        ' set only for filled slots.
        Dim Rg1IndexF As String
        ' Rg2IndexF, Rg3IndexF and Rg4IndexF are assigned only inside their slot's branch below.
        ' An empty slot leaves its variable at Nothing, and the same empty-string test that skips
        ' the assignment also skips creating that slot's series, so the chart never reads an
        ' unassigned reference.
        Dim Rg2IndexF As String
        Dim Rg3IndexF As String
        Dim Rg4IndexF As String
        ' Rg1IndexB feeds two series: the visible Back1 series and the fill-less BackBlank series
        ' added after it. Both therefore plot the same calc-sheet column, the BACK1 helper column,
        ' and have B1Count points each.
        Dim Rg1IndexB As String

        ' Per-slot style values, loaded from My.Settings according to the Format* arguments. A
        ' slot whose input is empty keeps the type defaults.
        Dim ColumnCustomizationColor As System.Drawing.Color
        ' The unsuffixed variables hold Front1's style, and the 2, 3 and 4 suffixes hold Front2 to
        ' Front4. The block with B1 to B4 suffixes further down mirrors this for the back slots.
        ' Each set has six parts: fill colour, fill pattern, outline colour, outline pattern,
        ' outline style and outline size.
        Dim ColumnCustomizationColor2 As System.Drawing.Color
        Dim ColumnCustomizationColor3 As System.Drawing.Color
        Dim ColumnCustomizationColor4 As System.Drawing.Color
        ' The fill-pattern integer has two uses. It picks one of three fill branches when a series
        ' is formatted: 0 solid, 1 white, anything else patterned. It is also passed through
        ' PatternTranslatorColumns to get the MsoPatternType that the patterned branch applies.
        Dim ColumnCustomizationPattern As Integer
        Dim ColumnCustomizationPattern2 As Integer
        Dim ColumnCustomizationPattern3 As Integer
        Dim ColumnCustomizationPattern4 As Integer
        Dim ColumnCustomizationOutlineColor As System.Drawing.Color
        Dim ColumnCustomizationOutlineColor2 As System.Drawing.Color
        Dim ColumnCustomizationOutlineColor3 As System.Drawing.Color
        Dim ColumnCustomizationOutlineColor4 As System.Drawing.Color
        ' The outline pattern goes through LinePatternTranslator and ends up on
        ' Format.Line.DashStyle. The outline style goes through LineStyleTranslator and ends up on
        ' Format.Line.Style. The translated variables are named ColumnLine* and ColumnDash*, so
        ' the Line-named one carries the dash and the Dash-named one carries the line style.
        Dim ColumnCustomizationOutlinePattern As Integer
        Dim ColumnCustomizationOutlinePattern2 As Integer
        Dim ColumnCustomizationOutlinePattern3 As Integer
        Dim ColumnCustomizationOutlinePattern4 As Integer
        Dim ColumnCustomizationOutlineStyle As Integer
        Dim ColumnCustomizationOutlineStyle2 As Integer
        Dim ColumnCustomizationOutlineStyle3 As Integer
        Dim ColumnCustomizationOutlineStyle4 As Integer
        ' Outline sizes are Doubles because they are assigned directly to Format.Line.Weight,
        ' which is measured in points. A saved value of 0.75 gives a three-quarter-point outline,
        ' and a size left at its default of 0 gives a zero-weight outline.
        Dim ColumnCustomizationOutlineSize As Double
        Dim ColumnCustomizationOutlineSize2 As Double
        Dim ColumnCustomizationOutlineSize3 As Double
        Dim ColumnCustomizationOutlineSize4 As Double

        Dim ColumnCustomizationColorB1 As System.Drawing.Color
        Dim ColumnCustomizationColorB2 As System.Drawing.Color
        Dim ColumnCustomizationColorB3 As System.Drawing.Color
        Dim ColumnCustomizationColorB4 As System.Drawing.Color
        Dim ColumnCustomizationPatternB1 As Integer
        Dim ColumnCustomizationPatternB2 As Integer
        Dim ColumnCustomizationPatternB3 As Integer
        Dim ColumnCustomizationPatternB4 As Integer
        Dim ColumnCustomizationOutlineColorB1 As System.Drawing.Color
        Dim ColumnCustomizationOutlineColorB2 As System.Drawing.Color
        Dim ColumnCustomizationOutlineColorB3 As System.Drawing.Color
        Dim ColumnCustomizationOutlineColorB4 As System.Drawing.Color
        Dim ColumnCustomizationOutlinePatternB1 As Integer
        Dim ColumnCustomizationOutlinePatternB2 As Integer
        Dim ColumnCustomizationOutlinePatternB3 As Integer
        Dim ColumnCustomizationOutlinePatternB4 As Integer
        Dim ColumnCustomizationOutlineStyleB1 As Integer
        Dim ColumnCustomizationOutlineStyleB2 As Integer
        Dim ColumnCustomizationOutlineStyleB3 As Integer
        Dim ColumnCustomizationOutlineStyleB4 As Integer
        Dim ColumnCustomizationOutlineSizeB1 As Double
        Dim ColumnCustomizationOutlineSizeB2 As Double
        Dim ColumnCustomizationOutlineSizeB3 As Double
        Dim ColumnCustomizationOutlineSizeB4 As Double

        ' This is used only in the error path, to delete the chart object.
        Dim oChtObjsRANGE As Excel.ChartObject = Nothing

        ' Dest and every Front, Back and Axis argument are resolved through this application
        ' object's Range property. An address without a sheet name therefore resolves against
        ' whatever sheet is active at the moment of the call.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp

        ' This flag is passed as the Visible argument of every Names.Add call in the method. All
        ' helper names this chart creates are therefore shown in, or hidden from, the Name Manager
        ' together.
        Dim langCalcSheetNamesVisible As Boolean = VELBENO_Language.CalcSheetNamesVisible
        Dim langChtSizeFront As Double = VELBENO_Language.ChtSizeFront
        Dim langChtSizeBack As Double = VELBENO_Language.ChtSizeBack
        ' CInt rounds half to even, so a height of 200.5 becomes 200.
        Dim langChtHeight As Integer = CInt(VELBENO_Language.ChtHeight)

        ' The completion entry at the end of the method passes the same source string, so both
        ' entries of one run carry it.
        Log.InfoExtended("Creating smart column chart", "ColumnSMARTbackup")

        ' Every COM object is declared here as Nothing, outside the Try, so the Finally can
        ' release whatever was obtained before a failure. A new COM reference needs a
        ' declaration here and a release there.
        Dim wb As Excel.Workbook = Nothing
        Dim ws As Excel.Worksheet = Nothing
        ' The workbook's Names collection holds every helper name this method adds. All of them
        ' are workbook-level, so formulas on any sheet, including the calc sheet, can refer to
        ' them by their bare text.
        Dim names As Excel.Names = Nothing
        Dim wsCalc As Excel.Worksheet = Nothing
        Dim generalCodeName As Excel.Name = Nothing

        ' Each slot's Range is resolved once and then used three ways: as the target of its INPUT
        ' name, as the source of its cell count, and as the collection walked cell by cell in the
        ' collectors. A range stays Nothing when its slot is empty.
        Dim rangeFront1 As Excel.Range = Nothing
        Dim rangeFront2 As Excel.Range = Nothing
        Dim rangeFront3 As Excel.Range = Nothing
        Dim rangeFront4 As Excel.Range = Nothing
        Dim rangeBack1 As Excel.Range = Nothing
        Dim rangeBack2 As Excel.Range = Nothing
        Dim rangeBack3 As Excel.Range = Nothing
        Dim rangeBack4 As Excel.Range = Nothing
        Dim rangeAxis As Excel.Range = Nothing
        Dim rangeToPlot As Excel.Range = Nothing

        ' The Cells collections are kept in their own variables rather than read inline as
        ' rangeFront1.Cells.Count. Each intermediate COM object therefore has a variable that the
        ' Finally can pass to VELBENO_COM.Release.
        Dim rangeFront1cells As Excel.Range = Nothing
        Dim rangeFront2cells As Excel.Range = Nothing
        Dim rangeFront3cells As Excel.Range = Nothing
        Dim rangeFront4cells As Excel.Range = Nothing
        Dim rangeBack1cells As Excel.Range = Nothing
        Dim rangeBack2cells As Excel.Range = Nothing
        Dim rangeBack3cells As Excel.Range = Nothing
        Dim rangeBack4cells As Excel.Range = Nothing
        Dim rangeAxiscells As Excel.Range = Nothing

        ' cellOfOne and sourceSheetOfOne are reused by every collector loop. Each iteration sets
        ' both to Nothing after use, so once the loops finish they are Nothing. Only an exception
        ' in the middle of a loop leaves one of them assigned when the Finally runs.
        Dim cellOfOne As Excel.Range = Nothing
        Dim sourceSheetOfOne As Excel.Worksheet = Nothing

        ' cellCalc is the scratch range for every single-cell formula or value written to the calc
        ' sheet, and for the label ranges whose number format is set. It is reset to Nothing after
        ' each use, so at most one such reference is held at a time.
        Dim cellCalc As Excel.Range = Nothing
        ' Col1 to Col4 point at the four helper cells of one row while a VL0F or VL0B formula is
        ' built. Only their addresses are read, never their values.
        Dim Col1 As Excel.Range = Nothing
        Dim Col2 As Excel.Range = Nothing
        Dim Col3 As Excel.Range = Nothing
        Dim Col4 As Excel.Range = Nothing

        ' newbeg is the fixed marker cell at CalcSheetFirstRow in the offset-0 column. NewcellBeg
        ' and NewcellEnd are this chart's own BEG and END label cells in that same column, further
        ' down.
        Dim newbeg As Excel.Range = Nothing
        Dim calcCells As Excel.Range = Nothing
        Dim NewcellBeg As Excel.Range = Nothing
        Dim NewcellEnd As Excel.Range = Nothing

        ' The _INPUT Name objects point at the user's ranges, and the _INPUTCLEAR ones hold the
        ' cleaning formula over them. Each Name returned by Names.Add is kept in a variable so the
        ' Finally can release it.
        Dim ColumnDOF1Input As Excel.Name = Nothing
        Dim ColumnDOF2Input As Excel.Name = Nothing
        Dim ColumnDOF3Input As Excel.Name = Nothing
        Dim ColumnDOF4Input As Excel.Name = Nothing
        Dim ColumnDOB1Input As Excel.Name = Nothing
        Dim ColumnDOB2Input As Excel.Name = Nothing
        Dim ColumnDOB3Input As Excel.Name = Nothing
        Dim ColumnDOB4Input As Excel.Name = Nothing
        Dim ColumnDOF1InputClear As Excel.Name = Nothing
        Dim ColumnDOF2InputClear As Excel.Name = Nothing
        Dim ColumnDOF3InputClear As Excel.Name = Nothing
        Dim ColumnDOF4InputClear As Excel.Name = Nothing
        Dim ColumnDOB1InputClear As Excel.Name = Nothing
        Dim ColumnDOB2InputClear As Excel.Name = Nothing
        Dim ColumnDOB3InputClear As Excel.Name = Nothing
        Dim ColumnDOB4InputClear As Excel.Name = Nothing

        ' These hold the DATA_FRONTn and DATA_BACKn names. Each covers one helper column of the
        ' block, for exactly as many rows as its input has cells.
        Dim columndoF1 As Excel.Name = Nothing
        Dim columndoF2 As Excel.Name = Nothing
        Dim columndoF3 As Excel.Name = Nothing
        Dim columndoF4 As Excel.Name = Nothing
        Dim columndoB1 As Excel.Name = Nothing
        Dim columndoB2 As Excel.Name = Nothing
        Dim columndoB3 As Excel.Name = Nothing
        Dim columndoB4 As Excel.Name = Nothing

        ' ColumndoADInput and ColumndoADInputClear are the axis counterparts of the INPUT and
        ' INPUTCLEAR names. columndoAX names the axis helper column, and the two VL0 names cover
        ' the first-non-empty front and back columns.
        Dim ColumndoADInput As Excel.Name = Nothing
        Dim ColumndoADInputClear As Excel.Name = Nothing
        Dim columndoAX As Excel.Name = Nothing
        Dim columndoVL0F As Excel.Name = Nothing
        Dim columndoVL0B As Excel.Name = Nothing

        ' For each side, the LAB names hold four things: the label rule switch, the x positions of
        ' the labels, the label text for values at or above zero (PL) and the label text for
        ' values below zero (MN).
        Dim ColumnLabFrontSwitch As Excel.Name = Nothing
        Dim ColumnLabFrontPos As Excel.Name = Nothing
        Dim ColumnLabFrontValPL As Excel.Name = Nothing
        Dim ColumnLabFrontValMN As Excel.Name = Nothing
        Dim ColumnLabBackSwitch As Excel.Name = Nothing
        Dim ColumnLabBackPos As Excel.Name = Nothing
        Dim ColumnLabBackValPL As Excel.Name = Nothing
        Dim ColumnLabBackValMN As Excel.Name = Nothing

        ' ColumnChartObject covers the BEG..END marker span of the block. The AxisX and AxisY
        ' names hold the computed point arrays for the zero line.
        Dim ColumnChartObject As Excel.Name = Nothing
        Dim ColumndoAxisXName As Excel.Name = Nothing
        Dim ColumndoAxisYName As Excel.Name = Nothing

        Dim namePatternF As Excel.Name = Nothing
        Dim ColumnF1Style As Excel.Name = Nothing
        Dim ColumnF2Style As Excel.Name = Nothing
        Dim ColumnF3Style As Excel.Name = Nothing
        Dim ColumnF4Style As Excel.Name = Nothing

        Dim names1 As Excel.Name = Nothing
        Dim names2 As Excel.Name = Nothing
        Dim names3 As Excel.Name = Nothing
        Dim names4 As Excel.Name = Nothing
        Dim names5 As Excel.Name = Nothing
        Dim names6 As Excel.Name = Nothing
        Dim names7 As Excel.Name = Nothing
        Dim names8 As Excel.Name = Nothing
        Dim namesBF1 As Excel.Name = Nothing
        Dim namesBF2 As Excel.Name = Nothing
        Dim namesBF3 As Excel.Name = Nothing
        Dim namesBF4 As Excel.Name = Nothing
        Dim namesBB1 As Excel.Name = Nothing
        Dim namesBB2 As Excel.Name = Nothing
        Dim namesBB3 As Excel.Name = Nothing
        Dim namesBB4 As Excel.Name = Nothing

        Dim ColumnBHighlightStyle As Excel.Name = Nothing
        Dim ColumnB1Style As Excel.Name = Nothing
        Dim ColumnB2Style As Excel.Name = Nothing
        Dim ColumnB3Style As Excel.Name = Nothing
        Dim ColumnB4Style As Excel.Name = Nothing
        Dim ColumnB1PatternStyle As Excel.Name = Nothing
        Dim ColumnB2PatternStyle As Excel.Name = Nothing
        Dim ColumnB3PatternStyle As Excel.Name = Nothing
        Dim ColumnB4PatternStyle As Excel.Name = Nothing
        Dim ColumnB1LineColorStyle As Excel.Name = Nothing
        Dim ColumnB2LineColorStyle As Excel.Name = Nothing
        Dim ColumnB3LineColorStyle As Excel.Name = Nothing
        Dim ColumnB4LineColorStyle As Excel.Name = Nothing
        Dim ColumnB1LinePatternStyle As Excel.Name = Nothing
        Dim ColumnB2LinePatternStyle As Excel.Name = Nothing
        Dim ColumnB3LinePatternStyle As Excel.Name = Nothing
        Dim ColumnB4LinePatternStyle As Excel.Name = Nothing
        Dim ColumnB1DashStyle As Excel.Name = Nothing
        Dim ColumnB2DashStyle As Excel.Name = Nothing
        Dim ColumnB3DashStyle As Excel.Name = Nothing
        Dim ColumnB4DashStyle As Excel.Name = Nothing

        ' The positioner name holds the two value-axis bounds. The three size names each sit on a
        ' single calc-sheet cell in the first data row of the block.
        Dim ColumnPositionerName As Excel.Name = Nothing
        Dim ColumnSizeChart As Excel.Name = Nothing
        Dim ColumnSizeVL As Excel.Name = Nothing
        Dim ColumnSizeSum As Excel.Name = Nothing

        Dim xs As Excel.Shapes = Nothing
        Dim shape1 As Excel.Shape = Nothing
        Dim oChart As Excel.Chart = Nothing
        Dim xSH As Excel.Shapes = Nothing
        Dim dXShape As Excel.Shape = Nothing
        ' The chart is created through the destination sheet's ChartObjects collection. oChtObj is
        ' the returned container and oChart the chart inside it.
        Dim oChtObjs As Excel.ChartObjects = Nothing
        Dim oChtObj As Excel.ChartObject = Nothing
        Dim pointCustom As Excel.Point = Nothing
        ' serCollA is used only to delete the series the new chart starts with. Each of the other
        ' Series variables holds one series that this method adds.
        Dim serCollA As Excel.Series = Nothing
        Dim serCol As Excel.SeriesCollection = Nothing
        Dim serBlack As Excel.Series = Nothing
        Dim serBlank As Excel.Series = Nothing
        Dim serBlackThing As Excel.Series = Nothing
        Dim serBlackHighlight2 As Excel.Series = Nothing
        Dim ser1 As Excel.Series = Nothing
        Dim ser1Highlight2 As Excel.Series = Nothing
        Dim ser1Highlight3 As Excel.Series = Nothing
        Dim ser1Highlight4 As Excel.Series = Nothing
        Dim serAxis As Excel.Series = Nothing
        Dim serBlackAXLabels As Excel.Series = Nothing
        Dim serBlackAXLabelsA As Excel.Series = Nothing
        Dim serBlackAXLabelsB As Excel.Series = Nothing
        Dim serBlackAXLabelsBA As Excel.Series = Nothing
        ' lngCAX holds the primary group's axes collection, serAX its value axis and serAX2 its
        ' category axis. serAX1A is reused for each axis deleted near the end.
        Dim lngCAX As Excel.Axes = Nothing
        Dim serAX As Excel.Axis = Nothing
        Dim serAX3 As Excel.Series = Nothing
        Dim serAX2 As Excel.Axis = Nothing
        Dim serAXThing As Excel.Series = Nothing
        Dim serAX2B As Excel.Series = Nothing
        Dim serAX1A As Excel.Axis = Nothing
        ' Both chart groups are reached through a series' Parent: grpColumn through Front1's
        ' series and grpBars through Back1's. This is how the front and back layers get separate
        ' gap and overlap settings.
        Dim grpColumn As Excel.ChartGroup = Nothing
        Dim grpBars As Excel.ChartGroup = Nothing
        ' labelCommonFormat is reused for the DataLabels collection of each of the up to four
        ' label series, and is reset to Nothing between them.
        Dim labelCommonFormat As Excel.DataLabels = Nothing
        Dim plotAreaCustom As Excel.PlotArea = Nothing
        Dim chtAreaCustom As Excel.ChartArea = Nothing
        Dim sourceSheet As Excel.Worksheet = Nothing
        Dim labelCommon As Excel.DataLabel = Nothing
        Dim ColumnAXCheck As Excel.Name = Nothing

        ' The Using block encloses the Try and its Finally, so every COM release below runs
        ' before aix is disposed.
        Using aix As New VELBENO_PerformanceBoost(xlApp)

            ' The Catch below logs the error, shows a message box and deletes any chart already
            ' created, but it does not rethrow. A caller therefore cannot tell from this method
            ' alone whether the chart was built.
            Try

                ' ws is the sheet active at call time, captured before Dest's sheet is
                ' activated below. Its name qualifies every series and label reference, while
                ' the chart itself goes on Dest's sheet.
                wb = xlApp.ActiveWorkbook
                ws = wb.ActiveSheet
                names = wb.Names
                ' Worksheets() throws when the calc sheet is missing. The outer Catch then
                ' reports the error, and with no chart created yet nothing is deleted.
                wsCalc = wb.Worksheets(VELBENO_Language.CalcSheetName)

                ' chtID is part of every name, the chart-object name and the marker shape name
                ' built below. It is the only thing that keeps this chart's helper names apart
                ' from another chart's.
                Dim chtID As Long = VELBENO_ChartsMisc.GenerateName(VELBENO_Language.Prefix)

                ' Names.Add replaces an existing name of the same name, so repeated calls
                ' leave one definition.
                generalCodeName = names.Add(VELBENO_Language.General_code_name, "A1", langCalcSheetNamesVisible)

                '**************************************************************
                'COLUMNS
                '**************************************************************
                Dim ColumnBeg As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_BEG"
                ' The BEG and END labels written into the marker column carry the chart id. Each
                ' chart's block can therefore be identified on the shared calc sheet by reading
                ' those two cells.
                Dim ColumnEnd As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_END"

                ' Calc-sheet columns are fixed offsets from CalcSheetFirstColumn. Offset 0
                ' holds the BEG, block and END labels. The others are: -4 block id, -3
                ' SIZE_CHART, -2 SIZE_VL, -1 SIZE_SUM, +1..+4 front layers, +5..+8 back
                ' layers, +11 axis labels, +12 VL0F, +13 VL0B, +16/+17 front label text
                ' above/below zero, +20/+21 back label text, +31 front style placeholders.
                ' CalcSheetFirstColumn must be at least 5 for the -4 column to exist. All
                ' charts share these columns and differ only in rows.
                Dim columnCatLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 4))

                ' Despite their names, the columnF1Letter to columnF3Letter columns hold the
                ' SIZE_CHART, SIZE_VL and SIZE_SUM cells, not front data. Front helper data goes
                ' to the DL letters at offsets +1 to +4.
                Dim columnF1Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 3))
                Dim columnF2Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 2))
                Dim columnF3Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 1))

                ' Offset 0 is the marker column. It receives the fixed BEG cell, this block's BEG
                ' label at beginNew and its END label at endNew, and the chart-object name covers
                ' that span of it.
                Dim columnConnectedDataFirstLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn))

                ' Offsets +1 to +4 hold the layered front formulas, one column per front slot.
                ' Each column is written only for its own slot's length.
                Dim columnF1DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 1))
                Dim columnF2DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 2))
                Dim columnF3DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 3))
                Dim columnF4DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 4))

                ' Offsets +5 to +8 repeat the same layering for the back slots, in the same slot
                ' order as the front columns.
                Dim columnB1DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 5))
                Dim columnB2DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 6))
                Dim columnB3DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 7))
                Dim columnB4DLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 8))

                ' Offset +11 receives the axis label formulas, +12 the VL0F formulas and +13 the
                ' VL0B formulas. All three start at the first data row of the block.
                Dim columnF1DL2Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 11))
                Dim columnF2DL2Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 12))
                Dim columnF3DL2Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 13))

                Dim columnB1DL2Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 15))
                Dim columnB2DL2Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 16))
                Dim columnB3DL2Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 17))

                Dim columnF1DL3Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 19))
                Dim columnF2DL3Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 20))
                Dim columnF3DL3Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 21))

                Dim columnB1DL4Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 31))
                Dim columnB2DL4Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 32))
                Dim columnB3DL4Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 33))
                Dim columnB4DL4Letter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 34))

                Dim columnXAxisLabelsPLLetter As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 35))

                ' ranFirst places only the fixed BEG cell. The rows of this chart's own block come
                ' from the Find below and can lie far beneath it.
                Dim ranFirst As Long = VELBENO_Language.CalcSheetFirstRow

                ' _INPUT is the user's range, _INPUTCLEAR the cleaned formula over it, and the
                ' plain _DATA_FRONTn/_BACKn name the calc-sheet column a series plots. The
                ' helper formulas refer to these names by text, so the strings here and in the
                ' formulas must stay in step.
                Dim ColumnF1InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT1_INPUT"
                Dim ColumnF2InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT2_INPUT"
                Dim ColumnF3InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT3_INPUT"
                Dim ColumnF4InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT4_INPUT"

                Dim ColumnB1InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK1_INPUT"
                Dim ColumnB2InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK2_INPUT"
                Dim ColumnB3InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK3_INPUT"
                Dim ColumnB4InputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK4_INPUT"

                Dim ColumnAXInputName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_AXIS_INPUT"

                ' INPUTCLEAR names are formulas, not ranges, so they evaluate to arrays. For that
                ' reason the helper cells read them through INDEX with a row offset rather than by
                ' direct cell reference.
                Dim ColumnF1InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT1_INPUTCLEAR"
                Dim ColumnF2InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT2_INPUTCLEAR"
                Dim ColumnF3InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT3_INPUTCLEAR"
                Dim ColumnF4InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT4_INPUTCLEAR"

                Dim ColumnB1InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK1_INPUTCLEAR"
                Dim ColumnB2InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK2_INPUTCLEAR"
                Dim ColumnB3InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK3_INPUTCLEAR"
                Dim ColumnB4InputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK4_INPUTCLEAR"

                Dim ColumnAXInputClearName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_AXIS_INPUTCLEAR"

                ' DATA names cover calc-sheet ranges, unlike INPUT and INPUTCLEAR. The series plot
                ' them through the Rg*Index strings.
                Dim ColumnF1Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT1"
                Dim ColumnF2Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT2"
                Dim ColumnF3Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT3"
                Dim ColumnF4Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_FRONT4"

                Dim ColumnB1Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK1"
                Dim ColumnB2Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK2"
                Dim ColumnB3Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK3"
                Dim ColumnB4Name As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_BACK4"

                Dim ColumnAXName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_AXIS"
                ' AX_CHECK is defined from a .NET array, which Names.Add stores as an array
                ' constant.
                Dim ColumnAXCheckName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_AXIS_CHECK"

                ' VL0_F and VL0_B each cover one column that holds, per row, the value actually
                ' drawn in front or behind. The label formulas, the label positions and the
                ' positioner read these columns rather than the per-slot ones.
                Dim ColumnVL0FName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_VL0_F"
                Dim ColumnVL0BName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_VL0_B"

                ' Every label name is built from the same prefix, chart id and side. The label
                ' formulas refer to these names by text, so they stay bound to this chart.
                Dim ColumnLabFrontSwitchName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_FRONT_SWITCH"
                Dim ColumnLabFrontPosName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_FRONT_POS"
                Dim ColumnLabFrontValPLName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_FRONT_VAL_PL"
                Dim ColumnLabFrontValMNName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_FRONT_VAL_MN"

                Dim ColumnLabBackSwitchName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_BACK_SWITCH"
                Dim ColumnLabBackPosName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_BACK_POS"
                Dim ColumnLabBackValPLName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_BACK_VAL_PL"
                Dim ColumnLabBackValMNName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_LAB_BACK_VAL_MN"

                ' Style-name suffixes: _CLR fill colour, _P fill pattern, and _BF_/_BB_ with
                ' CLR, LP and LS for outline colour, pattern and style, for front and back.
                ' Each hangs off its slot's DATA name, so it carries the chart id too.
                Dim ColumnStyleF1HighlightName As String = ColumnF1Name & "_HIGHLIGHT_F_C"
                ' For each front slot, the _CLR name is the one defined further down. It holds the
                ' whole pipe-joined style string, not just a colour.
                Dim ColumnStyleF1Highlight1Name As String = ColumnF1Name & "_HIGHLIGHT1_F_CLR"
                Dim ColumnStyleF1Highlight1NamePattern As String = ColumnF1Name & "_HIGHLIGHT1_F_P"

                Dim ColumnStyleBF1Highlight1NameClr As String = ColumnF1Name & "_HIGHLIGHT1_BF_CLR"
                Dim ColumnStyleBF1Highlight1NameLP As String = ColumnF1Name & "_HIGHLIGHT1_BF_LP"
                Dim ColumnStyleBF1Highlight1NameLS As String = ColumnF1Name & "_HIGHLIGHT1_BF_LS"

                Dim ColumnStyleF2Highlight1Name As String = ColumnF2Name & "_HIGHLIGHT2_F_CLR"
                Dim ColumnStyleF2Highlight1NamePattern As String = ColumnF2Name & "_HIGHLIGHT2_F_P"

                Dim ColumnStyleBF2Highlight1NameClr As String = ColumnF2Name & "_HIGHLIGHT2_BF_CLR"
                Dim ColumnStyleBF2Highlight1NameLP As String = ColumnF2Name & "_HIGHLIGHT2_BF_LP"
                Dim ColumnStyleBF2Highlight1NameLS As String = ColumnF2Name & "_HIGHLIGHT2_BF_LS"

                Dim ColumnStyleF3Highlight1Name As String = ColumnF3Name & "_HIGHLIGHT3_F_CLR"
                Dim ColumnStyleF3Highlight1NamePattern As String = ColumnF3Name & "_HIGHLIGHT3_F_P"

                Dim ColumnStyleBF3Highlight1NameClr As String = ColumnF3Name & "_HIGHLIGHT3_BF_CLR"
                Dim ColumnStyleBF3Highlight1NameLP As String = ColumnF3Name & "_HIGHLIGHT3_BF_LP"
                Dim ColumnStyleBF3Highlight1NameLS As String = ColumnF3Name & "_HIGHLIGHT3_BF_LS"

                Dim ColumnStyleF4Highlight1Name As String = ColumnF4Name & "_HIGHLIGHT4_F_CLR"
                Dim ColumnStyleF4Highlight1NamePattern As String = ColumnF4Name & "_HIGHLIGHT4_F_P"

                Dim ColumnStyleBF4Highlight1NameClr As String = ColumnF4Name & "_HIGHLIGHT4_BF_CLR"
                Dim ColumnStyleBF4Highlight1NameLP As String = ColumnF4Name & "_HIGHLIGHT4_BF_LP"
                Dim ColumnStyleBF4Highlight1NameLS As String = ColumnF4Name & "_HIGHLIGHT4_BF_LS"

                ' For the back slots, every suffix gets a name, and each holds one style property
                ' per point. The _HIGHLIGHT_B_C name on Back1 holds the shared all-zero array
                ' sized to BCount.
                Dim ColumnStyleB1HighlightName As String = ColumnB1Name & "_HIGHLIGHT_B_C"
                Dim ColumnStyleB1Highlight1Name As String = ColumnB1Name & "_HIGHLIGHT1_B_CLR"
                Dim ColumnStyleB1Highlight1NamePattern As String = ColumnB1Name & "_HIGHLIGHT1_B_P"

                Dim ColumnStyleBB1Highlight1NameClr As String = ColumnB1Name & "_HIGHLIGHT1_BB_CLR"
                Dim ColumnStyleBB1Highlight1NameLP As String = ColumnB1Name & "_HIGHLIGHT1_BB_LP"
                Dim ColumnStyleBB1Highlight1NameLS As String = ColumnB1Name & "_HIGHLIGHT1_BB_LS"

                Dim ColumnStyleB2Highlight1Name As String = ColumnB2Name & "_HIGHLIGHT2_B_CLR"
                Dim ColumnStyleB2Highlight1NamePattern As String = ColumnB2Name & "_HIGHLIGHT2_B_P"

                Dim ColumnStyleBB2Highlight1NameClr As String = ColumnB2Name & "_HIGHLIGHT2_BB_CLR"
                Dim ColumnStyleBB2Highlight1NameLP As String = ColumnB2Name & "_HIGHLIGHT2_BB_LP"
                Dim ColumnStyleBB2Highlight1NameLS As String = ColumnB2Name & "_HIGHLIGHT2_BB_LS"

                Dim ColumnStyleB3Highlight1Name As String = ColumnB3Name & "_HIGHLIGHT3_B_CLR"
                Dim ColumnStyleB3Highlight1NamePattern As String = ColumnB3Name & "_HIGHLIGHT3_B_P"

                Dim ColumnStyleBB3Highlight1NameClr As String = ColumnB3Name & "_HIGHLIGHT3_BB_CLR"
                Dim ColumnStyleBB3Highlight1NameLP As String = ColumnB3Name & "_HIGHLIGHT3_BB_LP"
                Dim ColumnStyleBB3Highlight1NameLS As String = ColumnB3Name & "_HIGHLIGHT3_BB_LS"

                Dim ColumnStyleB4Highlight1Name As String = ColumnB4Name & "_HIGHLIGHT4_B_CLR"
                Dim ColumnStyleB4Highlight1NamePattern As String = ColumnB4Name & "_HIGHLIGHT4_B_P"

                Dim ColumnStyleBB4Highlight1NameClr As String = ColumnB4Name & "_HIGHLIGHT4_BB_CLR"
                Dim ColumnStyleBB4Highlight1NameLP As String = ColumnB4Name & "_HIGHLIGHT4_BB_LP"
                Dim ColumnStyleBB4Highlight1NameLS As String = ColumnB4Name & "_HIGHLIGHT4_BB_LS"

                ' AXISX and AXISY are formula names that produce arrays. Together they give the
                ' points of the zero line drawn by the Axis series.
                Dim ColumnXvaluesStyleName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_AXISX"
                Dim ColumnYvaluesStyleName As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_DATA_AXISY"

                ' POSITIONER is the only name that reads both VL0F and VL0B, and it sets the
                ' vertical extent of the plotted data.
                Dim ColumnPositioner As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_POSITIONER"

                ' ColumnDO is the block's base name. Every helper name built from Prefix in this
                ' method starts with it and adds a suffix.
                Dim ColumnDO As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN"

                Dim ColumnDOSize As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_SIZE_CHART"
                Dim ColumnDOSizeVL As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_SIZE_VL"
                Dim ColumnDOSizeSum As String = VELBENO_Language.Prefix & "_" & chtID & "_SMARTCOLUMN_SIZE_SUM"

                ' The chart-object name uses PrefixCht and refers to the BEG..END marker
                ' cells, not to the chart.
                Dim ColumnChartObjectName As String = VELBENO_Language.PrefixCht & "_" & chtID & "_SMARTCOLUMN"

                ' Counts stay 0 for empty slots. An array declared with an upper bound of
                ' count-1 then has no elements.
                Dim F1Count As Integer = 0
                Dim F2Count As Integer = 0
                Dim F3Count As Integer = 0
                Dim F4Count As Integer = 0

                Dim B1Count As Integer = 0
                Dim B2Count As Integer = 0
                Dim B3Count As Integer = 0
                Dim B4Count As Integer = 0

                ' AXCount also sizes the AX_CHECK array and the axis helper column. It can be
                ' larger or smaller than the data counts, and NCount takes whichever is largest.
                Dim AXCount As Integer = 0

                ' includesBack is the single switch tested by every back-related branch below.
                ' Once set to True it is not reset.
                Dim includesBack As Boolean = False
                ' includesAxis decides four things: whether series get XValues, whether the axis
                ' helper column and names are built, whether the category axis survives, and
                ' whether its tick labels are shown at the bottom.
                Dim includesAxis As Boolean = False

                ' Dest is resolved through the application, so an address with no sheet refers
                ' to the active sheet. The chart is placed at this range's top-left corner, on
                ' this range's sheet.
                rangeToPlot = xlApp.Range(Dest)

                ' A Range's Parent is its Worksheet, so sourceSheet is Dest's sheet. It may differ
                ' from ws, the sheet that was active when the method was called.
                sourceSheet = rangeToPlot.Parent

                ' Activate and Select only change what the user sees. The chart is added
                ' through sourceSheet.ChartObjects either way, so a failure here is ignored.
                Try
                    sourceSheet.Activate()

                    rangeToPlot.Select()

                Catch ex As Exception

                End Try

                ' Each filled slot gets two workbook names: INPUT points straight at the
                ' user's range, and INPUTCLEAR is a formula over INPUT. An empty slot defines
                ' neither.
                If Front1 <> "" Then

                    ' An address Excel cannot parse makes Range throw here. The outer Catch then
                    ' reports the error before any calc-sheet cell has been written.
                    rangeFront1 = xlApp.Range(Front1)

                    ' Passing a Range as RefersTo stores an absolute reference to the user's
                    ' cells. Excel keeps that reference current when rows or columns are inserted
                    ' or deleted around it, so the chart keeps following the data as long as the
                    ' range itself is not removed.
                    ColumnDOF1Input = names.Add(ColumnF1InputName, rangeFront1, langCalcSheetNamesVisible)
                    ' ISBLANK + ISTEXT is nonzero for an empty cell or a text cell, and both
                    ' become "". Example: input {5, empty, "n/a", -3} reads as {5, "", "",
                    ' -3}. The layer formulas test for this "", so a text cell hands its row
                    ' to the next slot just as an empty cell does. The formula names the INPUT
                    ' name by text, so the two spellings must match.
                    ColumnDOF1InputClear = names.Add(ColumnF1InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnF1InputName & ") + ISTEXT(" & ColumnF1InputName & ")), """"," & ColumnF1InputName & ")"), langCalcSheetNamesVisible)

                End If

                ' Front2 repeats Front1's steps with its own names, and nothing in this branch
                ' depends on Front1 being filled.
                If Front2 <> "" Then

                    rangeFront2 = xlApp.Range(Front2)

                    ColumnDOF2Input = names.Add(ColumnF2InputName, rangeFront2, langCalcSheetNamesVisible)
                    ColumnDOF2InputClear = names.Add(ColumnF2InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnF2InputName & ") + ISTEXT(" & ColumnF2InputName & ")), """"," & ColumnF2InputName & ")"), langCalcSheetNamesVisible)

                End If

                If Front3 <> "" Then

                    rangeFront3 = xlApp.Range(Front3)

                    ColumnDOF3Input = names.Add(ColumnF3InputName, rangeFront3, langCalcSheetNamesVisible)
                    ColumnDOF3InputClear = names.Add(ColumnF3InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnF3InputName & ") + ISTEXT(" & ColumnF3InputName & ")), """"," & ColumnF3InputName & ")"), langCalcSheetNamesVisible)

                End If

                If Front4 <> "" Then

                    rangeFront4 = xlApp.Range(Front4)

                    ColumnDOF4Input = names.Add(ColumnF4InputName, rangeFront4, langCalcSheetNamesVisible)
                    ColumnDOF4InputClear = names.Add(ColumnF4InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnF4InputName & ") + ISTEXT(" & ColumnF4InputName & ")), """"," & ColumnF4InputName & ")"), langCalcSheetNamesVisible)

                End If

                ' Any filled back slot turns on the back layer: the Back1 and BackBlank
                ' series, the fronts' move to the secondary group, the VL0B column and the
                ' back label series.
                If Back1 <> "" Then

                    ' Back slots resolve and name their ranges exactly as the front slots do. The
                    ' only extra step is setting includesBack.
                    rangeBack1 = xlApp.Range(Back1)

                    includesBack = True

                    ColumnDOB1Input = names.Add(ColumnB1InputName, rangeBack1, langCalcSheetNamesVisible)
                    ColumnDOB1InputClear = names.Add(ColumnB1InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnB1InputName & ") + ISTEXT(" & ColumnB1InputName & ")), """"," & ColumnB1InputName & ")"), langCalcSheetNamesVisible)

                End If

                If Back2 <> "" Then

                    rangeBack2 = xlApp.Range(Back2)
                    includesBack = True

                    ColumnDOB2Input = names.Add(ColumnB2InputName, rangeBack2, langCalcSheetNamesVisible)
                    ColumnDOB2InputClear = names.Add(ColumnB2InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnB2InputName & ") + ISTEXT(" & ColumnB2InputName & ")), """"," & ColumnB2InputName & ")"), langCalcSheetNamesVisible)

                End If

                If Back3 <> "" Then

                    rangeBack3 = xlApp.Range(Back3)

                    includesBack = True

                    ColumnDOB3Input = names.Add(ColumnB3InputName, rangeBack3, langCalcSheetNamesVisible)
                    ColumnDOB3InputClear = names.Add(ColumnB3InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnB3InputName & ") + ISTEXT(" & ColumnB3InputName & ")), """"," & ColumnB3InputName & ")"), langCalcSheetNamesVisible)

                End If

                If Back4 <> "" Then

                    rangeBack4 = xlApp.Range(Back4)
                    includesBack = True

                    ColumnDOB4Input = names.Add(ColumnB4InputName, rangeBack4, langCalcSheetNamesVisible)
                    ColumnDOB4InputClear = names.Add(ColumnB4InputClearName, LocalizeFormula("=IF((ISBLANK(" & ColumnB4InputName & ") + ISTEXT(" & ColumnB4InputName & ")), """"," & ColumnB4InputName & ")"), langCalcSheetNamesVisible)

                End If

                If Axis <> "" Then

                    rangeAxis = xlApp.Range(Axis)
                    includesAxis = True

                    ColumndoADInput = names.Add(ColumnAXInputName, rangeAxis, langCalcSheetNamesVisible)
                    ' The axis input maps only empty cells to ""; text is kept, because
                    ' category labels may be text. Example: {"A", empty, 7} reads {"A", "",
                    ' 7}.
                    ColumndoADInputClear = names.Add(ColumnAXInputClearName, LocalizeFormula("=IF(ISBLANK(" & ColumnAXInputName & "),""""," & ColumnAXInputName & ")"), langCalcSheetNamesVisible)

                End If

                ' Cells.Count counts every cell, so a range several columns wide gives one
                ' entry per cell, not per row.
                If Front1 <> "" Then rangeFront1cells = rangeFront1.Cells : F1Count = rangeFront1cells.Count
                If Front2 <> "" Then rangeFront2cells = rangeFront2.Cells : F2Count = rangeFront2cells.Count
                If Front3 <> "" Then rangeFront3cells = rangeFront3.Cells : F3Count = rangeFront3cells.Count
                If Front4 <> "" Then rangeFront4cells = rangeFront4.Cells : F4Count = rangeFront4cells.Count

                If Back1 <> "" Then rangeBack1cells = rangeBack1.Cells : B1Count = rangeBack1cells.Count
                If Back2 <> "" Then rangeBack2cells = rangeBack2.Cells : B2Count = rangeBack2cells.Count
                If Back3 <> "" Then rangeBack3cells = rangeBack3.Cells : B3Count = rangeBack3cells.Count
                If Back4 <> "" Then rangeBack4cells = rangeBack4.Cells : B4Count = rangeBack4cells.Count

                ' The axis count uses the same per-cell rule. Example: a two-column axis range six
                ' rows tall gives 12 entries.
                If Axis <> "" Then rangeAxiscells = rangeAxis.Cells : AXCount = rangeAxiscells.Count

                ' FCount and BCount are the longest front and back inputs; empty slots count
                ' 0.
                Dim FCount As Integer = Math.Max(F1Count, Math.Max(F2Count, Math.Max(F3Count, F4Count)))
                ' Example: Front1 with 12 cells and Front2 with 8 give FCount 12. With no back
                ' slot filled, BCount is 0.
                Dim BCount As Integer = Math.Max(B1Count, Math.Max(B2Count, Math.Max(B3Count, B4Count)))

                Dim sourceSheetOfOneName As String

                '********************************************************************************
                'FRONT COLLECTOR
                '********************************************************************************

                Dim expressionF1(F1Count - 1) As String
                Dim expressionF2(F2Count - 1) As String
                Dim expressionF3(F3Count - 1) As String
                Dim expressionF4(F4Count - 1) As String

                If Front1 <> "" Then
                    ' Range(g) with one index walks the range row by row and, within a row, from
                    ' left to right. Example: for an input of B2:C3, indices 1 to 4 give B2, C2,
                    ' B3 and C3.
                    For g As Integer = 1 To F1Count
                        cellOfOne = rangeFront1(g)
                        ' The sheet name is taken from the cell itself, so it stays correct when
                        ' the input lies on a sheet other than the active one.
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        ' Address with its first two arguments omitted returns the absolute form,
                        ' such as $B$3.
                        expressionF1(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                If Front2 <> "" Then
                    For g As Integer = 1 To F2Count
                        cellOfOne = rangeFront2(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionF2(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                If Front3 <> "" Then
                    For g As Integer = 1 To F3Count
                        cellOfOne = rangeFront3(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionF3(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                If Front4 <> "" Then
                    For g As Integer = 1 To F4Count
                        cellOfOne = rangeFront4(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionF4(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                '********************************************************************************
                'BACK COLLECTOR
                '********************************************************************************

                Dim expressionB1(B1Count - 1) As String
                Dim expressionB2(B2Count - 1) As String
                Dim expressionB3(B3Count - 1) As String
                Dim expressionB4(B4Count - 1) As String

                If Back1 <> "" Then
                    For g As Integer = 1 To B1Count
                        cellOfOne = rangeBack1(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionB1(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                If Back2 <> "" Then
                    For g As Integer = 1 To B2Count
                        cellOfOne = rangeBack2(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionB2(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                If Back3 <> "" Then
                    For g As Integer = 1 To B3Count
                        cellOfOne = rangeBack3(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionB3(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                If Back4 <> "" Then
                    For g As Integer = 1 To B4Count
                        cellOfOne = rangeBack4(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionB4(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                '********************************************************************************
                'AXIS COLLECTOR
                '********************************************************************************
                Dim expressionAX(AXCount - 1) As String

                If Axis <> "" Then
                    For g As Integer = 1 To AXCount
                        cellOfOne = rangeAxis(g)
                        sourceSheetOfOne = cellOfOne.Worksheet
                        sourceSheetOfOneName = sourceSheetOfOne.Name
                        expressionAX(g - 1) = "'" & sourceSheetOfOneName & "'!" & cellOfOne.Address(, , Excel.XlReferenceStyle.xlA1)
                        cellOfOne = Nothing
                        sourceSheetOfOne = Nothing
                    Next
                End If

                newbeg = wsCalc.Range(columnConnectedDataFirstLetter & ranFirst)
                newbeg.Value = "BEG"

                calcCells = wsCalc.Cells
                ' BEG is written at CalcSheetFirstRow first so the sheet is never empty; on an
                ' empty sheet Find returns Nothing and .Row would throw. Searching "*"
                ' backwards by rows from the default start wraps to the last used row anywhere
                ' on the sheet. So each new block starts one row below all earlier ones.
                ' Example: an earlier block whose END marker is in row 40 gives beginNew = 41.
                ' END is a constant, so it is found even when Find is still set to look in
                ' values, which skips formula cells that return "".
                Dim beginNew As Long = calcCells.Find(What:="*", SearchOrder:=Excel.XlSearchOrder.xlByRows, SearchDirection:=Excel.XlSearchDirection.xlPrevious).Row + 1

                ' The block's BEG label goes at beginNew in the marker column. That row is offset
                ' 0 for every helper formula in the block.
                NewcellBeg = wsCalc.Range(columnConnectedDataFirstLetter & beginNew)
                NewcellBeg.Value = ColumnBeg

                ' NCount is the longest of all inputs. It sets the block height and the chart
                ' width.
                Dim NCount As Integer = Math.Max(FCount, Math.Max(BCount, AXCount))

                '**************************************************************
                'DEFINING THE ROW WHERE IT ENDS
                '**************************************************************
                Dim endNew As Integer = beginNew + NCount + 1

                ' END sits one row past the last data row: BEG is at beginNew and data runs
                ' from beginNew+1 to beginNew+NCount. Example: beginNew 41 and NCount 12 give
                ' data rows 42 to 53 and END in row 54.
                NewcellEnd = wsCalc.Range(columnConnectedDataFirstLetter & endNew)
                NewcellEnd.Value = ColumnEnd

                '**************************************************************
                'CREATE POS COL
                '**************************************************************
                ColumnChartObject = names.Add(ColumnChartObjectName, wsCalc.Range(columnConnectedDataFirstLetter & beginNew & ":" & columnConnectedDataFirstLetter & endNew), langCalcSheetNamesVisible)

                '**************************************************************
                'GO THROUGH FRONT COLLECTOR
                '**************************************************************
                Dim DLColumnText As String = "ROW()-INDEX(ROW(" & ColumnChartObjectName & "),1)"

                ' Every helper formula finds its position in the block with
                ' ROW()-INDEX(ROW(name),1). The chart-object name defined just above covers
                ' the BEG..END marker cells, so the BEG label row is offset 0 and the first
                ' data row yields 1. Example: BEG in row 41 and a formula in row 45 give 45-41
                ' = 4, so the formula takes the fourth cell of its input. That name must keep
                ' starting at the BEG row, and these formulas must stay in the block's own
                ' rows, or every value shifts.
                If Front1 <> "" Then

                    ' Helper formulas are written only for this input's own length; rows below
                    ' it in this column stay empty.
                    For i As Integer = 1 To F1Count

                        ' Rows beginNew+1 to beginNew+F1Count are this slot's data rows. The BEG
                        ' row at beginNew gets no data formula in these columns.
                        cellCalc = wsCalc.Range(columnF1DLLetter & (beginNew + i))
                        ' Example: for a five-cell Front1, the cells hold INDEX over the cleaned
                        ' name with offsets 1 to 5. Each one reads back its input cell, or ""
                        ' where that cell is empty or text.
                        cellCalc.Formula = "=INDEX(" & ColumnF1InputClearName & "," & DLColumnText & ")"
                        cellCalc = Nothing

                    Next

                    ' The name covers exactly F1Count rows, so the series has one point per
                    ' input cell.
                    columndoF1 = names.Add(ColumnF1Name, wsCalc.Range(columnF1DLLetter & (beginNew + 1) & ":" & columnF1DLLetter & (beginNew + F1Count)), langCalcSheetNamesVisible)

                    ' The series refers to the workbook name through ws's sheet name, not the
                    ' calc sheet's.
                    Rg1IndexF = "'" & ws.Name & "'!" & ColumnF1Name

                End If

                If Front2 <> "" Then

                    For i As Integer = 1 To F2Count

                        cellCalc = wsCalc.Range(columnF2DLLetter & (beginNew + i))
                        ' A later front slot shows a row only where every earlier front slot
                        ' is empty. IFERROR turns two cases into TRUE: an earlier INPUTCLEAR
                        ' name that was never defined, and an INDEX past the end of a shorter
                        ' earlier input. So absent or shorter earlier slots never block this
                        ' one. Otherwise NA() is returned, and the chart does not draw it.
                        ' Example for one row: Front1 empty and Front2 7 give "" and 7; Front1
                        ' 4 and Front2 7 give 4 and #N/A. At most one front column per row
                        ' holds a number.
                        cellCalc.Formula = "=IF(IFERROR(INDEX(" & ColumnF1InputClearName & "," & DLColumnText & ")="""",TRUE), INDEX(" & ColumnF2InputClearName & "," & DLColumnText & "), NA())"
                        cellCalc = Nothing

                    Next

                    ' Front2's name spans all F2Count rows, including rows that Front1 takes.
                    ' Those cells hold #N/A, so the series keeps one point per category and simply
                    ' leaves gaps where an earlier slot is drawn.
                    columndoF2 = names.Add(ColumnF2Name, wsCalc.Range(columnF2DLLetter & (beginNew + 1) & ":" & columnF2DLLetter & (beginNew + F2Count)), langCalcSheetNamesVisible)

                    ' Rg2IndexF is read only when Front2's series is created, under the same
                    ' Front2 test.
                    Rg2IndexF = "'" & ws.Name & "'!" & ColumnF2Name

                End If

                If Front3 <> "" Then

                    For i As Integer = 1 To F3Count

                        cellCalc = wsCalc.Range(columnF3DLLetter & (beginNew + i))
                        ' This is the same rule widened to Front1 and Front2; Front4 below
                        ' tests all three earlier slots. A further slot would need its own
                        ' earlier-slot tests here and an extra column in the VL0F formula.
                        cellCalc.Formula = "=IF(AND(IFERROR(INDEX(" & ColumnF1InputClearName & "," & DLColumnText & ")="""",TRUE), IFERROR(INDEX(" & ColumnF2InputClearName & "," & DLColumnText & ")="""",TRUE)), INDEX(" & ColumnF3InputClearName & "," & DLColumnText & "), NA())"
                        cellCalc = Nothing

                    Next

                    columndoF3 = names.Add(ColumnF3Name, wsCalc.Range(columnF3DLLetter & (beginNew + 1) & ":" & columnF3DLLetter & (beginNew + F3Count)), langCalcSheetNamesVisible)

                    Rg3IndexF = "'" & ws.Name & "'!" & ColumnF3Name

                End If

                If Front4 <> "" Then

                    For i As Integer = 1 To F4Count

                        cellCalc = wsCalc.Range(columnF4DLLetter & (beginNew + i))
                        ' Example for one row: Front1 empty, Front2 text, Front3 9 and Front4 2
                        ' give "", "", 9 and #N/A. Text counts as empty through INPUTCLEAR, so
                        ' Front3 is the first filled slot and takes the row.
                        cellCalc.Formula = "=IF(AND(IFERROR(INDEX(" & ColumnF1InputClearName & "," & DLColumnText & ")="""",TRUE), IFERROR(INDEX(" & ColumnF2InputClearName & "," & DLColumnText & ")="""",TRUE), IFERROR(INDEX(" & ColumnF3InputClearName & "," & DLColumnText & ")="""",TRUE)), INDEX(" & ColumnF4InputClearName & "," & DLColumnText & "), NA())"
                        cellCalc = Nothing

                    Next

                    columndoF4 = names.Add(ColumnF4Name, wsCalc.Range(columnF4DLLetter & (beginNew + 1) & ":" & columnF4DLLetter & (beginNew + F4Count)), langCalcSheetNamesVisible)

                    Rg4IndexF = "'" & ws.Name & "'!" & ColumnF4Name

                End If

                '**************************************************************
                'BACK COLLECTOR
                '**************************************************************
                If Back1 <> "" Then

                    ' Back slots follow the same first-filled-wins layering as the front
                    ' slots, in columns +5..+8.
                    For i As Integer = 1 To B1Count

                        ' Back1 has no earlier slot to defer to, so its cells copy the cleaned
                        ' input directly, just as Front1's do.
                        cellCalc = wsCalc.Range(columnB1DLLetter & (beginNew + i))
                        cellCalc.Formula = "=INDEX(" & ColumnB1InputClearName & "," & DLColumnText & ")"
                        cellCalc = Nothing

                    Next

                    ' Back1's name is also the values source of BackBlank, which therefore has
                    ' exactly as many points as Back1.
                    columndoB1 = names.Add(ColumnB1Name, wsCalc.Range(columnB1DLLetter & (beginNew + 1) & ":" & columnB1DLLetter & (beginNew + B1Count)), langCalcSheetNamesVisible)

                    Rg1IndexB = "'" & ws.Name & "'!" & ColumnB1Name

                End If

                If Back2 <> "" Then

                    For i As Integer = 1 To B2Count

                        cellCalc = wsCalc.Range(columnB2DLLetter & (beginNew + i))
                        ' Example for one row: Back1 6 and Back2 4 give 6 and #N/A. With Back1
                        ' empty, they give "" and 4.
                        cellCalc.Formula = "=IF(IFERROR(INDEX(" & ColumnB1InputClearName & "," & DLColumnText & ")="""",TRUE), INDEX(" & ColumnB2InputClearName & "," & DLColumnText & "), NA())"
                        cellCalc = Nothing

                    Next

                    columndoB2 = names.Add(ColumnB2Name, wsCalc.Range(columnB2DLLetter & (beginNew + 1) & ":" & columnB2DLLetter & (beginNew + B2Count)), langCalcSheetNamesVisible)

                    Dim Rg2IndexB As String = "'" & ws.Name & "'!" & ColumnB2Name

                End If

                If Back3 <> "" Then

                    For i As Integer = 1 To B3Count

                        cellCalc = wsCalc.Range(columnB3DLLetter & (beginNew + i))
                        cellCalc.Formula = "=IF(AND(IFERROR(INDEX(" & ColumnB1InputClearName & "," & DLColumnText & ")="""",TRUE), IFERROR(INDEX(" & ColumnB2InputClearName & "," & DLColumnText & ")="""",TRUE)), INDEX(" & ColumnB3InputClearName & "," & DLColumnText & "), NA())"
                        cellCalc = Nothing

                    Next

                    columndoB3 = names.Add(ColumnB3Name, wsCalc.Range(columnB3DLLetter & (beginNew + 1) & ":" & columnB3DLLetter & (beginNew + B3Count)), langCalcSheetNamesVisible)

                    Dim Rg3IndexB As String = "'" & ws.Name & "'!" & ColumnB3Name

                End If

                If Back4 <> "" Then

                    For i As Integer = 1 To B4Count

                        cellCalc = wsCalc.Range(columnB4DLLetter & (beginNew + i))
                        cellCalc.Formula = "=IF(AND(IFERROR(INDEX(" & ColumnB1InputClearName & "," & DLColumnText & ")="""",TRUE), IFERROR(INDEX(" & ColumnB2InputClearName & "," & DLColumnText & ")="""",TRUE), IFERROR(INDEX(" & ColumnB3InputClearName & "," & DLColumnText & ")="""",TRUE)), INDEX(" & ColumnB4InputClearName & "," & DLColumnText & "), NA())"
                        cellCalc = Nothing

                    Next

                    columndoB4 = names.Add(ColumnB4Name, wsCalc.Range(columnB4DLLetter & (beginNew + 1) & ":" & columnB4DLLetter & (beginNew + B4Count)), langCalcSheetNamesVisible)

                    Dim Rg4IndexB As String = "'" & ws.Name & "'!" & ColumnB4Name

                End If

                ' AX_CHECK is a constant array of AXCount ones. The axis formula returns ""
                ' wherever an entry is 0, so changing an entry to 0 hides that category label.
                ' With AXCount 0 the array has no elements, but it is only used when an axis
                ' range is given.
                Dim xArray() As Object
                ReDim xArray(AXCount - 1)
                For i As Integer = 1 To AXCount
                    xArray(i - 1) = 1
                Next

                ' Rg1IndexAX starts as "" so it has a value on every path. Series read it only
                ' when includesAxis is True.
                Dim Rg1IndexAX As String = ""

                If includesAxis Then

                    For i As Integer = 1 To AXCount

                        ' Example: with AX_CHECK {0,1,1} and axis input {"North", empty, "South"},
                        ' the three label cells show "", "" and South. The zero hides the first
                        ' label, and the empty cell is already "" through INPUTCLEAR.
                        cellCalc = wsCalc.Range(columnF1DL2Letter & (beginNew + i))
                        ' Axis label cells go in column +11, one per axis cell. The axis name
                        ' below covers exactly those AXCount rows.
                        cellCalc.Formula = "=IF(INDEX(" & ColumnAXCheckName & "," & DLColumnText & ")=0,"""",INDEX(" & ColumnAXInputClearName & "," & DLColumnText & "))"
                        cellCalc = Nothing
                        Col4 = Nothing

                    Next

                    ' The array's length equals the axis input's cell count, so an INDEX into it
                    ' from any axis row stays within bounds.
                    ColumnAXCheck = names.Add(ColumnAXCheckName, xArray, langCalcSheetNamesVisible)

                    columndoAX = names.Add(ColumnAXName, wsCalc.Range(columnF1DL2Letter & (beginNew + 1) & ":" & columnF1DL2Letter & (beginNew + AXCount)), langCalcSheetNamesVisible)

                    Rg1IndexAX = "'" & ws.Name & "'!" & ColumnAXName

                End If

                '**************************************************************
                'CREATING F COLUMNS
                '**************************************************************

                For w As Integer = 1 To FCount

                    ' All four front columns are fetched on every row, whether their slots are
                    ' filled or not. Columns of unused slots are simply empty cells.
                    Col1 = wsCalc.Range(columnF1DLLetter & (beginNew + w))
                    Col2 = wsCalc.Range(columnF2DLLetter & (beginNew + w))
                    Col3 = wsCalc.Range(columnF3DLLetter & (beginNew + w))
                    Col4 = wsCalc.Range(columnF4DLLetter & (beginNew + w))

                    ' columnF2DL2Letter is offset +12, the VL0F column.
                    cellCalc = wsCalc.Range(columnF2DL2Letter & (beginNew + w))

                    ' Column +12 collects, for each row, the first of the four front helper
                    ' cells that is neither an error nor "". Addresses come out like $H42:
                    ' column fixed, row relative. Because of the layering above, this is the
                    ' single front value drawn in that row, or "" when there is none. Rows
                    ' past a shorter slot, and columns of unused slots, are blank cells. A
                    ' blank compares equal to "", so those fall through.
                    cellCalc.Formula = "=IF(IFERROR(" & Col1.Address(False, True) & ","""")<>""""," & Col1.Address(False, True) &
                        ",IF(IFERROR(" & Col2.Address(False, True) & ","""")<>""""," & Col2.Address(False, True) &
                        ",IF(IFERROR(" & Col3.Address(False, True) & ","""")<>""""," & Col3.Address(False, True) &
                        ",IF(IFERROR(" & Col4.Address(False, True) & ","""")<>""""," & Col4.Address(False, True) &
                        ",""""))))"

                    cellCalc = Nothing
                    Col4 = Nothing
                    Col3 = Nothing
                    Col2 = Nothing
                    Col1 = Nothing

                Next

                ' VL0F spans FCount rows. It is the single source for the front labels, the
                ' label positions and the positioner.
                columndoVL0F = names.Add(ColumnVL0FName, wsCalc.Range(columnF2DL2Letter & (beginNew + 1) & ":" & columnF2DL2Letter & (beginNew + FCount)), langCalcSheetNamesVisible)

                '**************************************************************
                'CONNECTED DATA
                '**************************************************************

                If includesBack Then

                    ' This loop runs for BCount rows, the longest back input. VL0B can therefore
                    ' be shorter or longer than VL0F.
                    For w As Integer = 1 To BCount

                        Col1 = wsCalc.Range(columnB1DLLetter & (beginNew + w))
                        Col2 = wsCalc.Range(columnB2DLLetter & (beginNew + w))
                        Col3 = wsCalc.Range(columnB3DLLetter & (beginNew + w))
                        Col4 = wsCalc.Range(columnB4DLLetter & (beginNew + w))

                        ' columnF3DL2Letter is offset +13, the VL0B column.
                        cellCalc = wsCalc.Range(columnF3DL2Letter & (beginNew + w))

                        ' VL0B applies the same first-non-empty rule to the four back columns,
                        ' in column +13. Its name exists only with back data; formulas that
                        ' mention it outside the back branch wrap it in IFERROR.
                        cellCalc.Formula = "=IF(IFERROR(" & Col1.Address(False, True) & ","""")<>""""," & Col1.Address(False, True) &
                            ",IF(IFERROR(" & Col2.Address(False, True) & ","""")<>""""," & Col2.Address(False, True) &
                            ",IF(IFERROR(" & Col3.Address(False, True) & ","""")<>""""," & Col3.Address(False, True) &
                            ",IF(IFERROR(" & Col4.Address(False, True) & ","""")<>""""," & Col4.Address(False, True) &
                            ",""""))))"

                        cellCalc = Nothing
                        Col4 = Nothing
                        Col3 = Nothing
                        Col2 = Nothing
                        Col1 = Nothing

                    Next

                    columndoVL0B = names.Add(ColumnVL0BName, wsCalc.Range(columnF3DL2Letter & (beginNew + 1) & ":" & columnF3DL2Letter & (beginNew + BCount)), langCalcSheetNamesVisible)

                End If

                '**************************************************************
                'CREATING FRONT DATA LABELS PL
                '**************************************************************
                ColumnLabFrontSwitch = names.Add(ColumnLabFrontSwitchName, 1, langCalcSheetNamesVisible)

                '---------------------------------------------------------
                'INSERTING LEADERS AND VALUES POSITIONER COLUMN
                '---------------------------------------------------------
                ColumnLabFrontPos = names.Add(ColumnLabFrontPosName, LocalizeFormula("=ROW(INDEX(" & ColumnVL0FName & ", 1):INDEX(" & ColumnVL0FName & ", ROWS(" & ColumnVL0FName & "))) - MIN(ROW(" & ColumnVL0FName & ")) + 1"), langCalcSheetNamesVisible)

                'VALUES RANGE CONSTRUCT PLACED IN A ROW 
                Dim ColumnSingleVLRange As String = "'" & ws.Name & "'!" & ColumnLabFrontPosName
                ' LAB_FRONT_POS, defined above, is ROW(...)-MIN(ROW(VL0F))+1, giving 1..n
                ' wherever the block sits. Example: VL0F in rows 42..53 gives {1,...,12}.
                ' These are the x values of the front label series, one per category.
                Dim ColumnSingleVLIndex0 As String = "INDEX(" & ColumnVL0FName & "," & DLColumnText & ")"
                ' ColumnSingleVLIndex0 is the current row's VL0F value. ColumnSingleVLIndex1 spans
                ' VL0F from its first cell down to the current row, so COUNT over it is the
                ' running count of numeric rows that rules 5 to 8 test.
                Dim ColumnSingleVLIndex1 As String = "INDEX(" & ColumnVL0FName & ",1):INDEX(" & ColumnVL0FName & "," & DLColumnText & ")"

                ' The loop writes one formula per VL0F row, FCount in all, so the label column
                ' lines up row for row with VL0F.
                For w As Integer = 1 To FCount

                    ' Example on VL0F {3, "", 5, 8}: rule 2 labels only 3, rule 3 only 8, rule 4
                    ' labels 3 and 8, rule 6 only 3, and rule 8 labels 3 and 8. The "" row gets no
                    ' label under any rule.
                    cellCalc = wsCalc.Range(columnB2DL2Letter & (beginNew + w))
                    ' CHOOSE picks the label rule from the LAB_FRONT_SWITCH name, which is set
                    ' to 1 above. The rules are: 1 every value, 2 only the minimum of VL0F, 3
                    ' only the maximum, 4 minimum or maximum, 5 rows whose running COUNT of
                    ' numbers is odd, 6 the first numeric row, 7 the last numeric row, 8 first
                    ' or last, 9 none. A switch outside 1..9 makes CHOOSE return #VALUE!. The
                    ' outer IF keeps only values >= 0, so zero is labelled above. The inner
                    ' ="" test is needed because Excel ranks text above every number, which
                    ' makes "">=0 true. Example: VL0F {3, "", 5, 8} has running counts
                    ' {1,1,2,3}; rule 5 labels 3 and 8, and rule 7 labels only 8.
                    cellCalc.Formula = "=IF(" & ColumnSingleVLIndex0 & ">=0,IF(" & ColumnSingleVLIndex0 & "="""","""",CHOOSE(" & ColumnLabFrontSwitchName & "," & ColumnSingleVLIndex0 & ",IF(" & ColumnSingleVLIndex0 & "=MIN(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & ","""")" & ",IF(" & ColumnSingleVLIndex0 & "=MAX(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & ","""")" & ",IF(OR(" & ColumnSingleVLIndex0 & "=MAX(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & "=MIN(" & ColumnVL0FName & "))," & ColumnSingleVLIndex0 & ","""")" & ",IF(ISODD(COUNT(" & ColumnSingleVLIndex1 & "))," & ColumnSingleVLIndex0 & ",""""),IF(COUNT(" & ColumnSingleVLIndex1 & ")=1," & ColumnSingleVLIndex0 & ",""""),IF(COUNT(" & ColumnSingleVLIndex1 & ")=COUNT(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & ",""""),IF(OR(COUNT(" & ColumnSingleVLIndex1 & ")=1,COUNT(" & ColumnSingleVLIndex1 & ")=COUNT(" & ColumnVL0FName & "))," & ColumnSingleVLIndex0 & ","""")" & ",""""))" & ","""")"
                    cellCalc = Nothing

                Next

                ' LAB_FRONT_VAL_PL covers FCount rows in column +16. Its cells supply both the
                ' y values and the text of the above-zero labels.
                ColumnLabFrontValPL = names.Add(ColumnLabFrontValPLName, wsCalc.Range(columnB2DL2Letter & (beginNew + 1) & ":" & columnB2DL2Letter & (beginNew + FCount)), langCalcSheetNamesVisible)

                Dim ColumnSingleVLFPLRange As String = "'" & ws.Name & "'!" & ColumnLabFrontValPLName

                For w As Integer = 1 To FCount

                    ' Example with mixed signs, VL0F {-4, 2, -7}. Rule 1 puts 2 in the above-zero
                    ' column and -4 and -7 in this one. Rule 2, with minimum -7, labels only -7
                    ' here and nothing above zero. Rule 3, with maximum 2, labels only 2, in the
                    ' above-zero column.
                    cellCalc = wsCalc.Range(columnB3DL2Letter & (beginNew + w))
                    ' This mirrors the column above for values below zero. The "" test never
                    ' fires here, because "" < 0 is false.
                    cellCalc.Formula = "=IF(" & ColumnSingleVLIndex0 & "<0,IF(" & ColumnSingleVLIndex0 & "="""","""",CHOOSE(" & ColumnLabFrontSwitchName & "," & ColumnSingleVLIndex0 & ",IF(" & ColumnSingleVLIndex0 & "=MIN(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & ","""")" & ",IF(" & ColumnSingleVLIndex0 & "=MAX(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & ","""")" & ",IF(OR(" & ColumnSingleVLIndex0 & "=MAX(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & "=MIN(" & ColumnVL0FName & "))," & ColumnSingleVLIndex0 & ","""")" & ",IF(ISODD(COUNT(" & ColumnSingleVLIndex1 & "))," & ColumnSingleVLIndex0 & ",""""),IF(COUNT(" & ColumnSingleVLIndex1 & ")=1," & ColumnSingleVLIndex0 & ",""""),IF(COUNT(" & ColumnSingleVLIndex1 & ")=COUNT(" & ColumnVL0FName & ")," & ColumnSingleVLIndex0 & ",""""),IF(OR(COUNT(" & ColumnSingleVLIndex1 & ")=1,COUNT(" & ColumnSingleVLIndex1 & ")=COUNT(" & ColumnVL0FName & "))," & ColumnSingleVLIndex0 & ","""")" & ",""""))" & ","""")"
                    cellCalc = Nothing

                Next

                ' LAB_FRONT_VAL_MN covers the same FCount rows in column +17. Its cells supply
                ' both the y values and the text of the below-zero labels.
                ColumnLabFrontValMN = names.Add(ColumnLabFrontValMNName, wsCalc.Range(columnB3DL2Letter & (beginNew + 1) & ":" & columnB3DL2Letter & (beginNew + FCount)), langCalcSheetNamesVisible)

                Dim ColumnSingleVLFMNRange As String = "'" & ws.Name & "'!" & ColumnLabFrontValMNName

                '---------------------------------------------------------
                'CREATING BACK LEADERS PL
                '---------------------------------------------------------
                Dim ColumnSingleVLIndexB1 As String = ""
                ' These three strings stay empty when there is no back data. The series that read
                ' them are created only when includesBack is True, so the empty values are never
                ' plotted.
                Dim ColumnSingleVLBPLRange As String = ""
                Dim ColumnSingleVLBMNRange As String = ""

                If includesBack Then

                    ' Back labels get their own switch, also starting at 1, so the front and
                    ' back label rules can differ.
                    ColumnLabBackSwitch = names.Add(ColumnLabBackSwitchName, 1, langCalcSheetNamesVisible)

                    '---------------------------------------------------------
                    'INSERTING LEADERS AND VALUES POSITIONER COLUMN
                    '---------------------------------------------------------
                    ColumnLabBackPos = names.Add(ColumnLabBackPosName, LocalizeFormula("=ROW(INDEX(" & ColumnVL0BName & ", 1):INDEX(" & ColumnVL0BName & ", ROWS(" & ColumnVL0BName & "))) - MIN(ROW(" & ColumnVL0BName & ")) + 0.90"), langCalcSheetNamesVisible)

                    ' LAB_BACK_POS uses +0.90 instead of +1, giving {0.9, 1.9, ...}. Each back
                    ' label therefore sits 0.1 category to the left of the front label for the
                    ' same row.
                    ColumnSingleVLIndexB1 = "'" & ws.Name & "'!" & ColumnLabBackPosName
                    ' ColumnSingleVLIndexB2 and ColumnSingleVLIndexB3 are the back counterparts of
                    ' the front Index0 and Index1 strings, reading VL0B in place of VL0F.
                    Dim ColumnSingleVLIndexB2 As String = "INDEX(" & ColumnVL0BName & "," & DLColumnText & ")"
                    Dim ColumnSingleVLIndexB3 As String = "INDEX(" & ColumnVL0BName & ",1):INDEX(" & ColumnVL0BName & "," & DLColumnText & ")"

                    ' The back label formulas use the same CHOOSE rules as the front ones, driven
                    ' by LAB_BACK_SWITCH. They measure against VL0B's own minimum, maximum and
                    ' counts, so a back label rule never looks at front values.
                    For w As Integer = 1 To BCount

                        ' columnF2DL3Letter is offset +20. The below-zero back labels go to +21 in
                        ' the next loop.
                        cellCalc = wsCalc.Range(columnF2DL3Letter & (beginNew + w))
                        cellCalc.Formula = "=IF(" & ColumnSingleVLIndexB2 & ">=0,IF(" & ColumnSingleVLIndexB2 & "="""","""",CHOOSE(" & ColumnLabBackSwitchName & "," & ColumnSingleVLIndexB2 & ",IF(" & ColumnSingleVLIndexB2 & "=MIN(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & ","""")" & ",IF(" & ColumnSingleVLIndexB2 & "=MAX(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & ","""")" & ",IF(OR(" & ColumnSingleVLIndexB2 & "=MAX(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & "=MIN(" & ColumnVL0BName & "))," & ColumnSingleVLIndexB2 & ","""")" & ",IF(ISODD(COUNT(" & ColumnSingleVLIndexB3 & "))," & ColumnSingleVLIndexB2 & ",""""),IF(COUNT(" & ColumnSingleVLIndexB3 & ")=1," & ColumnSingleVLIndexB2 & ",""""),IF(COUNT(" & ColumnSingleVLIndexB3 & ")=COUNT(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & ",""""),IF(OR(COUNT(" & ColumnSingleVLIndexB3 & ")=1,COUNT(" & ColumnSingleVLIndexB3 & ")=COUNT(" & ColumnVL0BName & "))," & ColumnSingleVLIndexB2 & ","""")" & ",""""))" & ","""")"
                        cellCalc = Nothing

                    Next

                    ColumnLabBackValPL = names.Add(ColumnLabBackValPLName, wsCalc.Range(columnF2DL3Letter & (beginNew + 1) & ":" & columnF2DL3Letter & (beginNew + BCount)), langCalcSheetNamesVisible)

                    ColumnSingleVLBPLRange = "'" & ws.Name & "'!" & ColumnLabBackValPLName

                    For w As Integer = 1 To BCount

                        cellCalc = wsCalc.Range(columnF3DL3Letter & (beginNew + w))
                        cellCalc.Formula = "=IF(" & ColumnSingleVLIndexB2 & "<0,IF(" & ColumnSingleVLIndexB2 & "="""","""",CHOOSE(" & ColumnLabBackSwitchName & "," & ColumnSingleVLIndexB2 & ",IF(" & ColumnSingleVLIndexB2 & "=MIN(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & ","""")" & ",IF(" & ColumnSingleVLIndexB2 & "=MAX(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & ","""")" & ",IF(OR(" & ColumnSingleVLIndexB2 & "=MAX(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & "=MIN(" & ColumnVL0BName & "))," & ColumnSingleVLIndexB2 & ","""")" & ",IF(ISODD(COUNT(" & ColumnSingleVLIndexB3 & "))," & ColumnSingleVLIndexB2 & ",""""),IF(COUNT(" & ColumnSingleVLIndexB3 & ")=1," & ColumnSingleVLIndexB2 & ",""""),IF(COUNT(" & ColumnSingleVLIndexB3 & ")=COUNT(" & ColumnVL0BName & ")," & ColumnSingleVLIndexB2 & ",""""),IF(OR(COUNT(" & ColumnSingleVLIndexB3 & ")=1,COUNT(" & ColumnSingleVLIndexB3 & ")=COUNT(" & ColumnVL0BName & "))," & ColumnSingleVLIndexB2 & ","""")" & ",""""))" & ","""")"
                        cellCalc = Nothing

                    Next

                    ColumnLabBackValMN = names.Add(ColumnLabBackValMNName, wsCalc.Range(columnF3DL3Letter & (beginNew + 1) & ":" & columnF3DL3Letter & (beginNew + BCount)), langCalcSheetNamesVisible)

                    ColumnSingleVLBMNRange = "'" & ws.Name & "'!" & ColumnLabBackValMNName

                End If

                '---------------------------------------------------------
                'CREATING PLOT AREA REFERENCE POSITION SWITCH
                '---------------------------------------------------------
                ColumnPositionerName = names.Add(ColumnPositioner, LocalizeFormula("=CHOOSE({1,2},IF(MIN(" & ColumnVL0FName & ",IFERROR(" & ColumnVL0BName & ",0))>=0,-0.1*MAX(" & ColumnVL0FName & ",IFERROR(" & ColumnVL0BName & ",0)),1.1*MIN(" & ColumnVL0FName & ",IFERROR(" & ColumnVL0BName & ",0))),IF(MAX(" & ColumnVL0FName & ",IFERROR(" & ColumnVL0BName & ",0))<=0,-0.1*MIN(" & ColumnVL0FName & ",IFERROR(" & ColumnVL0BName & ",0)),1.1*MAX(" & ColumnVL0FName & ",IFERROR(" & ColumnVL0BName & ",0))))"), langCalcSheetNamesVisible)

                ' POSITIONER, defined just above, is a two-value array {low, high} over every
                ' front and back value. It leaves 10% room past the data, and a tenth of the
                ' far extreme on the other side of zero. Example: data 0..50 gives {-5, 55};
                ' -20..30 gives {-22, 33}; -40..-10 gives {-44, 4}. With no back data,
                ' IFERROR(VL0B,0) makes 0 join the MIN and MAX. All-empty data gives {0, 0}.
                ' The invisible Positioner series plots these two values, so the value scale
                ' includes them and leaves space for labels above and below the columns.
                Dim posRangeSize As String = "'" & ws.Name & "'!" & ColumnPositioner

                ' Both bound points sit at x = 0, left of the first category at x = 1, so they
                ' never coincide with a column or a label.
                Dim positionerX(1) As Double
                positionerX(0) = 0
                positionerX(1) = 0

                '---------------------------------------------------------
                'INSERTING CHART SIZE COLUMN
                '---------------------------------------------------------
                Dim ColumnSizeFormula As String = ""

                ' The branch follows the highest filled front slot and names every lower slot
                ' as well. It assumes front slots are filled from 1 upward; a missing INPUT
                ' name makes ROWS, and so the MAX, an error.
                If Front4 <> "" Then
                    ' ROWS counts an input's rows, not its cells. Example: B2:B13 gives 12.
                    ColumnSizeFormula = "=MAX(ROWS(" & ColumnF1InputName & "),ROWS(" & ColumnF2InputName & "),ROWS(" & ColumnF3InputName & "),ROWS(" & ColumnF4InputName & "))"
                ElseIf Front3 <> "" Then
                    ColumnSizeFormula = "=MAX(ROWS(" & ColumnF1InputName & "),ROWS(" & ColumnF2InputName & "),ROWS(" & ColumnF3InputName & "))"
                ElseIf Front2 <> "" Then
                    ColumnSizeFormula = "=MAX(ROWS(" & ColumnF1InputName & "),ROWS(" & ColumnF2InputName & "))"
                Else
                    ColumnSizeFormula = "=MAX(ROWS(" & ColumnF1InputName & "))"
                End If

                If Back4 <> "" Then
                    ' Replace works because the formula's only "))" is its final pair of brackets,
                    ' and the back ROWS terms are spliced in before it. Example: a one-front
                    ' formula ending in its single ROWS term, with only Back1 given, gains a
                    ' second ROWS term for Back1's input inside the same MAX.
                    ColumnSizeFormula = ColumnSizeFormula.Replace("))", "),ROWS(" & ColumnB1InputName & "),ROWS(" & ColumnB2InputName & "),ROWS(" & ColumnB3InputName & "),ROWS(" & ColumnB4InputName & "))")
                ElseIf Back3 <> "" Then
                    ColumnSizeFormula = ColumnSizeFormula.Replace("))", "),ROWS(" & ColumnB1InputName & "),ROWS(" & ColumnB2InputName & "),ROWS(" & ColumnB3InputName & "))")
                ElseIf Back2 <> "" Then
                    ColumnSizeFormula = ColumnSizeFormula.Replace("))", "),ROWS(" & ColumnB1InputName & "),ROWS(" & ColumnB2InputName & "))")
                ElseIf Back1 <> "" Then
                    ColumnSizeFormula = ColumnSizeFormula.Replace("))", "),ROWS(" & ColumnB1InputName & "))")
                End If

                If Axis <> "" Then
                    ' The axis input joins the same MAX, so the count also covers the axis range.
                    ColumnSizeFormula = ColumnSizeFormula.Replace("))", "),ROWS(" & ColumnAXInputName & "))")
                End If

                ' SIZE_CHART, SIZE_VL and SIZE_SUM sit in columns -3, -2 and -1 of the first
                ' data row. SIZE_VL's cell is left empty, and MAX ignores empty cells, so
                ' SIZE_SUM equals SIZE_CHART.
                ColumnSizeChart = names.Add(ColumnDOSize, wsCalc.Range(columnF1Letter & (beginNew + 1)), langCalcSheetNamesVisible)
                ColumnSizeVL = names.Add(ColumnDOSizeVL, wsCalc.Range(columnF2Letter & (beginNew + 1)), langCalcSheetNamesVisible)
                ColumnSizeSum = names.Add(ColumnDOSizeSum, wsCalc.Range(columnF3Letter & (beginNew + 1)), langCalcSheetNamesVisible)

                cellCalc = wsCalc.Range(columnF1Letter & (beginNew + 1))
                ' SIZE_CHART is a live formula. Resizing an INPUT name's range later changes it,
                ' and through it the length of the zero line.
                cellCalc.Formula = ColumnSizeFormula
                cellCalc = Nothing

                cellCalc = wsCalc.Range(columnF3Letter & (beginNew + 1))
                cellCalc.Formula = "=MAX(" & ColumnDOSize & "," & ColumnDOSizeVL & ")"
                cellCalc = Nothing

                ' The block's base name goes in column -4 of the first data row, marking which
                ' chart these rows belong to.
                cellCalc = wsCalc.Range(columnCatLetter & (beginNew + 1))
                cellCalc.Value = ColumnDO
                cellCalc = Nothing

                '---------------------------------------------------------
                'CREATING VALUES DATA X AXIS
                '---------------------------------------------------------
                ColumndoAxisXName = names.Add(ColumnXvaluesStyleName, LocalizeFormula("=ROUND(0.5 + (COLUMN(INDEX(" & wsCalc.Name & "!$1:$1, 1):INDEX(" & wsCalc.Name & "!$1:$1, INT(" & ColumnDOSize & "*10+1))) - 1) * 0.1, 1)"), langCalcSheetNamesVisible)

                'CREATING VALUES DATA Y AXIS
                ColumndoAxisYName = names.Add(ColumnYvaluesStyleName, LocalizeFormula("=COLUMN(INDEX(" & wsCalc.Name & "!$1:$1, 1):INDEX(" & wsCalc.Name & "!$1:$1, INT(" & ColumnDOSize & "*10+1))) * 0"), langCalcSheetNamesVisible)

                '---------------------------------------------------------
                'CREATING X AND Y REFERENCES
                '---------------------------------------------------------
                Dim rgXValuesRange As String = "'" & ws.Name & "'!" & ColumnXvaluesStyleName
                ' AXISX, defined above, runs 0.5, 0.6, ... in steps of 0.1, with
                ' INT(SIZE_CHART*10+1) values. AXISY is the same number of zeros. Example:
                ' SIZE_CHART 5 gives 51 points from 0.5 to 5.5, half a category past each end,
                ' and the Axis series joins them into the zero baseline. Row 1 of the calc
                ' sheet only supplies column numbers, so SIZE_CHART*10+1 must stay within
                ' 16384 columns, which allows at most 1638 rows. The calc sheet name is
                ' spliced in unquoted, so it must be one Excel accepts without quotes.
                ' ROUND(...,1) removes the binary drift of repeated 0.1 steps.
                Dim rgYValuesRange As String = "'" & ws.Name & "'!" & ColumnYvaluesStyleName

                '---------------------------------------------------------
                'Front 1 ANALYSIS
                '---------------------------------------------------------
                If Front1 <> "" Then

                    ' FormatFront1 selects one of four saved style sets: 0 uses the settings
                    ' ending in 1, and so on up to 3 for those ending in 4. Any other value
                    ' matches no Case and leaves the six style variables at their defaults.
                    Select Case FormatFront1

                        Case 0
                            ColumnCustomizationColor = My.Settings.StyleActiveColumnFillColor1
                            ColumnCustomizationPattern = My.Settings.StyleActiveColumnFillPattern1
                            ColumnCustomizationOutlineColor = My.Settings.StyleActiveColumnLineColor1
                            ColumnCustomizationOutlinePattern = My.Settings.StyleActiveColumnLinePattern1
                            ColumnCustomizationOutlineStyle = My.Settings.StyleActiveColumnLineStyle1
                            ColumnCustomizationOutlineSize = My.Settings.StyleActiveColumnLineSize1

                        Case 1
                            ColumnCustomizationColor = My.Settings.StyleActiveColumnFillColor2
                            ColumnCustomizationPattern = My.Settings.StyleActiveColumnFillPattern2
                            ColumnCustomizationOutlineColor = My.Settings.StyleActiveColumnLineColor2
                            ColumnCustomizationOutlinePattern = My.Settings.StyleActiveColumnLinePattern2
                            ColumnCustomizationOutlineStyle = My.Settings.StyleActiveColumnLineStyle2
                            ColumnCustomizationOutlineSize = My.Settings.StyleActiveColumnLineSize2

                        Case 2
                            ColumnCustomizationColor = My.Settings.StyleActiveColumnFillColor3
                            ColumnCustomizationPattern = My.Settings.StyleActiveColumnFillPattern3
                            ColumnCustomizationOutlineColor = My.Settings.StyleActiveColumnLineColor3
                            ColumnCustomizationOutlinePattern = My.Settings.StyleActiveColumnLinePattern3
                            ColumnCustomizationOutlineStyle = My.Settings.StyleActiveColumnLineStyle3
                            ColumnCustomizationOutlineSize = My.Settings.StyleActiveColumnLineSize3

                        Case 3
                            ColumnCustomizationColor = My.Settings.StyleActiveColumnFillColor4
                            ColumnCustomizationPattern = My.Settings.StyleActiveColumnFillPattern4
                            ColumnCustomizationOutlineColor = My.Settings.StyleActiveColumnLineColor4
                            ColumnCustomizationOutlinePattern = My.Settings.StyleActiveColumnLinePattern4
                            ColumnCustomizationOutlineStyle = My.Settings.StyleActiveColumnLineStyle4
                            ColumnCustomizationOutlineSize = My.Settings.StyleActiveColumnLineSize4

                    End Select

                End If

                '---------------------------------------------------------
                'Front 2 ANALYSIS
                '---------------------------------------------------------
                If Front2 <> "" Then

                    ' Front2 chooses from the same four saved style sets as Front1, so two slots
                    ' given the same format number look alike.
                    Select Case FormatFront2

                        Case 0
                            ColumnCustomizationColor2 = My.Settings.StyleActiveColumnFillColor1
                            ColumnCustomizationPattern2 = My.Settings.StyleActiveColumnFillPattern1
                            ColumnCustomizationOutlineColor2 = My.Settings.StyleActiveColumnLineColor1
                            ColumnCustomizationOutlinePattern2 = My.Settings.StyleActiveColumnLinePattern1
                            ColumnCustomizationOutlineStyle2 = My.Settings.StyleActiveColumnLineStyle1
                            ColumnCustomizationOutlineSize2 = My.Settings.StyleActiveColumnLineSize1

                        Case 1
                            ColumnCustomizationColor2 = My.Settings.StyleActiveColumnFillColor2
                            ColumnCustomizationPattern2 = My.Settings.StyleActiveColumnFillPattern2
                            ColumnCustomizationOutlineColor2 = My.Settings.StyleActiveColumnLineColor2
                            ColumnCustomizationOutlinePattern2 = My.Settings.StyleActiveColumnLinePattern2
                            ColumnCustomizationOutlineStyle2 = My.Settings.StyleActiveColumnLineStyle2
                            ColumnCustomizationOutlineSize2 = My.Settings.StyleActiveColumnLineSize2

                        Case 2
                            ColumnCustomizationColor2 = My.Settings.StyleActiveColumnFillColor3
                            ColumnCustomizationPattern2 = My.Settings.StyleActiveColumnFillPattern3
                            ColumnCustomizationOutlineColor2 = My.Settings.StyleActiveColumnLineColor3
                            ColumnCustomizationOutlinePattern2 = My.Settings.StyleActiveColumnLinePattern3
                            ColumnCustomizationOutlineStyle2 = My.Settings.StyleActiveColumnLineStyle3
                            ColumnCustomizationOutlineSize2 = My.Settings.StyleActiveColumnLineSize3

                        Case 3
                            ColumnCustomizationColor2 = My.Settings.StyleActiveColumnFillColor4
                            ColumnCustomizationPattern2 = My.Settings.StyleActiveColumnFillPattern4
                            ColumnCustomizationOutlineColor2 = My.Settings.StyleActiveColumnLineColor4
                            ColumnCustomizationOutlinePattern2 = My.Settings.StyleActiveColumnLinePattern4
                            ColumnCustomizationOutlineStyle2 = My.Settings.StyleActiveColumnLineStyle4
                            ColumnCustomizationOutlineSize2 = My.Settings.StyleActiveColumnLineSize4

                    End Select

                End If

                '---------------------------------------------------------
                'Front 3 ANALYSIS
                '---------------------------------------------------------
                If Front3 <> "" Then

                    ' Example: a FormatFront3 of 7 matches no Case. Color3 stays at the default
                    ' Color, whose R, G and B are 0 and whose ToArgb is 0, and the pattern and
                    ' size stay 0. Front3 is then drawn as a solid black column with a zero-weight
                    ' outline.
                    Select Case FormatFront3

                        Case 0
                            ColumnCustomizationColor3 = My.Settings.StyleActiveColumnFillColor1
                            ColumnCustomizationPattern3 = My.Settings.StyleActiveColumnFillPattern1
                            ColumnCustomizationOutlineColor3 = My.Settings.StyleActiveColumnLineColor1
                            ColumnCustomizationOutlinePattern3 = My.Settings.StyleActiveColumnLinePattern1
                            ColumnCustomizationOutlineStyle3 = My.Settings.StyleActiveColumnLineStyle1
                            ColumnCustomizationOutlineSize3 = My.Settings.StyleActiveColumnLineSize1

                        Case 1
                            ColumnCustomizationColor3 = My.Settings.StyleActiveColumnFillColor2
                            ColumnCustomizationPattern3 = My.Settings.StyleActiveColumnFillPattern2
                            ColumnCustomizationOutlineColor3 = My.Settings.StyleActiveColumnLineColor2
                            ColumnCustomizationOutlinePattern3 = My.Settings.StyleActiveColumnLinePattern2
                            ColumnCustomizationOutlineStyle3 = My.Settings.StyleActiveColumnLineStyle2
                            ColumnCustomizationOutlineSize3 = My.Settings.StyleActiveColumnLineSize2

                        Case 2
                            ColumnCustomizationColor3 = My.Settings.StyleActiveColumnFillColor3
                            ColumnCustomizationPattern3 = My.Settings.StyleActiveColumnFillPattern3
                            ColumnCustomizationOutlineColor3 = My.Settings.StyleActiveColumnLineColor3
                            ColumnCustomizationOutlinePattern3 = My.Settings.StyleActiveColumnLinePattern3
                            ColumnCustomizationOutlineStyle3 = My.Settings.StyleActiveColumnLineStyle3
                            ColumnCustomizationOutlineSize3 = My.Settings.StyleActiveColumnLineSize3

                        Case 3
                            ColumnCustomizationColor3 = My.Settings.StyleActiveColumnFillColor4
                            ColumnCustomizationPattern3 = My.Settings.StyleActiveColumnFillPattern4
                            ColumnCustomizationOutlineColor3 = My.Settings.StyleActiveColumnLineColor4
                            ColumnCustomizationOutlinePattern3 = My.Settings.StyleActiveColumnLinePattern4
                            ColumnCustomizationOutlineStyle3 = My.Settings.StyleActiveColumnLineStyle4
                            ColumnCustomizationOutlineSize3 = My.Settings.StyleActiveColumnLineSize4

                    End Select

                End If

                '---------------------------------------------------------
                'Front 4 ANALYSIS
                '---------------------------------------------------------
                If Front4 <> "" Then

                    Select Case FormatFront4

                        Case 0
                            ColumnCustomizationColor4 = My.Settings.StyleActiveColumnFillColor1
                            ColumnCustomizationPattern4 = My.Settings.StyleActiveColumnFillPattern1
                            ColumnCustomizationOutlineColor4 = My.Settings.StyleActiveColumnLineColor1
                            ColumnCustomizationOutlinePattern4 = My.Settings.StyleActiveColumnLinePattern1
                            ColumnCustomizationOutlineStyle4 = My.Settings.StyleActiveColumnLineStyle1
                            ColumnCustomizationOutlineSize4 = My.Settings.StyleActiveColumnLineSize1

                        Case 1
                            ColumnCustomizationColor4 = My.Settings.StyleActiveColumnFillColor2
                            ColumnCustomizationPattern4 = My.Settings.StyleActiveColumnFillPattern2
                            ColumnCustomizationOutlineColor4 = My.Settings.StyleActiveColumnLineColor2
                            ColumnCustomizationOutlinePattern4 = My.Settings.StyleActiveColumnLinePattern2
                            ColumnCustomizationOutlineStyle4 = My.Settings.StyleActiveColumnLineStyle2
                            ColumnCustomizationOutlineSize4 = My.Settings.StyleActiveColumnLineSize2

                        Case 2
                            ColumnCustomizationColor4 = My.Settings.StyleActiveColumnFillColor3
                            ColumnCustomizationPattern4 = My.Settings.StyleActiveColumnFillPattern3
                            ColumnCustomizationOutlineColor4 = My.Settings.StyleActiveColumnLineColor3
                            ColumnCustomizationOutlinePattern4 = My.Settings.StyleActiveColumnLinePattern3
                            ColumnCustomizationOutlineStyle4 = My.Settings.StyleActiveColumnLineStyle3
                            ColumnCustomizationOutlineSize4 = My.Settings.StyleActiveColumnLineSize3

                        Case 3
                            ColumnCustomizationColor4 = My.Settings.StyleActiveColumnFillColor4
                            ColumnCustomizationPattern4 = My.Settings.StyleActiveColumnFillPattern4
                            ColumnCustomizationOutlineColor4 = My.Settings.StyleActiveColumnLineColor4
                            ColumnCustomizationOutlinePattern4 = My.Settings.StyleActiveColumnLinePattern4
                            ColumnCustomizationOutlineStyle4 = My.Settings.StyleActiveColumnLineStyle4
                            ColumnCustomizationOutlineSize4 = My.Settings.StyleActiveColumnLineSize4

                    End Select

                End If

                ' Every slot is translated, filled or not; an unused slot translates its
                ' default values.
                Dim ColumnPatternF1Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPattern)
                ' Translation runs once, after all four front Select Case blocks, so the
                ' translators see each slot's final pattern and style values.
                Dim ColumnPatternF2Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPattern2)
                Dim ColumnPatternF3Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPattern3)
                Dim ColumnPatternF4Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPattern4)

                Dim ColumnLineF1Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePattern)
                Dim ColumnLineF2Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePattern2)
                Dim ColumnLineF3Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePattern3)
                Dim ColumnLineF4Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePattern4)

                Dim ColumnDashF1Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyle)
                Dim ColumnDashF2Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyle2)
                Dim ColumnDashF3Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyle3)
                Dim ColumnDashF4Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyle4)

                '---------------------------------------------------------
                'Back 1 ANALYSIS
                '---------------------------------------------------------
                Select Case FormatBack1

                    ' Back1's style is loaded without checking Back1 itself, unlike the other
                    ' slots. Its six values are therefore set whenever FormatBack1 is 0 to 3, even
                    ' if Back1 is empty.
                    Case 0
                        ColumnCustomizationColorB1 = My.Settings.StyleActiveColumnFillColor1
                        ColumnCustomizationPatternB1 = My.Settings.StyleActiveColumnFillPattern1
                        ColumnCustomizationOutlineColorB1 = My.Settings.StyleActiveColumnLineColor1
                        ColumnCustomizationOutlinePatternB1 = My.Settings.StyleActiveColumnLinePattern1
                        ColumnCustomizationOutlineStyleB1 = My.Settings.StyleActiveColumnLineStyle1
                        ColumnCustomizationOutlineSizeB1 = My.Settings.StyleActiveColumnLineSize1

                    Case 1
                        ColumnCustomizationColorB1 = My.Settings.StyleActiveColumnFillColor2
                        ColumnCustomizationPatternB1 = My.Settings.StyleActiveColumnFillPattern2
                        ColumnCustomizationOutlineColorB1 = My.Settings.StyleActiveColumnLineColor2
                        ColumnCustomizationOutlinePatternB1 = My.Settings.StyleActiveColumnLinePattern2
                        ColumnCustomizationOutlineStyleB1 = My.Settings.StyleActiveColumnLineStyle2
                        ColumnCustomizationOutlineSizeB1 = My.Settings.StyleActiveColumnLineSize2

                    Case 2
                        ColumnCustomizationColorB1 = My.Settings.StyleActiveColumnFillColor3
                        ColumnCustomizationPatternB1 = My.Settings.StyleActiveColumnFillPattern3
                        ColumnCustomizationOutlineColorB1 = My.Settings.StyleActiveColumnLineColor3
                        ColumnCustomizationOutlinePatternB1 = My.Settings.StyleActiveColumnLinePattern3
                        ColumnCustomizationOutlineStyleB1 = My.Settings.StyleActiveColumnLineStyle3
                        ColumnCustomizationOutlineSizeB1 = My.Settings.StyleActiveColumnLineSize3

                    Case 3
                        ColumnCustomizationColorB1 = My.Settings.StyleActiveColumnFillColor4
                        ColumnCustomizationPatternB1 = My.Settings.StyleActiveColumnFillPattern4
                        ColumnCustomizationOutlineColorB1 = My.Settings.StyleActiveColumnLineColor4
                        ColumnCustomizationOutlinePatternB1 = My.Settings.StyleActiveColumnLinePattern4
                        ColumnCustomizationOutlineStyleB1 = My.Settings.StyleActiveColumnLineStyle4
                        ColumnCustomizationOutlineSizeB1 = My.Settings.StyleActiveColumnLineSize4

                End Select

                '---------------------------------------------------------
                'Back 2 ANALYSIS
                '---------------------------------------------------------
                If Back2 <> "" Then

                    Select Case FormatBack2

                        Case 0
                            ColumnCustomizationColorB2 = My.Settings.StyleActiveColumnFillColor1
                            ColumnCustomizationPatternB2 = My.Settings.StyleActiveColumnFillPattern1
                            ColumnCustomizationOutlineColorB2 = My.Settings.StyleActiveColumnLineColor1
                            ColumnCustomizationOutlinePatternB2 = My.Settings.StyleActiveColumnLinePattern1
                            ColumnCustomizationOutlineStyleB2 = My.Settings.StyleActiveColumnLineStyle1
                            ColumnCustomizationOutlineSizeB2 = My.Settings.StyleActiveColumnLineSize1

                        Case 1
                            ColumnCustomizationColorB2 = My.Settings.StyleActiveColumnFillColor2
                            ColumnCustomizationPatternB2 = My.Settings.StyleActiveColumnFillPattern2
                            ColumnCustomizationOutlineColorB2 = My.Settings.StyleActiveColumnLineColor2
                            ColumnCustomizationOutlinePatternB2 = My.Settings.StyleActiveColumnLinePattern2
                            ColumnCustomizationOutlineStyleB2 = My.Settings.StyleActiveColumnLineStyle2
                            ColumnCustomizationOutlineSizeB2 = My.Settings.StyleActiveColumnLineSize2

                        Case 2
                            ColumnCustomizationColorB2 = My.Settings.StyleActiveColumnFillColor3
                            ColumnCustomizationPatternB2 = My.Settings.StyleActiveColumnFillPattern3
                            ColumnCustomizationOutlineColorB2 = My.Settings.StyleActiveColumnLineColor3
                            ColumnCustomizationOutlinePatternB2 = My.Settings.StyleActiveColumnLinePattern3
                            ColumnCustomizationOutlineStyleB2 = My.Settings.StyleActiveColumnLineStyle3
                            ColumnCustomizationOutlineSizeB2 = My.Settings.StyleActiveColumnLineSize3

                        Case 3
                            ColumnCustomizationColorB2 = My.Settings.StyleActiveColumnFillColor4
                            ColumnCustomizationPatternB2 = My.Settings.StyleActiveColumnFillPattern4
                            ColumnCustomizationOutlineColorB2 = My.Settings.StyleActiveColumnLineColor4
                            ColumnCustomizationOutlinePatternB2 = My.Settings.StyleActiveColumnLinePattern4
                            ColumnCustomizationOutlineStyleB2 = My.Settings.StyleActiveColumnLineStyle4
                            ColumnCustomizationOutlineSizeB2 = My.Settings.StyleActiveColumnLineSize4

                    End Select

                End If

                '---------------------------------------------------------
                'Back 3 ANALYSIS
                '---------------------------------------------------------
                If Back3 <> "" Then

                    Select Case FormatBack3

                        Case 0
                            ColumnCustomizationColorB3 = My.Settings.StyleActiveColumnFillColor1
                            ColumnCustomizationPatternB3 = My.Settings.StyleActiveColumnFillPattern1
                            ColumnCustomizationOutlineColorB3 = My.Settings.StyleActiveColumnLineColor1
                            ColumnCustomizationOutlinePatternB3 = My.Settings.StyleActiveColumnLinePattern1
                            ColumnCustomizationOutlineStyleB3 = My.Settings.StyleActiveColumnLineStyle1
                            ColumnCustomizationOutlineSizeB3 = My.Settings.StyleActiveColumnLineSize1

                        Case 1
                            ColumnCustomizationColorB3 = My.Settings.StyleActiveColumnFillColor2
                            ColumnCustomizationPatternB3 = My.Settings.StyleActiveColumnFillPattern2
                            ColumnCustomizationOutlineColorB3 = My.Settings.StyleActiveColumnLineColor2
                            ColumnCustomizationOutlinePatternB3 = My.Settings.StyleActiveColumnLinePattern2
                            ColumnCustomizationOutlineStyleB3 = My.Settings.StyleActiveColumnLineStyle2
                            ColumnCustomizationOutlineSizeB3 = My.Settings.StyleActiveColumnLineSize2

                        Case 2
                            ColumnCustomizationColorB3 = My.Settings.StyleActiveColumnFillColor3
                            ColumnCustomizationPatternB3 = My.Settings.StyleActiveColumnFillPattern3
                            ColumnCustomizationOutlineColorB3 = My.Settings.StyleActiveColumnLineColor3
                            ColumnCustomizationOutlinePatternB3 = My.Settings.StyleActiveColumnLinePattern3
                            ColumnCustomizationOutlineStyleB3 = My.Settings.StyleActiveColumnLineStyle3
                            ColumnCustomizationOutlineSizeB3 = My.Settings.StyleActiveColumnLineSize3

                        Case 3
                            ColumnCustomizationColorB3 = My.Settings.StyleActiveColumnFillColor4
                            ColumnCustomizationPatternB3 = My.Settings.StyleActiveColumnFillPattern4
                            ColumnCustomizationOutlineColorB3 = My.Settings.StyleActiveColumnLineColor4
                            ColumnCustomizationOutlinePatternB3 = My.Settings.StyleActiveColumnLinePattern4
                            ColumnCustomizationOutlineStyleB3 = My.Settings.StyleActiveColumnLineStyle4
                            ColumnCustomizationOutlineSizeB3 = My.Settings.StyleActiveColumnLineSize4

                    End Select

                End If

                '---------------------------------------------------------
                'Back 4 ANALYSIS
                '---------------------------------------------------------
                If Back4 <> "" Then

                    Select Case FormatBack4

                        Case 0
                            ColumnCustomizationColorB4 = My.Settings.StyleActiveColumnFillColor1
                            ColumnCustomizationPatternB4 = My.Settings.StyleActiveColumnFillPattern1
                            ColumnCustomizationOutlineColorB4 = My.Settings.StyleActiveColumnLineColor1
                            ColumnCustomizationOutlinePatternB4 = My.Settings.StyleActiveColumnLinePattern1
                            ColumnCustomizationOutlineStyleB4 = My.Settings.StyleActiveColumnLineStyle1
                            ColumnCustomizationOutlineSizeB4 = My.Settings.StyleActiveColumnLineSize1

                        Case 1
                            ColumnCustomizationColorB4 = My.Settings.StyleActiveColumnFillColor2
                            ColumnCustomizationPatternB4 = My.Settings.StyleActiveColumnFillPattern2
                            ColumnCustomizationOutlineColorB4 = My.Settings.StyleActiveColumnLineColor2
                            ColumnCustomizationOutlinePatternB4 = My.Settings.StyleActiveColumnLinePattern2
                            ColumnCustomizationOutlineStyleB4 = My.Settings.StyleActiveColumnLineStyle2
                            ColumnCustomizationOutlineSizeB4 = My.Settings.StyleActiveColumnLineSize2

                        Case 2
                            ColumnCustomizationColorB4 = My.Settings.StyleActiveColumnFillColor3
                            ColumnCustomizationPatternB4 = My.Settings.StyleActiveColumnFillPattern3
                            ColumnCustomizationOutlineColorB4 = My.Settings.StyleActiveColumnLineColor3
                            ColumnCustomizationOutlinePatternB4 = My.Settings.StyleActiveColumnLinePattern3
                            ColumnCustomizationOutlineStyleB4 = My.Settings.StyleActiveColumnLineStyle3
                            ColumnCustomizationOutlineSizeB4 = My.Settings.StyleActiveColumnLineSize3

                        Case 3
                            ColumnCustomizationColorB4 = My.Settings.StyleActiveColumnFillColor4
                            ColumnCustomizationPatternB4 = My.Settings.StyleActiveColumnFillPattern4
                            ColumnCustomizationOutlineColorB4 = My.Settings.StyleActiveColumnLineColor4
                            ColumnCustomizationOutlinePatternB4 = My.Settings.StyleActiveColumnLinePattern4
                            ColumnCustomizationOutlineStyleB4 = My.Settings.StyleActiveColumnLineStyle4
                            ColumnCustomizationOutlineSizeB4 = My.Settings.StyleActiveColumnLineSize4

                    End Select

                End If

                Dim ColumnPatternB1Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPatternB1)
                Dim ColumnPatternB2Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPatternB2)
                Dim ColumnPatternB3Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPatternB3)
                Dim ColumnPatternB4Highlight1 As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(ColumnCustomizationPatternB4)

                Dim ColumnLineB1Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePatternB1)
                Dim ColumnLineB2Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePatternB2)
                Dim ColumnLineB3Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePatternB3)
                Dim ColumnLineB4Highlight1 As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ColumnCustomizationOutlinePatternB4)

                Dim ColumnDashB1Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyleB1)
                Dim ColumnDashB2Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyleB2)
                Dim ColumnDashB3Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyleB3)
                Dim ColumnDashB4Highlight1 As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ColumnCustomizationOutlineStyleB4)

                ' One-element arrays make Names.Add store each front style as an array constant
                ' with a single text entry.
                Dim ColumnF1NameInside(0) As String
                Dim ColumnF2NameInside(0) As String
                Dim ColumnF3NameInside(0) As String
                Dim ColumnF4NameInside(0) As String

                If Front1 <> "" Then

                    ' Front1's style is one pipe-joined string in a one-element array name.
                    ' The fields are a leading 0, then fill ARGB, fill pattern, outline ARGB,
                    ' outline pattern, outline style and outline size. Example: an opaque red
                    ' fill with a black outline gives "0|-65536|0|-16777216|0|0|0.75". The
                    ' Front2..Front4 strings below omit the leading 0, so they have six fields
                    ' where this one has seven. The size is a Double converted with the
                    ' current culture, so its decimal separator follows the user's locale.
                    ColumnF1NameInside(0) = "0|" & ColumnCustomizationColor.ToArgb & "|" & ColumnCustomizationPattern & "|" & ColumnCustomizationOutlineColor.ToArgb & "|" & ColumnCustomizationOutlinePattern & "|" & ColumnCustomizationOutlineStyle & "|" & ColumnCustomizationOutlineSize

                    ColumnF1Style = names.Add(ColumnStyleF1Highlight1Name, ColumnF1NameInside, langCalcSheetNamesVisible)

                    ' Column +31 gets a seven-field entry of zeros, shaped like the Front1
                    ' string, for each front row. The loop runs from i = 0, so it covers rows
                    ' beginNew to beginNew+FCount-1, starting on the BEG label row.
                    For i As Integer = 0 To FCount - 1
                        ' columnB1DL4Letter is offset +31. Each of its rows gets the same
                        ' seven-field zero text, written as a value rather than a formula.
                        cellCalc = wsCalc.Range(columnB1DL4Letter & (beginNew + i))
                        cellCalc.Value = "0|0|0|0|0|0|0"
                        cellCalc = Nothing
                    Next

                End If

                If Front2 <> "" Then

                    ' Example: an opaque blue fill with a black outline, fill pattern 0, outline
                    ' pattern 0, outline style 0 and size 1 gives "-16776961|0|-16777216|0|0|1".
                    ColumnF2NameInside(0) = ColumnCustomizationColor2.ToArgb & "|" & ColumnCustomizationPattern2 & "|" & ColumnCustomizationOutlineColor2.ToArgb & "|" & ColumnCustomizationOutlinePattern2 & "|" & ColumnCustomizationOutlineStyle2 & "|" & ColumnCustomizationOutlineSize2

                    ColumnF2Style = names.Add(ColumnStyleF2Highlight1Name, ColumnF2NameInside, langCalcSheetNamesVisible)

                End If

                If Front3 <> "" Then

                    ColumnF3NameInside(0) = ColumnCustomizationColor3.ToArgb & "|" & ColumnCustomizationPattern3 & "|" & ColumnCustomizationOutlineColor3.ToArgb & "|" & ColumnCustomizationOutlinePattern3 & "|" & ColumnCustomizationOutlineStyle3 & "|" & ColumnCustomizationOutlineSize3

                    ColumnF3Style = names.Add(ColumnStyleF3Highlight1Name, ColumnF3NameInside, langCalcSheetNamesVisible)

                End If

                If Front4 <> "" Then

                    ColumnF4NameInside(0) = ColumnCustomizationColor4.ToArgb & "|" & ColumnCustomizationPattern4 & "|" & ColumnCustomizationOutlineColor4.ToArgb & "|" & ColumnCustomizationOutlinePattern4 & "|" & ColumnCustomizationOutlineStyle4 & "|" & ColumnCustomizationOutlineSize4

                    ColumnF4Style = names.Add(ColumnStyleF4Highlight1Name, ColumnF4NameInside, langCalcSheetNamesVisible)

                End If

                ' Back styles are stored per point: each array has one entry per input cell,
                ' all holding the same value, and becomes an array-constant name. Each array
                ' becomes a name only inside its slot's check, so an empty slot never yields a
                ' name.
                Dim ColumnBHighlightInside(BCount - 1) As Integer

                Dim ColumnB1ColorInside(B1Count - 1) As Integer
                Dim ColumnB1PatternInside(B1Count - 1) As Integer
                Dim ColumnB1LineColorInside(B1Count - 1) As Integer
                Dim ColumnB1LinePatternInside(B1Count - 1) As Integer
                Dim ColumnB1LineStyleInside(B1Count - 1) As Integer

                Dim ColumnB2ColorInside(B2Count - 1) As Integer
                Dim ColumnB2PatternInside(B2Count - 1) As Integer
                Dim ColumnB2LineColorInside(B2Count - 1) As Integer
                Dim ColumnB2LinePatternInside(B2Count - 1) As Integer
                Dim ColumnB2LineStyleInside(B2Count - 1) As Integer

                Dim ColumnB3ColorInside(B3Count - 1) As Integer
                Dim ColumnB3PatternInside(B3Count - 1) As Integer
                Dim ColumnB3LineColorInside(B3Count - 1) As Integer
                Dim ColumnB3LinePatternInside(B3Count - 1) As Integer
                Dim ColumnB3LineStyleInside(B3Count - 1) As Integer

                Dim ColumnB4ColorInside(B4Count - 1) As Integer
                Dim ColumnB4PatternInside(B4Count - 1) As Integer
                Dim ColumnB4LineColorInside(B4Count - 1) As Integer
                Dim ColumnB4LinePatternInside(B4Count - 1) As Integer
                Dim ColumnB4LineStyleInside(B4Count - 1) As Integer

                If includesBack = True Then

                    For i As Integer = 0 To BCount - 1
                        ' Zero is already the Integer default; the loop sets it explicitly on all
                        ' BCount entries.
                        ColumnBHighlightInside(i) = 0
                    Next

                    ' The highlight array is sized by BCount, the longest back input, not by any
                    ' one slot. It is attached to Back1's name whichever back slots are filled.
                    ColumnBHighlightStyle = names.Add(ColumnStyleB1HighlightName, ColumnBHighlightInside, langCalcSheetNamesVisible)

                    '****************************************************************
                    'CREATING COLUMNS FOR PLOTTING NAMES
                    '****************************************************************

                    If Back1 <> "" Then

                        ' Colours go in as ARGB integers; patterns and styles go in as the raw
                        ' settings integers, not the Mso values translated above.
                        For i As Integer = 0 To B1Count - 1
                            ' Example: a red Back1 fill, with ToArgb -65536, and B1Count 4 give
                            ' {-65536,-65536,-65536,-65536} for the Back1 fill-colour name.
                            ColumnB1ColorInside(i) = ColumnCustomizationColorB1.ToArgb
                            ColumnB1PatternInside(i) = ColumnCustomizationPatternB1
                            ColumnB1LineColorInside(i) = ColumnCustomizationOutlineColorB1.ToArgb
                            ColumnB1LinePatternInside(i) = ColumnCustomizationOutlinePatternB1
                            ColumnB1LineStyleInside(i) = ColumnCustomizationOutlineStyleB1
                        Next

                        ' Each Names.Add here turns one Integer array into an array constant, with
                        ' one entry per Back1 input cell.
                        ColumnB1Style = names.Add(ColumnStyleB1Highlight1Name, ColumnB1ColorInside, langCalcSheetNamesVisible)
                        ColumnB1PatternStyle = names.Add(ColumnStyleB1Highlight1NamePattern, ColumnB1PatternInside, langCalcSheetNamesVisible)
                        ColumnB1LineColorStyle = names.Add(ColumnStyleBB1Highlight1NameClr, ColumnB1LineColorInside, langCalcSheetNamesVisible)
                        ColumnB1LinePatternStyle = names.Add(ColumnStyleBB1Highlight1NameLP, ColumnB1LinePatternInside, langCalcSheetNamesVisible)
                        ColumnB1DashStyle = names.Add(ColumnStyleBB1Highlight1NameLS, ColumnB1LineStyleInside, langCalcSheetNamesVisible)

                    End If

                    If Back2 <> "" Then

                        For i As Integer = 0 To B2Count - 1
                            ColumnB2ColorInside(i) = ColumnCustomizationColorB2.ToArgb
                            ColumnB2PatternInside(i) = ColumnCustomizationPatternB2
                            ColumnB2LineColorInside(i) = ColumnCustomizationOutlineColorB2.ToArgb
                            ColumnB2LinePatternInside(i) = ColumnCustomizationOutlinePatternB2
                            ColumnB2LineStyleInside(i) = ColumnCustomizationOutlineStyleB2
                        Next

                        ColumnB2Style = names.Add(ColumnStyleB2Highlight1Name, ColumnB2ColorInside, langCalcSheetNamesVisible)
                        ColumnB2PatternStyle = names.Add(ColumnStyleB2Highlight1NamePattern, ColumnB2PatternInside, langCalcSheetNamesVisible)
                        ColumnB2LineColorStyle = names.Add(ColumnStyleBB2Highlight1NameClr, ColumnB2LineColorInside, langCalcSheetNamesVisible)
                        ColumnB2LinePatternStyle = names.Add(ColumnStyleBB2Highlight1NameLP, ColumnB2LinePatternInside, langCalcSheetNamesVisible)
                        ColumnB2DashStyle = names.Add(ColumnStyleBB2Highlight1NameLS, ColumnB2LineStyleInside, langCalcSheetNamesVisible)

                    End If

                    If Back3 <> "" Then

                        For i As Integer = 0 To B3Count - 1
                            ColumnB3ColorInside(i) = ColumnCustomizationColorB3.ToArgb
                            ColumnB3PatternInside(i) = ColumnCustomizationPatternB3
                            ColumnB3LineColorInside(i) = ColumnCustomizationOutlineColorB3.ToArgb
                            ColumnB3LinePatternInside(i) = ColumnCustomizationOutlinePatternB3
                            ColumnB3LineStyleInside(i) = ColumnCustomizationOutlineStyleB3
                        Next

                        ColumnB3Style = names.Add(ColumnStyleB3Highlight1Name, ColumnB3ColorInside, langCalcSheetNamesVisible)
                        ColumnB3PatternStyle = names.Add(ColumnStyleB3Highlight1NamePattern, ColumnB3PatternInside, langCalcSheetNamesVisible)
                        ColumnB3LineColorStyle = names.Add(ColumnStyleBB3Highlight1NameClr, ColumnB3LineColorInside, langCalcSheetNamesVisible)
                        ColumnB3LinePatternStyle = names.Add(ColumnStyleBB3Highlight1NameLP, ColumnB3LinePatternInside, langCalcSheetNamesVisible)
                        ColumnB3DashStyle = names.Add(ColumnStyleBB3Highlight1NameLS, ColumnB3LineStyleInside, langCalcSheetNamesVisible)

                    End If

                    If Back4 <> "" Then

                        For i As Integer = 0 To B4Count - 1
                            ColumnB4ColorInside(i) = ColumnCustomizationColorB4.ToArgb
                            ColumnB4PatternInside(i) = ColumnCustomizationPatternB4
                            ColumnB4LineColorInside(i) = ColumnCustomizationOutlineColorB4.ToArgb
                            ColumnB4LinePatternInside(i) = ColumnCustomizationOutlinePatternB4
                            ColumnB4LineStyleInside(i) = ColumnCustomizationOutlineStyleB4
                        Next

                        ColumnB4Style = names.Add(ColumnStyleB4Highlight1Name, ColumnB4ColorInside, langCalcSheetNamesVisible)
                        ColumnB4PatternStyle = names.Add(ColumnStyleB4Highlight1NamePattern, ColumnB4PatternInside, langCalcSheetNamesVisible)
                        ColumnB4LineColorStyle = names.Add(ColumnStyleBB4Highlight1NameClr, ColumnB4LineColorInside, langCalcSheetNamesVisible)
                        ColumnB4LinePatternStyle = names.Add(ColumnStyleBB4Highlight1NameLP, ColumnB4LinePatternInside, langCalcSheetNamesVisible)
                        ColumnB4DashStyle = names.Add(ColumnStyleBB4Highlight1NameLS, ColumnB4LineStyleInside, langCalcSheetNamesVisible)

                    End If

                End If

                ' NCount*25 is passed as the chart's width, since ChartObjects.Add takes Left,
                ' Top, Width, Height; the height comes from the language setting. Example: 12
                ' rows give a chart 300 points wide.
                Dim ChartCustomizationHeight As Long = NCount * 25

                '****************************************************************
                'CREATING COLUMN CHART
                '****************************************************************
                xs = sourceSheet.Shapes

                oChtObjs = sourceSheet.ChartObjects
                ' Example: with Dest's top-left corner 96 points from the left and 45 from the
                ' top, and NCount 12, the chart object is 300 points wide at that corner and
                ' langChtHeight points tall. With NCount 0 the width is 0.
                oChtObj = oChtObjs.Add(rangeToPlot.Left, rangeToPlot.Top, ChartCustomizationHeight, langChtHeight)

                oChart = oChtObj.Chart

                ' This is only the starting type. Each series later sets its own type, so column
                ' and scatter series coexist in one chart.
                oChart.ChartType = Excel.XlChartType.xlColumnClustered

                ' xlMove makes the chart travel with the cells under its top-left corner, but
                ' keeps its size when those rows or columns are resized.
                oChtObj.Placement = Excel.XlPlacement.xlMove

                Dim name As String = ""

                ' A 1x1 rectangle with no fill or line carries the chart id and the layer
                ' count in its name: #2S with back data, #1S without.
                If includesBack = True Then
                    name = VELBENO_Language.PrefixCht & "_" & chtID & "_SMARTCOLUMN#2S"
                Else
                    name = VELBENO_Language.PrefixCht & "_" & chtID & "_SMARTCOLUMN#1S"
                End If

                xSH = oChart.Shapes
                ' The rectangle is added to the chart's own Shapes, not the sheet's, so it moves,
                ' and is removed, together with the chart.
                dXShape = xSH.AddShape(MsoAutoShapeType.msoShapeRectangle, 1, 1, 1, 1)
                dXShape.Fill.Visible = MsoTriState.msoFalse
                dXShape.Line.Visible = MsoTriState.msoFalse
                ' The shape name differs from the chart-object name only by the #1S or #2S suffix,
                ' so the chart id can be read back from the shape.
                dXShape.Name = name

                ' PlotVisibleOnly False keeps series plotting when their cells are in hidden
                ' rows or columns.
                oChart.PlotVisibleOnly = False

                serCol = oChart.SeriesCollection
                ' serCount records the series the new chart already holds before any are added
                ' here. They are deleted near the end, after all of this method's series
                ' exist. That deletion relies on every series added here being appended after
                ' them.
                Dim serCount As Integer = serCol.Count

                '*********************************************************
                'FORMATTING COLORED SERIES
                '*********************************************************

                If includesBack Then

                    If Back1 <> "" Then

                        ' Back1's series is added before BackBlank and before any front series.
                        ' Within the primary column group, it is therefore the first series and
                        ' BackBlank the second.
                        serBlack = serCol.NewSeries

                        With serBlack
                            ' The values string is a sheet-qualified reference to a workbook-level
                            ' name. If ws held a sheet-level name with the same text, Excel would
                            ' resolve the reference to that sheet-level name instead.
                            .Values = Rg1IndexB
                            If includesAxis Then
                                ' XValues are set only when an axis range is given. Without one,
                                ' Excel numbers the categories 1, 2, 3 and so on, the same
                                ' positions the label x values use.
                                .XValues = Rg1IndexAX
                            End If
                            ' Series names are fixed English strings. They do not depend on the
                            ' language settings and are the same for every chart.
                            .Name = "Back1"
                            .ChartType = Excel.XlChartType.xlColumnClustered
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End With

                        With serBlack

                            ' Pattern 0 is a solid fill in the saved colour. Pattern 1 is a
                            ' white fill, leaving the outline to carry the colour. Any other
                            ' value is a pattern in the saved colour on a white background.
                            ' The outline is set the same way in all three cases.
                            Select Case ColumnCustomizationPatternB1

                                Case 0
                                    .Format.Line.Visible = MsoTriState.msoTrue
                                    ' RGB() rebuilds the colour from R, G and B only; the
                                    ' saved colour's alpha is not applied.
                                    .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColorB1.R, ColumnCustomizationOutlineColorB1.G, ColumnCustomizationOutlineColorB1.B)
                                    .Format.Line.DashStyle = ColumnLineB1Highlight1
                                    .Format.Line.Style = ColumnDashB1Highlight1
                                    .Format.Line.Weight = ColumnCustomizationOutlineSizeB1
                                    .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColorB1.R, ColumnCustomizationColorB1.G, ColumnCustomizationColorB1.B)

                                Case 1
                                    .Format.Line.Visible = MsoTriState.msoTrue
                                    .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColorB1.R, ColumnCustomizationOutlineColorB1.G, ColumnCustomizationOutlineColorB1.B)
                                    .Format.Line.DashStyle = ColumnLineB1Highlight1
                                    .Format.Line.Style = ColumnDashB1Highlight1
                                    .Format.Line.Weight = ColumnCustomizationOutlineSizeB1
                                    .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)

                                Case Else
                                    .Format.Line.Visible = MsoTriState.msoTrue
                                    .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColorB1.R, ColumnCustomizationOutlineColorB1.G, ColumnCustomizationOutlineColorB1.B)
                                    .Format.Line.DashStyle = ColumnLineB1Highlight1
                                    .Format.Line.Style = ColumnDashB1Highlight1
                                    .Format.Line.Weight = ColumnCustomizationOutlineSizeB1
                                    ' Patterned is called before the colours are set, so the
                                    ' pattern is already in place when the back colour becomes
                                    ' white and the fore colour becomes the saved fill.
                                    .Format.Fill.Patterned(ColumnPatternB1Highlight1)
                                    .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                    .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColorB1.R, ColumnCustomizationColorB1.G, ColumnCustomizationColorB1.B)

                            End Select

                        End With

                    End If

                    '---------------------------------------------------------
                    'BLANK
                    '---------------------------------------------------------

                    serBlank = serCol.NewSeries
                    ' BackBlank repeats Back1's values with no fill and no line. It takes a
                    ' second slot in the primary cluster, so Back1 is drawn as one of two
                    ' partly overlapping bars rather than alone in the category.
                    serBlank.Values = Rg1IndexB

                    serBlank.Name = "BackBlank"
                    serBlank.ChartType = Excel.XlChartType.xlColumnClustered
                    serBlank.AxisGroup = Excel.XlAxisGroup.xlPrimary

                    With serBlank
                        .Format.Line.Visible = MsoTriState.msoFalse
                        .Format.Fill.Visible = MsoTriState.msoFalse
                    End With

                End If

                If Front1 <> "" Then

                    '---------------------------------------------------------
                    'INSERTING THE DATA SERIES
                    '---------------------------------------------------------

                    ser1 = serCol.NewSeries

                    With ser1
                        .Values = Rg1IndexF
                        If includesAxis Then
                            ' Each column series that gets XValues receives the same axis
                            ' reference, so all of them share one set of category labels.
                            .XValues = Rg1IndexAX
                        End If
                        .Name = "Front1"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        ' With back data, the fronts go to the secondary group, which Excel
                        ' draws over the primary one. Front columns then sit in front of the
                        ' back column, and each group keeps its own gap and overlap. Without
                        ' back data, every series stays primary.
                        If includesBack = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With

                    With ser1

                        Select Case ColumnCustomizationPattern

                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor.R, ColumnCustomizationOutlineColor.G, ColumnCustomizationOutlineColor.B)
                                .Format.Line.DashStyle = ColumnLineF1Highlight1
                                .Format.Line.Style = ColumnDashF1Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor.R, ColumnCustomizationColor.G, ColumnCustomizationColor.B)

                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor.R, ColumnCustomizationOutlineColor.G, ColumnCustomizationOutlineColor.B)
                                .Format.Line.DashStyle = ColumnLineF1Highlight1
                                .Format.Line.Style = ColumnDashF1Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)

                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor.R, ColumnCustomizationOutlineColor.G, ColumnCustomizationOutlineColor.B)
                                .Format.Line.DashStyle = ColumnLineF1Highlight1
                                .Format.Line.Style = ColumnDashF1Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize
                                .Format.Fill.Patterned(ColumnPatternF1Highlight1)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor.R, ColumnCustomizationColor.G, ColumnCustomizationColor.B)

                        End Select

                    End With

                End If

                If Front2 <> "" Then

                    '---------------------------------------------------------
                    'INSERTING THE DATA SERIES
                    '---------------------------------------------------------

                    ser1Highlight2 = serCol.NewSeries

                    With ser1Highlight2
                        .Values = Rg2IndexF
                        If includesAxis Then
                            .XValues = Rg1IndexAX
                        End If
                        .Name = "Front2"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        If includesBack = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With

                    With ser1Highlight2

                        Select Case ColumnCustomizationPattern2

                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor2.R, ColumnCustomizationOutlineColor2.G, ColumnCustomizationOutlineColor2.B)
                                .Format.Line.DashStyle = ColumnLineF2Highlight1
                                .Format.Line.Style = ColumnDashF2Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize2
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor2.R, ColumnCustomizationColor2.G, ColumnCustomizationColor2.B)

                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor2.R, ColumnCustomizationOutlineColor2.G, ColumnCustomizationOutlineColor2.B)
                                .Format.Line.DashStyle = ColumnLineF2Highlight1
                                .Format.Line.Style = ColumnDashF2Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize2
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)

                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor2.R, ColumnCustomizationOutlineColor2.G, ColumnCustomizationOutlineColor2.B)
                                .Format.Line.DashStyle = ColumnLineF2Highlight1
                                .Format.Line.Style = ColumnDashF2Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize2
                                .Format.Fill.Patterned(ColumnPatternF2Highlight1)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor2.R, ColumnCustomizationColor2.G, ColumnCustomizationColor2.B)

                        End Select

                    End With

                End If

                If Front3 <> "" Then

                    '---------------------------------------------------------
                    'INSERTING THE DATA SERIES
                    '---------------------------------------------------------

                    ser1Highlight3 = serCol.NewSeries

                    With ser1Highlight3
                        .Values = Rg3IndexF
                        If includesAxis Then
                            .XValues = Rg1IndexAX
                        End If
                        .Name = "Front3"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        If includesBack = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With

                    With ser1Highlight3

                        Select Case ColumnCustomizationPattern3

                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor3.R, ColumnCustomizationOutlineColor3.G, ColumnCustomizationOutlineColor3.B)
                                .Format.Line.DashStyle = ColumnLineF3Highlight1
                                .Format.Line.Style = ColumnDashF3Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize3
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor3.R, ColumnCustomizationColor3.G, ColumnCustomizationColor3.B)

                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor3.R, ColumnCustomizationOutlineColor3.G, ColumnCustomizationOutlineColor3.B)
                                .Format.Line.DashStyle = ColumnLineF3Highlight1
                                .Format.Line.Style = ColumnDashF3Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize3
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)

                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor3.R, ColumnCustomizationOutlineColor3.G, ColumnCustomizationOutlineColor3.B)
                                .Format.Line.DashStyle = ColumnLineF3Highlight1
                                .Format.Line.Style = ColumnDashF3Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize3
                                .Format.Fill.Patterned(ColumnPatternF3Highlight1)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor3.R, ColumnCustomizationColor3.G, ColumnCustomizationColor3.B)

                        End Select

                    End With

                End If

                If Front4 <> "" Then

                    '---------------------------------------------------------
                    'INSERTING THE DATA SERIES
                    '---------------------------------------------------------

                    ser1Highlight4 = serCol.NewSeries

                    With ser1Highlight4
                        .Values = Rg4IndexF
                        If includesAxis Then
                            .XValues = Rg1IndexAX
                        End If
                        .Name = "Front4"
                        .ChartType = Excel.XlChartType.xlColumnClustered
                        If includesBack = True Then
                            .AxisGroup = Excel.XlAxisGroup.xlSecondary
                        Else
                            .AxisGroup = Excel.XlAxisGroup.xlPrimary
                        End If
                    End With

                    With ser1Highlight4

                        Select Case ColumnCustomizationPattern4

                            Case 0
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor4.R, ColumnCustomizationOutlineColor4.G, ColumnCustomizationOutlineColor4.B)
                                .Format.Line.DashStyle = ColumnLineF4Highlight1
                                .Format.Line.Style = ColumnDashF4Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize4
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor4.R, ColumnCustomizationColor4.G, ColumnCustomizationColor4.B)

                            Case 1
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor4.R, ColumnCustomizationOutlineColor4.G, ColumnCustomizationOutlineColor4.B)
                                .Format.Line.DashStyle = ColumnLineF4Highlight1
                                .Format.Line.Style = ColumnDashF4Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize4
                                .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)

                            Case Else
                                .Format.Line.Visible = MsoTriState.msoTrue
                                .Format.Line.ForeColor.RGB = RGB(ColumnCustomizationOutlineColor4.R, ColumnCustomizationOutlineColor4.G, ColumnCustomizationOutlineColor4.B)
                                .Format.Line.DashStyle = ColumnLineF4Highlight1
                                .Format.Line.Style = ColumnDashF4Highlight1
                                .Format.Line.Weight = ColumnCustomizationOutlineSize4
                                .Format.Fill.Patterned(ColumnPatternF4Highlight1)
                                .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                .Format.Fill.ForeColor.RGB = RGB(ColumnCustomizationColor4.R, ColumnCustomizationColor4.G, ColumnCustomizationColor4.B)

                        End Select

                    End With

                End If

                ' The Positioner series has no line, fill or marker; only its effect on the
                ' value scale matters.
                serAxis = serCol.NewSeries
                ' The y values are POSITIONER's two bounds, and the x values are the two zeros in
                ' positionerX.
                serAxis.Values = posRangeSize
                serAxis.XValues = positionerX
                serAxis.Name = "Positioner"
                serAxis.ChartType = Excel.XlChartType.xlXYScatter

                With serAxis
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                End With

                ' This is an invisible scatter series at x = LAB_FRONT_POS, with y from the
                ' above-zero label cells. Only its data labels are seen.
                serBlackAXLabels = serCol.NewSeries
                serBlackAXLabels.Values = ColumnSingleVLFPLRange
                serBlackAXLabels.XValues = ColumnSingleVLRange
                serBlackAXLabels.Name = "Labels front PL"
                serBlackAXLabels.ChartType = Excel.XlChartType.xlXYScatter

                With serBlackAXLabels
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                End With

                serBlackAXLabelsA = serCol.NewSeries
                ' The MN series uses the same x positions as the PL series. Only its y values and
                ' its label position differ.
                serBlackAXLabelsA.Values = ColumnSingleVLFMNRange
                serBlackAXLabelsA.XValues = ColumnSingleVLRange
                serBlackAXLabelsA.Name = "Labels front MN"
                serBlackAXLabelsA.ChartType = Excel.XlChartType.xlXYScatter

                With serBlackAXLabelsA
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                End With

                ' The back label series use the positions shifted by 0.1 to the left, so they
                ' do not cover the front labels.
                If includesBack = True Then
                    serBlackAXLabelsB = serCol.NewSeries
                    serBlackAXLabelsB.Values = ColumnSingleVLBPLRange
                    serBlackAXLabelsB.XValues = ColumnSingleVLIndexB1
                    serBlackAXLabelsB.Name = "Labels back PL"
                    ' The scatter type lets these points sit at fractional x values such as 0.9
                    ' and 1.9, which a column series cannot do.
                    serBlackAXLabelsB.ChartType = Excel.XlChartType.xlXYScatter

                    With serBlackAXLabelsB
                        .Format.Line.Visible = MsoTriState.msoFalse
                        .Format.Fill.Visible = MsoTriState.msoFalse
                        .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                    End With
                End If

                If includesBack = True Then
                    serBlackAXLabelsBA = serCol.NewSeries
                    serBlackAXLabelsBA.Values = ColumnSingleVLBMNRange
                    serBlackAXLabelsBA.XValues = ColumnSingleVLIndexB1
                    serBlackAXLabelsBA.Name = "Labels back MN"
                    serBlackAXLabelsBA.ChartType = Excel.XlChartType.xlXYScatter

                    With serBlackAXLabelsBA
                        .Format.Line.Visible = MsoTriState.msoFalse
                        .Format.Fill.Visible = MsoTriState.msoFalse
                        .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone
                    End With
                End If

                ' This removes the series counted right after the chart was created. Item(1)
                ' is taken each time because indices close up after a delete. The series added
                ' by this method start at index serCount+1 and move down as the earlier ones
                ' go.
                If serCount > 0 Then
                    For j As Integer = 1 To serCount
                        serCollA = serCol.Item(1)
                        serCollA.Delete()
                        serCollA = Nothing
                    Next
                End If

                ' The title is deleted only if present, since ChartTitle on a chart without a
                ' title raises an error.
                With oChart
                    .PlotVisibleOnly = False

                    If oChart.HasTitle Then .ChartTitle.Delete()

                    If oChart.HasLegend Then .HasLegend = False

                End With

                '****************************************************************
                'CHART OBJECT DELETION
                '****************************************************************
                lngCAX = oChart.Axes(, Excel.XlAxisGroup.xlPrimary)

                ' The primary value axis has its gridlines switched off and is deleted. The
                ' zero line is drawn by the Axis series instead.
                serAX = lngCAX._Default(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)

                serAX.HasMajorGridlines = False
                serAX.HasMinorGridlines = False
                ' Deleting the value axis hides its scale and tick labels. The plotted range is
                ' still set by the series, including Positioner.
                serAX.Delete()

                ' An angle of 0 keeps the category tick labels horizontal.
                Dim angleofRot As Integer = 0

                ' The Axis series is a solid black line, 2 points thick, through the
                ' AXISX/AXISY points, so it runs along y = 0 across the whole category span.
                serAX3 = serCol.NewSeries
                ' AXISY supplies the zeros and AXISX the x positions, so every point of the line
                ' lies on y = 0.
                serAX3.Values = rgYValuesRange
                serAX3.XValues = rgXValuesRange

                serAX3.Name = "Axis"
                serAX3.ChartType = Excel.XlChartType.xlXYScatterLines

                With serAX3
                    ' Fill, line and markers are all switched off first, and the line is then
                    ' switched back on. Only the line settings that follow decide how the Axis
                    ' series looks.
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleNone

                    .Format.Line.Visible = MsoTriState.msoTrue
                    .Format.Line.ForeColor.RGB = RGB(0, 0, 0)
                    .Format.Line.Weight = 2
                    .Format.Line.DashStyle = MsoLineDashStyle.msoLineSolid
                    .Format.Line.Style = MsoLineStyle.msoLineSingle
                    .AxisGroup = Excel.XlAxisGroup.xlPrimary
                End With

                ' The category axis keeps no line, but its tick labels use the saved
                ' axis-label font.
                serAX2 = oChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)

                With serAX2

                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .Format.Line.Visible = MsoTriState.msoFalse

                    .TickLabels.Font.Name = My.Settings.StyleActiveFontALabelsFont.Name
                    .TickLabels.Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                    .TickLabels.Font.Bold = My.Settings.StyleActiveFontALabelsFont.Bold
                    .TickLabels.Font.Italic = My.Settings.StyleActiveFontALabelsFont.Italic
                    .TickLabels.Font.Underline = My.Settings.StyleActiveFontALabelsFont.Underline
                    ' The saved Font's Strikeout property is the one mapped to Excel's
                    ' Strikethrough.
                    .TickLabels.Font.Strikethrough = My.Settings.StyleActiveFontALabelsFont.Strikeout
                    .TickLabels.Font.Color = My.Settings.StyleActiveFontALabelsColor
                    .TickLabels.Orientation = angleofRot

                    ' With an axis range, tick labels sit Low, which keeps them at the bottom
                    ' of the plot even when values go below zero. Without one they are hidden,
                    ' and the axis itself is deleted further down.
                    If includesAxis = True Then
                        .TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionLow
                    Else
                        .TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionNone
                    End If

                End With

                ' Front1 must be given. Without it ser1 is Nothing, this line throws, and the
                ' outer Catch deletes the chart. Overlap 100 puts all front series in one
                ' slot. Since the layer formulas leave at most one number per row, each
                ' category shows exactly one front column: the first filled slot.
                grpColumn = ser1.Parent
                ' A gap width of 60 makes the space between categories 60% of a column's width.
                ' With overlap 100 the front slot is one column wide, so each front column takes
                ' 1/1.6, about 62%, of its category.
                grpColumn.GapWidth = 60
                grpColumn.Overlap = 100

                ' Back1 must be given whenever any back slot is; otherwise serBlack is Nothing
                ' and this throws. Overlap 70 makes Back1 and BackBlank overlap partly. Gap 30
                ' sets the space between the back categories.
                If includesBack = True Then
                    grpBars = serBlack.Parent
                    grpBars.GapWidth = 30
                    ' Example: with two series, overlap 70 and gap 30, a category is 2 - 0.7 + 0.3
                    ' = 1.6 column widths, the same as the front group, so back and front columns
                    ' are equally wide. Back1 is first in its cluster, so it is centred 0.15
                    ' column widths, about 0.09 of a category, left of centre, and BackBlank takes
                    ' the right side.
                    grpBars.Overlap = 70
                End If

                '------------------------------------------------------------------
                'DELETING STANDARDS
                '------------------------------------------------------------------
                If oChart.HasLegend = True Then oChart.HasLegend = False

                ' HasAxis is checked before each Axes() call because asking for an axis a
                ' group does not have raises an error. Both value axes are removed, so no
                ' scale is shown. The secondary one exists only when the fronts were moved
                ' there.
                If CBool(oChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)) Then

                    serAX1A = oChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                    serAX1A.Delete()
                    serAX1A = Nothing

                End If

                ' Moving the fronts to the secondary group gives that group its own value axis,
                ' which would show a second scale on the right. Deleting it leaves no scale
                ' visible.
                If CBool(oChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)) Then

                    serAX1A = oChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                    serAX1A.Delete()
                    serAX1A = Nothing

                End If

                ' The primary category axis is kept only when axis labels were given.
                If includesAxis = False Then

                    If CBool(oChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)) Then

                        serAX1A = oChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                        serAX1A.Delete()
                        serAX1A = Nothing

                    End If

                End If

                ' The secondary category axis is always removed; front and back columns share
                ' the primary category positions.
                If CBool(oChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary)) Then

                    serAX1A = oChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary)
                    serAX1A.Delete()
                    serAX1A = Nothing

                End If

                '------------------------------------------------------------------
                'DATA LABELS SECTION INITIAL FORMATS
                '------------------------------------------------------------------

                Dim DLColumnSwitch As Boolean = My.Settings.StyleActiveDataLabelsOutlineCheck
                ' A glow outline is added to the labels only when the saved outline switch is
                ' on; its radius and colour come from the same settings.
                Dim DLColumnSize As Double = My.Settings.StyleActiveDataLabelsOutlineRadius
                ' The saved colour is later applied through RGB(), so only its red, green and blue
                ' parts reach the glow.
                Dim DLColumnColor As System.Drawing.Color = My.Settings.StyleActiveDataLabelsOutlineColor

                ' Label links take the form ='Book'!NAME with the workbook name quoted, so
                ' names with spaces stay valid.
                Dim ValuesLabelFPL As String = "='" & wb.Name.Replace("'", "''") & "'!" & ColumnLabFrontValPLName
                ' An apostrophe in the workbook name is doubled, as Excel requires inside a quoted
                ' name. Example: a book named Team's.xlsx gives ='Team''s.xlsx'! in front of the
                ' label name.
                Dim ValuesLabelFMN As String = "='" & wb.Name.Replace("'", "''") & "'!" & ColumnLabFrontValMNName

                '******************************************************
                'FRONT RANGE - ABOVE ZERO
                '******************************************************
                serBlackAXLabels.HasDataLabels = True
                serBlackAXLabels.HasLeaderLines = False

                ' DataLabels() returns the collection covering every point of the series, so the
                ' settings below apply to all of its labels at once.
                labelCommonFormat = serBlackAXLabels.DataLabels()
                ' ShowRange with ShowValue off makes each label show the text of its cell in
                ' LAB_FRONT_VAL_PL instead of the plotted y value. So the CHOOSE rule decides
                ' which points get text. The y values come from the same cells, which puts
                ' each label at the top of its column.
                labelCommonFormat.ShowRange = True
                labelCommonFormat.ShowValue = False
                labelCommonFormat.ShowCategoryName = False

                ' The range field links the labels to the LAB_FRONT_VAL_PL cells through the
                ' workbook-qualified name. The label text then follows the formula results
                ' whenever they recalculate.
                labelCommonFormat.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, ValuesLabelFPL, 0)

                ' The label shows the cell's displayed text, so this number format sets it:
                ' 1234.6 shows as 1,235 and -1234.6 as -1,235. Cells holding "" give empty
                ' labels.
                cellCalc = ColumnLabFrontValPL.RefersToRange
                cellCalc.NumberFormat = "#,##0;-#,##0"
                cellCalc = Nothing

                With labelCommonFormat
                    ' Every label series gets the same saved data-label font and colour, so front
                    ' and back labels look alike.
                    .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                    .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                    .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                    .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                    .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                    .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                    .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                    If DLColumnSwitch Then
                        With .Format.TextFrame2.TextRange.Font.Glow
                            .Color.RGB = RGB(DLColumnColor.R, DLColumnColor.G, DLColumnColor.B)
                            ' Transparency 0 makes the glow fully opaque.
                            .Transparency = 0
                            .Radius = DLColumnSize
                        End With
                    End If

                    ' Non-negative values are labelled Above and negative ones Below, so each
                    ' label sits beyond its column's end.
                    .Position = Excel.XlDataLabelPosition.xlLabelPositionAbove

                    .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                    ' No word wrap plus shape-to-text autosize keep each number on one line.
                    .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText

                End With

                labelCommonFormat = Nothing

                '******************************************************
                'FRONT RANGE - BELOW ZERO
                '******************************************************
                serBlackAXLabelsA.HasDataLabels = True
                serBlackAXLabelsA.HasLeaderLines = False

                labelCommonFormat = serBlackAXLabelsA.DataLabels()
                labelCommonFormat.ShowRange = True
                labelCommonFormat.ShowValue = False
                labelCommonFormat.ShowCategoryName = False

                labelCommonFormat.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, ValuesLabelFMN, 0)

                cellCalc = ColumnLabFrontValMN.RefersToRange
                cellCalc.NumberFormat = "#,##0;-#,##0"
                cellCalc = Nothing

                With labelCommonFormat
                    .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                    .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                    .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                    .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                    .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                    .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                    .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                    If DLColumnSwitch Then
                        With .Format.TextFrame2.TextRange.Font.Glow
                            .Color.RGB = RGB(DLColumnColor.R, DLColumnColor.G, DLColumnColor.B)
                            .Transparency = 0
                            .Radius = DLColumnSize
                        End With
                    End If

                    ' Below puts negative labels under the ends of their columns, in the room that
                    ' the Positioner leaves below the lowest value.
                    .Position = Excel.XlDataLabelPosition.xlLabelPositionBelow

                    .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                    .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText

                End With

                labelCommonFormat = Nothing

                If includesBack Then

                    Dim ValuesLabelBPL As String = "='" & wb.Name.Replace("'", "''") & "'!" & ColumnLabBackValPLName
                    Dim ValuesLabelBMN As String = "='" & wb.Name.Replace("'", "''") & "'!" & ColumnLabBackValMNName

                    '******************************************************
                    'BACK RANGE - ABOVE ZERO
                    '******************************************************
                    serBlackAXLabelsB.HasDataLabels = True
                    serBlackAXLabelsB.HasLeaderLines = False

                    labelCommonFormat = serBlackAXLabelsB.DataLabels()
                    labelCommonFormat.ShowRange = True
                    labelCommonFormat.ShowValue = False
                    labelCommonFormat.ShowCategoryName = False

                    labelCommonFormat.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, ValuesLabelBPL, 0)

                    cellCalc = ColumnLabBackValPL.RefersToRange
                    cellCalc.NumberFormat = "#,##0;-#,##0"
                    cellCalc = Nothing

                    With labelCommonFormat
                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                        If DLColumnSwitch Then
                            With .Format.TextFrame2.TextRange.Font.Glow
                                .Color.RGB = RGB(DLColumnColor.R, DLColumnColor.G, DLColumnColor.B)
                                .Transparency = 0
                                .Radius = DLColumnSize
                            End With
                        End If

                        ' Back labels at or above zero use the Above position, as the front ones
                        ' do. Only their x positions differ.
                        .Position = Excel.XlDataLabelPosition.xlLabelPositionAbove

                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText

                    End With

                    labelCommonFormat = Nothing

                    '******************************************************
                    'BACK RANGE - BELOW ZERO
                    '******************************************************
                    serBlackAXLabelsBA.HasDataLabels = True
                    serBlackAXLabelsBA.HasLeaderLines = False

                    labelCommonFormat = serBlackAXLabelsBA.DataLabels()
                    labelCommonFormat.ShowRange = True
                    labelCommonFormat.ShowValue = False
                    labelCommonFormat.ShowCategoryName = False

                    labelCommonFormat.Format.TextFrame2.TextRange.InsertChartField(MsoChartFieldType.msoChartFieldRange, ValuesLabelBMN, 0)

                    cellCalc = ColumnLabBackValMN.RefersToRange
                    cellCalc.NumberFormat = "#,##0;-#,##0"
                    cellCalc = Nothing

                    With labelCommonFormat
                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                        If DLColumnSwitch Then
                            With .Format.TextFrame2.TextRange.Font.Glow
                                .Color.RGB = RGB(DLColumnColor.R, DLColumnColor.G, DLColumnColor.B)
                                .Transparency = 0
                                .Radius = DLColumnSize
                            End With
                        End If

                        .Position = Excel.XlDataLabelPosition.xlLabelPositionBelow

                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText

                    End With

                    labelCommonFormat = Nothing

                End If

                '------------------------------------------------------------------
                'POSITIONING PLOT AREA AND CHART AREA PROPERLY
                '------------------------------------------------------------------
                plotAreaCustom = oChart.PlotArea
                chtAreaCustom = oChart.ChartArea

                ' The plot and chart areas have no fill and no line, so the chart shows only
                ' columns, labels and the zero line over the sheet.
                plotAreaCustom.Format.Fill.Visible = MsoTriState.msoFalse
                plotAreaCustom.Format.Line.Visible = MsoTriState.msoFalse
                chtAreaCustom.Format.Fill.Visible = MsoTriState.msoFalse
                chtAreaCustom.Format.Line.Visible = MsoTriState.msoFalse

                ' The plot area is asked to start just outside the chart area's top-left
                ' corner at twice its size, so the plot takes as much of the chart object as
                ' Excel allows.
                With plotAreaCustom
                    .Select()
                    .Left = -10
                    .Top = -10

                    .Width = chtAreaCustom.Width * 2
                    .Height = chtAreaCustom.Height * 2
                End With

                ' The user is returned to Dest. Failures here only affect selection, so they
                ' are ignored.
                Try
                    sourceSheet.Activate()

                    rangeToPlot.Select()

                Catch ex As Exception

                End Try

            Catch ex As Exception

                ' The error is logged before the message box is shown, so the log entry exists
                ' even if the message or the cleanup then fails.
                Log.Error(ex, "Error during column chart creation (inside sub)")

                Try

                    ' The user is told first; the chart object is then deleted if a chart was
                    ' created.
                    MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    If Not IsNothing(oChart) Then
                        ' A chart's Parent is its ChartObject, and that container is what is
                        ' deleted to remove the embedded chart from the sheet.
                        oChtObjsRANGE = oChart.Parent
                        oChtObjsRANGE.Delete()

                        ' The fallback runs only after the chart object's delete has returned. If
                        ' that delete throws, control goes straight to the inner Catch and the
                        ' fallback is skipped.
                        EngineSheetFallbackDelete()

                    End If

                Catch exdelete As Exception

                    ' A failure during cleanup is only logged, because the user has already seen
                    ' the error message.
                    Log.Error(exdelete, "Inner error while deleting column chart due to exception being thrown during creation procedure.")

                Finally
                    ' Released in Finally, so the reference taken for deletion is dropped
                    ' whether or not the delete succeeded.
                    VELBENO_COM.Release(oChtObjsRANGE)

                End Try

            Finally

                ' Every COM reference declared at the top is released here, whether or not it
                ' was assigned; many stay Nothing when a slot was empty. VELBENO_COM.Clean runs
                ' last.
                VELBENO_COM.Release(ColumnAXCheck)
                VELBENO_COM.Release(labelCommon)
                VELBENO_COM.Release(sourceSheet)
                VELBENO_COM.Release(chtAreaCustom)
                VELBENO_COM.Release(plotAreaCustom)
                VELBENO_COM.Release(labelCommonFormat)
                VELBENO_COM.Release(grpBars)
                VELBENO_COM.Release(grpColumn)
                VELBENO_COM.Release(serAX1A)
                VELBENO_COM.Release(serAX2B)
                VELBENO_COM.Release(serAXThing)
                VELBENO_COM.Release(serAX2)
                VELBENO_COM.Release(serAX3)
                VELBENO_COM.Release(serAX)
                VELBENO_COM.Release(lngCAX)
                VELBENO_COM.Release(serBlackAXLabels)
                VELBENO_COM.Release(serBlackAXLabelsA)
                VELBENO_COM.Release(serBlackAXLabelsB)
                VELBENO_COM.Release(serBlackAXLabelsBA)
                VELBENO_COM.Release(serAxis)
                VELBENO_COM.Release(ser1Highlight4)
                VELBENO_COM.Release(ser1Highlight3)
                VELBENO_COM.Release(ser1Highlight2)
                VELBENO_COM.Release(ser1)
                VELBENO_COM.Release(serBlackHighlight2)
                VELBENO_COM.Release(serBlackThing)
                VELBENO_COM.Release(serBlank)
                VELBENO_COM.Release(serBlack)
                VELBENO_COM.Release(serCol)
                VELBENO_COM.Release(serCollA)
                VELBENO_COM.Release(pointCustom)
                VELBENO_COM.Release(oChtObj)
                VELBENO_COM.Release(oChtObjs)
                VELBENO_COM.Release(dXShape)
                VELBENO_COM.Release(xSH)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(shape1)
                VELBENO_COM.Release(xs)
                VELBENO_COM.Release(ColumnSizeSum)
                VELBENO_COM.Release(ColumnSizeVL)
                VELBENO_COM.Release(ColumnSizeChart)
                VELBENO_COM.Release(ColumnPositionerName)
                VELBENO_COM.Release(namePatternF)
                VELBENO_COM.Release(ColumnF1Style)
                VELBENO_COM.Release(ColumnF2Style)
                VELBENO_COM.Release(ColumnF3Style)
                VELBENO_COM.Release(ColumnF4Style)
                VELBENO_COM.Release(names1)
                VELBENO_COM.Release(names2)
                VELBENO_COM.Release(names3)
                VELBENO_COM.Release(names4)
                VELBENO_COM.Release(names5)
                VELBENO_COM.Release(names6)
                VELBENO_COM.Release(names7)
                VELBENO_COM.Release(names8)
                VELBENO_COM.Release(namesBF1)
                VELBENO_COM.Release(namesBF2)
                VELBENO_COM.Release(namesBF3)
                VELBENO_COM.Release(namesBF4)
                VELBENO_COM.Release(namesBB1)
                VELBENO_COM.Release(namesBB2)
                VELBENO_COM.Release(namesBB3)
                VELBENO_COM.Release(namesBB4)
                VELBENO_COM.Release(ColumnBHighlightStyle)
                VELBENO_COM.Release(ColumnB1Style)
                VELBENO_COM.Release(ColumnB2Style)
                VELBENO_COM.Release(ColumnB3Style)
                VELBENO_COM.Release(ColumnB4Style)
                VELBENO_COM.Release(ColumnB1PatternStyle)
                VELBENO_COM.Release(ColumnB2PatternStyle)
                VELBENO_COM.Release(ColumnB3PatternStyle)
                VELBENO_COM.Release(ColumnB4PatternStyle)
                VELBENO_COM.Release(ColumnB1LineColorStyle)
                VELBENO_COM.Release(ColumnB2LineColorStyle)
                VELBENO_COM.Release(ColumnB3LineColorStyle)
                VELBENO_COM.Release(ColumnB4LineColorStyle)
                VELBENO_COM.Release(ColumnB1LinePatternStyle)
                VELBENO_COM.Release(ColumnB2LinePatternStyle)
                VELBENO_COM.Release(ColumnB3LinePatternStyle)
                VELBENO_COM.Release(ColumnB4LinePatternStyle)
                VELBENO_COM.Release(ColumnB1DashStyle)
                VELBENO_COM.Release(ColumnB2DashStyle)
                VELBENO_COM.Release(ColumnB3DashStyle)
                VELBENO_COM.Release(ColumnB4DashStyle)
                VELBENO_COM.Release(ColumndoAxisXName)
                VELBENO_COM.Release(ColumndoAxisYName)
                VELBENO_COM.Release(ColumnChartObject)
                VELBENO_COM.Release(columndoAX)
                VELBENO_COM.Release(ColumndoADInput)
                VELBENO_COM.Release(ColumndoADInputClear)
                VELBENO_COM.Release(ColumnLabFrontSwitch)
                VELBENO_COM.Release(ColumnLabBackSwitch)
                VELBENO_COM.Release(ColumnLabFrontPos)
                VELBENO_COM.Release(ColumnLabFrontValPL)
                VELBENO_COM.Release(ColumnLabFrontValMN)
                VELBENO_COM.Release(ColumnLabBackPos)
                VELBENO_COM.Release(ColumnLabBackValPL)
                VELBENO_COM.Release(ColumnLabBackValMN)
                VELBENO_COM.Release(columndoVL0F)
                VELBENO_COM.Release(columndoVL0B)
                VELBENO_COM.Release(columndoB4)
                VELBENO_COM.Release(columndoB3)
                VELBENO_COM.Release(columndoB2)
                VELBENO_COM.Release(columndoB1)
                VELBENO_COM.Release(columndoF4)
                VELBENO_COM.Release(columndoF3)
                VELBENO_COM.Release(columndoF2)
                VELBENO_COM.Release(columndoF1)
                VELBENO_COM.Release(ColumnDOB4Input)
                VELBENO_COM.Release(ColumnDOB3Input)
                VELBENO_COM.Release(ColumnDOB2Input)
                VELBENO_COM.Release(ColumnDOB1Input)
                VELBENO_COM.Release(ColumnDOF4Input)
                VELBENO_COM.Release(ColumnDOF3Input)
                VELBENO_COM.Release(ColumnDOF2Input)
                VELBENO_COM.Release(ColumnDOF1Input)
                VELBENO_COM.Release(ColumnDOB4InputClear)
                VELBENO_COM.Release(ColumnDOB3InputClear)
                VELBENO_COM.Release(ColumnDOB2InputClear)
                VELBENO_COM.Release(ColumnDOB1InputClear)
                VELBENO_COM.Release(ColumnDOF4InputClear)
                VELBENO_COM.Release(ColumnDOF3InputClear)
                VELBENO_COM.Release(ColumnDOF2InputClear)
                VELBENO_COM.Release(ColumnDOF1InputClear)
                VELBENO_COM.Release(NewcellEnd)
                VELBENO_COM.Release(NewcellBeg)
                VELBENO_COM.Release(calcCells)
                VELBENO_COM.Release(newbeg)
                VELBENO_COM.Release(Col1)
                VELBENO_COM.Release(Col2)
                VELBENO_COM.Release(Col3)
                VELBENO_COM.Release(Col4)
                VELBENO_COM.Release(cellCalc)
                VELBENO_COM.Release(sourceSheetOfOne)
                VELBENO_COM.Release(cellOfOne)
                VELBENO_COM.Release(rangeAxiscells)
                VELBENO_COM.Release(rangeBack4cells)
                VELBENO_COM.Release(rangeBack3cells)
                VELBENO_COM.Release(rangeBack2cells)
                VELBENO_COM.Release(rangeBack1cells)
                VELBENO_COM.Release(rangeFront4cells)
                VELBENO_COM.Release(rangeFront3cells)
                VELBENO_COM.Release(rangeFront2cells)
                VELBENO_COM.Release(rangeFront1cells)
                VELBENO_COM.Release(rangeToPlot)
                VELBENO_COM.Release(rangeAxis)
                VELBENO_COM.Release(rangeBack4)
                VELBENO_COM.Release(rangeBack3)
                VELBENO_COM.Release(rangeBack2)
                VELBENO_COM.Release(rangeBack1)
                VELBENO_COM.Release(rangeFront4)
                VELBENO_COM.Release(rangeFront3)
                VELBENO_COM.Release(rangeFront2)
                VELBENO_COM.Release(rangeFront1)
                VELBENO_COM.Release(generalCodeName)
                VELBENO_COM.Release(wsCalc)
                VELBENO_COM.Release(names)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(wb)
                VELBENO_COM.Clean()

            End Try

        End Using

        ' This completion entry is written after the Using block has disposed aix. It is also
        ' written after a failure, because the Catch above does not rethrow.
        Log.InfoExtended("Smart Column chart created", "ColumnSMARTbackup")

    End Sub

End Class
