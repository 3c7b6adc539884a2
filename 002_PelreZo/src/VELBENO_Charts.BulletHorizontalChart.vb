' Builds a horizontal bullet chart on the active worksheet from single-cell inputs: three bands,
' an actual value, a target and an optional label. The inputs are not charted directly. The method
' writes link formulas into a new block of rows on the calc sheet, marked by BEG and END texts,
' defines workbook names over each column of that block, and points every chart series at those
' names. The chart is one stacked-bar group for the bands, actual and variance bars. Scatter
' series draw the target line, its label and a zero baseline on a 0 to 10 vertical span. A failure
' after the chart exists deletes the chart, and a Finally block passes every COM variable to
' VELBENO_COM.Release.
Imports System.Drawing
Imports NLog
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core

Imports System.Runtime.InteropServices

Imports VELBENOLocalization
Imports CTPCommon

Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Dest, Actual, Target, Low, Mid, High and Axis1 are address strings resolved through
    ''' Application.Range, and only the first cell of each resolved range is used. An empty string
    ''' skips that input and every calc column, name and series built from it. PlotMarker adds the
    ''' labelled target marker, PlotVar adds the Positive and Negative bars, and VarSettings picks
    ''' which of the two variance colours is which. Exceptions are caught inside and reported by a
    ''' message box, so a caller never sees one.
    ''' </summary>
    Public Shared Sub BulletHorizontal(
                    ByVal Dest As String,
                       ByVal Actual As String,
                        ByVal Target As String,
                        ByVal Low As String,
                        ByVal Mid As String,
                        ByVal High As String,
                        ByVal PlotMarker As Boolean,
                        ByVal PlotVar As Boolean,
                        ByVal VarSettings As String,
                        ByVal VarType As String,
                        ByVal Axis1 As String)

        ' Both variance colours are assigned only when VarSettings is "GOOD" or "BAD". For any
        ' other value they keep the default Color, whose R, G and B are 0, so RGB() later gives
        ' black for the Positive and Negative series.
        Dim colorBulletW As System.Drawing.Color
        Dim colorBulletV As System.Drawing.Color
        ' Both are set from the target-line settings below. A setting outside 0 to 4 leaves them
        ' at the enum type's default value, and that value is still applied to the error bar line.
        Dim patternLineDash As Microsoft.Office.Core.MsoLineDashStyle
        Dim patternLineWidth As Microsoft.Office.Core.MsoLineStyle

        ' Unqualified addresses in the string parameters resolve through this application
        ' instance, so they refer to the active sheet of the active workbook.
        Dim iApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)

        ' Passed as the Visible argument of every Names.Add call below, so this one setting
        ' decides whether all names created for this chart are shown or hidden.
        Dim CalcSheetVisible As Boolean = VELBENO_Language.CalcSheetNamesVisible
        ' Only b1 is read later: it sets the final chart area height to b1 * 2.
        Dim b1 As Double = VELBENO_Language.ChtSizeFront
        Dim b2 As Double = VELBENO_Language.ChtSizeBack
        ' Despite its name, h1 is passed as the width argument when the chart object is created.
        Dim h1 As Integer = VELBENO_Language.ChtHeight

        ' Every COM object is held in its own variable initialised to Nothing, so the Finally
        ' block can pass each one to Release whether or not the Try reached the line that assigns
        ' it.
        Dim xlWkb As Excel.Workbook = Nothing
        Dim xlActwb As Excel.Worksheet = Nothing
        Dim xlNames As Excel.Names = Nothing
        Dim xlCalcSheet As Excel.Worksheet = Nothing
        Dim xlNameCustom As Excel.Name = Nothing
        Dim xlLow As Excel.Range = Nothing
        Dim xlMid As Excel.Range = Nothing
        Dim xlHigh As Excel.Range = Nothing
        Dim xlActual As Excel.Range = Nothing
        Dim xlTarget As Excel.Range = Nothing
        Dim xlAxis1 As Excel.Range = Nothing
        Dim xlBaseRange As Excel.Range = Nothing
        Dim xlLowBulletRange1 As Excel.Range = Nothing
        Dim xlLowBulletRange2 As Excel.Range = Nothing
        Dim xlLowBulletRange3 As Excel.Range = Nothing
        Dim xlMidBulletRange2 As Excel.Range = Nothing
        Dim xlHighBulletRange3 As Excel.Range = Nothing
        Dim xlDest As Excel.Range = Nothing
        Dim xlOutsideData As Excel.Range = Nothing
        Dim xlSH As Excel.Worksheet = Nothing
        Dim xlCalc As Excel.Range = Nothing
        Dim xlActualRange As Excel.Range = Nothing
        Dim xlTargetRange As Excel.Range = Nothing
        Dim xlAxisRange As Excel.Range = Nothing
        Dim xlCCH As Excel.Range = Nothing
        Dim xlCCM As Excel.Range = Nothing
        Dim xlCCA As Excel.Range = Nothing
        Dim xlCCActual As Excel.Range = Nothing
        Dim xlCCTH As Excel.Range = Nothing
        Dim XHCCTarget As Excel.Range = Nothing
        Dim xlErrY As Excel.ErrorBars = Nothing
        Dim xlOutsideCategories As Excel.Range = Nothing
        Dim xlCalcSheetName As Excel.Range = Nothing
        Dim xlCCBR As Excel.Range = Nothing
        Dim xlCClst As Excel.Range = Nothing
        Dim xlNameLow As Excel.Name = Nothing
        Dim xlNameMid As Excel.Name = Nothing
        Dim xlNameHigh As Excel.Name = Nothing
        Dim xlNameActualAdd As Excel.Name = Nothing
        Dim xlNameTargetAdd As Excel.Name = Nothing
        Dim xlNameTargetLine As Excel.Name = Nothing
        Dim xlNamePositiveAdd As Excel.Name = Nothing
        Dim xlNameNegativeAdd As Excel.Name = Nothing
        Dim xlNameAxis As Excel.Name = Nothing
        Dim xlNameTargetMarker As Excel.Name = Nothing
        Dim xlNameScaleMin As Excel.Name = Nothing
        Dim xlNameScaleMax As Excel.Name = Nothing
        Dim xlNameScaleMinEdit As Excel.Name = Nothing
        Dim xlNameScaleMaxEdit As Excel.Name = Nothing
        Dim xlBulletHor As Excel.Name = Nothing
        Dim xlShpHandle As Excel.Shapes = Nothing
        Dim xlLabelHolder As Excel.Shape = Nothing
        Dim xlChtWkb As Excel.Chart = Nothing
        Dim xlChartObjectsHolder As Excel.Shapes = Nothing
        Dim xlTheShape As Excel.Shape = Nothing
        Dim xlChartObjects As Excel.ChartObjects = Nothing
        Dim xlNewChartObject As Excel.ChartObject = Nothing
        Dim xlSPoint As Excel.Point = Nothing
        Dim xlSeries As Excel.Series = Nothing
        Dim xlSeriesCollection As Excel.SeriesCollection = Nothing
        Dim xlSLow As Excel.Series = Nothing
        Dim xlSMid As Excel.Series = Nothing
        Dim xlSHigh As Excel.Series = Nothing
        Dim xlSActual As Excel.Series = Nothing
        Dim xlSTarget As Excel.Series = Nothing
        Dim xlSVarP As Excel.Series = Nothing
        Dim xlSVarN As Excel.Series = Nothing
        Dim xlSBlank As Excel.Series = Nothing
        Dim xlSTargetMarker As Excel.Series = Nothing
        Dim xlAxisHolder As Excel.Axes = Nothing
        Dim xlAxis As Excel.Axis = Nothing
        Dim xlAxis3 As Excel.Series = Nothing
        Dim xlAxis2 As Excel.Axis = Nothing
        Dim xlScaleMaxS As Excel.Series = Nothing
        Dim xlScaleMinS As Excel.Series = Nothing
        Dim xlAxis4 As Excel.Axis = Nothing
        Dim xlChartGroupHolder As Excel.ChartGroup = Nothing
        Dim xlChartGroupHolder2 As Excel.ChartGroup = Nothing
        Dim xlDLs As Excel.DataLabels = Nothing
        Dim xlDL As Excel.DataLabel = Nothing
        Dim xlPlotArea As Excel.PlotArea = Nothing
        Dim xlChartArea As Excel.ChartArea = Nothing

        Try

            ' xlActwb is the active worksheet. It receives the chart, and its name is the prefix
            ' of every series reference string built below.
            xlWkb = iApp.ActiveWorkbook
            xlActwb = xlWkb.ActiveSheet
            xlNames = xlWkb.Names
            ' The calc sheet is looked up by name. If it does not exist, the call throws and the
            ' Catch block runs before any chart exists, so nothing is deleted.
            xlCalcSheet = xlWkb.Worksheets.Item(VELBENO_Language.CalcSheetName)
            ' The number returned by GenerateName is embedded in every marker, defined name, chart
            ' name and shape name below, which ties all parts of one chart together.
            Dim NumP As Long = VELBENO_ChartsMisc.GenerateName(VELBENO_Language.Prefix)
            ' Adds the name General_code_name with "A1" as its refers-to text. Names.Add replaces
            ' a name of the same text, so repeated calls keep a single such name.
            xlNameCustom = xlNames.Add(VELBENO_Language.General_code_name, "A1", CalcSheetVisible)

            ' These marker texts go into column 0 at the first and last row of this chart's block
            ' on the calc sheet.
            Dim ChBulletHorBeg As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_BEG"
            Dim ChBulletHorEnd As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_END"
            ' Calc sheet column map, counted from CalcSheetFirstColumn. Offset 0 holds the
            ' markers, 1 Low, 2 Mid, 3 High, 4 Actual, 5 Target and min(actual, target), 6
            ' Positive, 7 Negative, 8 the axis label and 9 the target marker. Each result is
            ' joined to a row number to form an A1 address.
            Dim ChBulletHorCol0 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn)
            Dim ChBulletHorCol1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 1)
            Dim ChBulletHorCol2 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 2)
            Dim ChBulletHorCol3 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 3)
            Dim ChBulletHorCol4 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 4)
            Dim ChBulletHorCol5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 5)
            Dim ChBulletHorCol6 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 6)
            Dim ChBulletHorCol7 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 7)
            Dim ChBulletHorCol8 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 8)
            Dim ChBulletHorCol9 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 9)
            Dim ChBulletHorCol10 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 24)
            Dim ChBulletHorCol11 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 25)
            Dim ChBulletHorCol12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 26)
            Dim ChBulletHorCol13 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 27)
            Dim ChBulletHorCol14 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 28)
            Dim ChBulletHorCol15 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 29)
            Dim ChBulletHorCol16 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 30)
            Dim ChBulletHorCol17 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 31)
            Dim ChBulletHorCol18 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 32)
            Dim ChBulletHorCol19 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 33)

            ' Row0 is the fixed first row of the calc sheet. It only receives "BEG", which keeps
            ' the last-row search below from coming back empty.
            Dim ChBulletHorRow0 As Long = VELBENO_Language.CalcSheetFirstRow

            ' Each defined name covers one calc column of this chart's block. Each series reads
            ' its values through one of these names rather than through a range.
            Dim ChDataBulletLow As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_LOW"
            Dim ChDataBulletMid As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_MID"
            Dim ChDataBulletHigh As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_HIGH"
            Dim ChDataBulletActualAdd As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_ACTUAL"
            Dim ChDataBulletTargetAdd As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_TARGET"
            Dim ChDataBulletTargetLine As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_TARGETLINE"
            Dim ChDataBulletPositiveAdd As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_VARPL"
            Dim ChDataBulletNegativeAdd As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_VARMN"
            Dim ChDataBulletAxis As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_AXIS"

            Dim ChDataBulletTargetMarker As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_TARGETMARKER"

            Dim ChDataBulletScaleMin As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_SCALE_MIN"
            Dim ChDataBulletScaleMax As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_SCALE_MAX"
            Dim ChDataBulletScaleMinEdit As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_SCALE_MIN_EDIT"
            Dim ChDataBulletScaleMaxEdit As String = VELBENO_Language.Prefix & "_" & NumP & "_BULLETHOR_DATA_SCALE_MAX_EDIT"

            ' ChB1 names the whole column-0 span of the block, from the BEG marker row to the END
            ' marker row.
            Dim ChB1 As String = VELBENO_Language.PrefixCht & "_" & NumP & "_BULLETHOR"

            ' b3 is True only when Axis1 is given. It decides whether the bar series get category
            ' labels and whether the category axis is kept.
            Dim b3 As Boolean = False

            ' Only Left, Top and Select are used on the destination range: they place the chart
            ' and restore the selection at the end.
            xlBaseRange = iApp.Range(Dest)
            ' A non-empty string that is not a valid address throws here, and control goes to the
            ' Catch block before any chart has been created.
            If Not Low = "" Then
                xlLow = iApp.Range(Low)
            End If
            If Not Mid = "" Then
                xlMid = iApp.Range(Mid)
            End If
            If Not High = "" Then
                xlHigh = iApp.Range(High)
            End If
            If Not Actual = "" Then
                xlActual = iApp.Range(Actual)
            End If
            If Not Target = "" Then
                xlTarget = iApp.Range(Target)
            End If
            If Not Axis1 = "" Then
                xlAxis1 = iApp.Range(Axis1)
                b3 = True
            End If

            Dim TR1 As String
            ' Each of these one-element arrays holds a single link formula, built from the first
            ' cell of the matching input.
            Dim sLow(0 To 0) As String
            Dim sMid(0 To 0) As String
            Dim sHigh(0 To 0) As String
            Dim sActual(0 To 0) As String
            Dim sTarget(0 To 0) As String

            ' The link points at the first cell of the input, quoted with its sheet name. Example:
            ' Low = "Data!C3:C9" gives xlLow(1) = C3 and sLow(0) = "='Data'!$C$3", since Address
            ' defaults to an absolute row and column.
            If Not Low = "" Then
                xlOutsideData = xlLow(1)
                xlSH = xlOutsideData.Worksheet
                TR1 = xlSH.Name
                sLow(0) = "='" & TR1 & "'!" & xlOutsideData.Address(, , XlReferenceStyle.xlA1)
                xlSH = Nothing
                xlOutsideData = Nothing
            End If

            If Not Mid = "" Then
                xlOutsideData = xlMid(1)
                xlSH = xlOutsideData.Worksheet
                TR1 = xlSH.Name
                sMid(0) = "='" & TR1 & "'!" & xlOutsideData.Address(, , XlReferenceStyle.xlA1)
                xlSH = Nothing
                xlOutsideData = Nothing
            End If

            If Not High = "" Then
                xlOutsideData = xlHigh(1)
                xlSH = xlOutsideData.Worksheet
                TR1 = xlSH.Name
                sHigh(0) = "='" & TR1 & "'!" & xlOutsideData.Address(, , XlReferenceStyle.xlA1)
                xlSH = Nothing
                xlOutsideData = Nothing
            End If

            If Not Actual = "" Then
                xlOutsideData = xlActual(1)
                xlSH = xlOutsideData.Worksheet
                TR1 = xlSH.Name
                sActual(0) = "='" & TR1 & "'!" & xlOutsideData.Address(, , XlReferenceStyle.xlA1)
                xlSH = Nothing
                xlOutsideData = Nothing

            End If

            If Not Target = "" Then
                xlOutsideData = xlTarget(1)
                xlSH = xlOutsideData.Worksheet
                TR1 = xlSH.Name
                sTarget(0) = "='" & TR1 & "'!" & xlOutsideData.Address(, , XlReferenceStyle.xlA1)
                xlSH = Nothing
                xlOutsideData = Nothing
            End If

            Dim sAxis1(0 To 0) As String

            If Not Axis1 = "" Then
                xlOutsideData = xlAxis1(1)
                xlSH = xlOutsideData.Worksheet
                TR1 = xlSH.Name
                ' No leading "=" here, because this reference is placed inside the
                ' IF(ISBLANK(...)) formula of the axis label cell rather than written as a formula
                ' of its own.
                sAxis1(0) = "'" & TR1 & "'!" & xlOutsideData.Address(, , XlReferenceStyle.xlA1)
                xlSH = Nothing
                xlOutsideData = Nothing
            End If

            ' Writing "BEG" into the first cell makes sure the sheet holds at least one value.
            ' Find returns Nothing on an empty sheet, and reading .Row from it would throw.
            xlOutsideCategories = xlCalcSheet.Range(ChBulletHorCol0 & ChBulletHorRow0)

            xlOutsideCategories.Value = "BEG"

            xlCalcSheetName = xlCalcSheet.Cells

            ' A backward search by rows for "*" wraps to the last used row, so Row1 lands one row
            ' below all earlier content. Example: earlier charts fill the sheet down to row 37, so
            ' Row1 = 38. On a sheet holding only "BEG", Row1 = Row0 + 1.
            Dim ChBulletHorRow1 As Long = xlCalcSheetName.Find(What:="*", SearchOrder:=Excel.XlSearchOrder.xlByRows, SearchDirection:=Excel.XlSearchDirection.xlPrevious).Row + 1

            ' Row1 is the block's header row. It holds the BEG marker here, and later the Actual
            ' and Target links and the "Target" label text. Data rows run from Row1 + 1 to Row1 +
            ' 10.
            xlCCBR = xlCalcSheet.Range(ChBulletHorCol0 & ChBulletHorRow1)
            xlCCBR.Value = ChBulletHorBeg

            ' default data labels
            Dim DL As String = ""

            ' The Low link is copied into all ten data rows, so the Low series has a value on
            ' every one of the ten bar categories. With Row1 = 38, the rows are 39 to 48.
            If Not Low = "" Then
                For xi As Integer = 1 To 10
                    xlCalc = xlCalcSheet.Range(ChBulletHorCol1 & ChBulletHorRow1 + xi)
                    xlCalc.Value = sLow(0)
                    xlCalc = Nothing
                Next
                xlNameLow = xlNames.Add(ChDataBulletLow, xlCalcSheet.Range(ChBulletHorCol1 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol1 & ChBulletHorRow1 + 10), CalcSheetVisible)
                ' Series references have the form 'sheet'!NAME, built from the active sheet's name
                ' and the defined name. The series then picks up changes to the calc cells through
                ' that name.
                DL = "'" & xlActwb.Name & "'!" & ChDataBulletLow
            End If

            Dim DM As String = ""

            If Not Mid = "" Then
                For xi As Integer = 1 To 10
                    xlCalc = xlCalcSheet.Range(ChBulletHorCol2 & ChBulletHorRow1 + xi)
                    xlCalc.Value = sMid(0)
                    xlCalc = Nothing
                Next
                xlNameMid = xlNames.Add(ChDataBulletMid, xlCalcSheet.Range(ChBulletHorCol2 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol2 & ChBulletHorRow1 + 10), CalcSheetVisible)
                DM = "'" & xlActwb.Name & "'!" & ChDataBulletMid
            End If

            Dim DH As String = ""

            If Not High = "" Then
                For xi As Integer = 1 To 10
                    xlCalc = xlCalcSheet.Range(ChBulletHorCol3 & ChBulletHorRow1 + xi)
                    xlCalc.Value = sHigh(0)
                    xlCalc = Nothing
                Next

                xlNameHigh = xlNames.Add(ChDataBulletHigh, xlCalcSheet.Range(ChBulletHorCol3 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol3 & ChBulletHorRow1 + 10), CalcSheetVisible)
                DH = "'" & xlActwb.Name & "'!" & ChDataBulletHigh
            End If

            Dim DAC As String = ""

            ' The Actual link also goes into the header cell, which the min(actual, target)
            ' formulas in the Target column refer to.
            If Not Actual = "" Then

                xlCalc = xlCalcSheet.Range(ChBulletHorCol4 & ChBulletHorRow1)
                xlCalc.Value = sActual(0)

                xlCalc = Nothing

                ' Only data rows 4 to 7 get the value, while the name spans rows 1 to 10. Rows 1
                ' to 3 and 8 to 10 stay blank, so the Actual bar fills the middle four of the ten
                ' categories and sits inside the bands.
                For xi As Integer = 4 To 7
                    xlCalc = xlCalcSheet.Range(ChBulletHorCol4 & ChBulletHorRow1 + xi)
                    xlCalc.Value = sActual(0)
                    xlCalc = Nothing
                Next

                xlNameActualAdd = xlNames.Add(ChDataBulletActualAdd, xlCalcSheet.Range(ChBulletHorCol4 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol4 & ChBulletHorRow1 + 10), CalcSheetVisible)

                DAC = "'" & xlActwb.Name & "'!" & ChDataBulletActualAdd

            End If

            Dim DT As String = ""
            Dim DTM As String = ""

            ' The Target link goes into the header cell of its column. That cell alone is named
            ' TargetLine and becomes the X value of the Target scatter series.
            If Not Target = "" Then

                xlCalc = xlCalcSheet.Range(ChBulletHorCol5 & ChBulletHorRow1)
                xlCalc.Value = sTarget(0)
                xlCalc = Nothing
                xlNameTargetLine = xlNames.Add(ChDataBulletTargetLine, xlCalcSheet.Range(ChBulletHorCol5 & ChBulletHorRow1), CalcSheetVisible)
                DTM = "'" & xlActwb.Name & "'!" & ChDataBulletTargetLine

                ' Rows 4 and 5 get the smaller of actual and target. Example: actual 80 and target
                ' 100 give 80, and actual 120 and target 100 give 100. The header cell addresses
                ' are absolute and carry no sheet name, so they resolve on the calc sheet.
                For xi As Integer = 4 To 5

                    xlCCTH = xlCalcSheet.Range(ChBulletHorCol4 & ChBulletHorRow1)
                    XHCCTarget = xlCalcSheet.Range(ChBulletHorCol5 & ChBulletHorRow1)

                    xlCalc = xlCalcSheet.Range(ChBulletHorCol5 & ChBulletHorRow1 + xi)
                    xlCalc.Value = "=IF(" & xlCCTH.Address(, , XlReferenceStyle.xlA1) & ">=" & XHCCTarget.Address(, , XlReferenceStyle.xlA1) & "," & XHCCTarget.Address(, , XlReferenceStyle.xlA1) & "," & xlCCTH.Address(, , XlReferenceStyle.xlA1) & ")"

                    xlCalc = Nothing
                    xlCCTH = Nothing
                    XHCCTarget = Nothing

                Next

                ' This name spans data rows 1 to 10 of the Target column, but only rows 4 and 5
                ' hold the min formulas. It feeds the Blank series.
                xlNameTargetAdd = xlNames.Add(ChDataBulletTargetAdd, xlCalcSheet.Range(ChBulletHorCol5 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol5 & ChBulletHorRow1 + 10), CalcSheetVisible)

                DT = "'" & xlActwb.Name & "'!" & ChDataBulletTargetAdd

            End If

            Dim DP As String = ""
            Dim DN As String = ""

            ' The Positive column holds the Actual link only in data rows 4 and 5, the upper half
            ' of the four rows the Actual bar uses.
            If Not Actual = "" Then

                For xi As Integer = 4 To 5
                    xlCalc = xlCalcSheet.Range(ChBulletHorCol6 & ChBulletHorRow1 + xi)
                    xlCalc.Value = sActual(0)
                    xlCalc = Nothing
                Next

                xlNamePositiveAdd = xlNames.Add(ChDataBulletPositiveAdd, xlCalcSheet.Range(ChBulletHorCol6 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol6 & ChBulletHorRow1 + 10), CalcSheetVisible)

                DP = "'" & xlActwb.Name & "'!" & ChDataBulletPositiveAdd

            End If

            ' The Negative column mirrors this with the Target link in data rows 4 and 5.
            If Not Target = "" Then

                For xi As Integer = 4 To 5
                    xlCalc = xlCalcSheet.Range(ChBulletHorCol7 & ChBulletHorRow1 + xi)
                    xlCalc.Value = sTarget(0)
                    xlCalc = Nothing
                Next

                xlNameNegativeAdd = xlNames.Add(ChDataBulletNegativeAdd, xlCalcSheet.Range(ChBulletHorCol7 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol7 & ChBulletHorRow1 + 10), CalcSheetVisible)

                DN = "'" & xlActwb.Name & "'!" & ChDataBulletNegativeAdd

            End If

            Dim AX As String = ""

            ' The ISBLANK guard shows a single space instead of 0 when the label cell is empty.
            ' The label sits in data row 4.
            If b3 = True Then

                xlCalc = xlCalcSheet.Range(ChBulletHorCol8 & ChBulletHorRow1 + 4)
                xlCalc.Value = "=IF(ISBLANK(" & sAxis1(0) & "),"" ""," & sAxis1(0) & ")"

                xlCalc = Nothing

                ' Unlike the data names, this one starts at the header row Row1 and runs to Row1 +
                ' 10, so it covers eleven cells with the label fifth.
                xlNameAxis = xlNames.Add(ChDataBulletAxis, xlCalcSheet.Range(ChBulletHorCol8 & ChBulletHorRow1 & ":" & ChBulletHorCol8 & ChBulletHorRow1 + 10), CalcSheetVisible)
                AX = "'" & xlActwb.Name & "'!" & ChDataBulletAxis

            End If

            Dim DB As String = ""

            ' The header cell gets the text "Target", which the marker's data label later links
            ' to.
            If Not Target = "" Then
                xlCalc = xlCalcSheet.Range(ChBulletHorCol9 & ChBulletHorRow1)
                xlCalc.Value = "Target"
                xlCalc = Nothing

                ' The target value is written twice, so the marker series gets two points at the
                ' same x.
                For xi As Integer = 1 To 2

                    xlCalc = xlCalcSheet.Range(ChBulletHorCol9 & ChBulletHorRow1 + xi)
                    xlCalc.Value = sTarget(0)
                    xlCalc = Nothing

                Next

                xlNameTargetMarker = xlNames.Add(ChDataBulletTargetMarker, xlCalcSheet.Range(ChBulletHorCol9 & ChBulletHorRow1 + 1 & ":" & ChBulletHorCol9 & ChBulletHorRow1 + 2), CalcSheetVisible)

                DB = "'" & xlActwb.Name & "'!" & ChDataBulletTargetMarker

            End If

            ' The END marker goes one row after the last data row. Example: Row1 = 38 puts END at
            ' row 49, and the next chart's search then starts its block at row 50.
            Dim ChBulletHorRow2 As Integer = ChBulletHorRow1 + 11

            xlCClst = xlCalcSheet.Range(ChBulletHorCol0 & ChBulletHorRow2)
            xlCClst.Value = ChBulletHorEnd

            xlBulletHor = xlNames.Add(ChB1, xlCalcSheet.Range(ChBulletHorCol0 & ChBulletHorRow1 & ":" & ChBulletHorCol0 & ChBulletHorRow2), CalcSheetVisible)

            ' attenzione! valore uguale per tutte

            ' low-mid-etc
            Dim Bands(0 To 2 - 1) As Double
            ' Y values 0 and 10 set the vertical span that the Axis line, the target error bar
            ' (+10) and the marker points (y = 10) share, together with the secondary scale fixed
            ' to 0 to 10 further down.
            Bands(0) = 0
            Bands(1) = 10

            ' lower-upper
            Dim CBands(0 To 2 - 1) As Double
            ' Both X values are 0, so the Axis series is a vertical line at value zero from y 0 to
            ' y 10.
            CBands(0) = 0
            CBands(1) = 0

            Dim colorBulletL As System.Drawing.Color = My.Settings.StyleActiveBulletLowColor
            Dim colorBulletM As System.Drawing.Color = My.Settings.StyleActiveBulletMidColor
            Dim colorBulletH As System.Drawing.Color = My.Settings.StyleActiveBulletHighColor
            Dim colorBulletT As System.Drawing.Color = My.Settings.StyleActiveBulletTargetColor
            Dim colorBulletA As System.Drawing.Color = My.Settings.StyleActiveBulletActualColor

            ' "GOOD" gives the Positive bar the positive colour and the Negative bar the negative
            ' colour. "BAD" swaps them.
            Select Case VarSettings
                Case "GOOD"
                    colorBulletV = My.Settings.StyleActiveBulletPositiveColor
                    colorBulletW = My.Settings.StyleActiveBulletNegativeColor
                Case "BAD"
                    colorBulletV = My.Settings.StyleActiveBulletNegativeColor
                    colorBulletW = My.Settings.StyleActiveBulletPositiveColor
            End Select

            ' Pattern codes are read the same way for every bar series: 0 is a solid fill, 1 is a
            ' white fill with a coloured outline, and anything else is a patterned fill translated
            ' by PatternTranslatorColumns.
            Dim patternL As Integer = My.Settings.StyleActiveBulletLowPattern
            Dim patternM As Integer = My.Settings.StyleActiveBulletMidPattern
            Dim patternH As Integer = My.Settings.StyleActiveBulletHighPattern
            Dim patternA As Integer = My.Settings.StyleActiveBulletActualPattern
            Dim patternV1 As Integer = My.Settings.StyleActiveBulletNegativePattern
            Dim patternV2 As Integer = My.Settings.StyleActiveBulletPositivePattern

            Dim msoPatternColumnL As Microsoft.Office.Core.MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(patternL)
            Dim msoPatternColumnM As Microsoft.Office.Core.MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(patternM)
            Dim msoPatternColumnH As Microsoft.Office.Core.MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(patternH)
            Dim msoPatternColumnA As Microsoft.Office.Core.MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(patternA)
            Dim msoPatternColumnV1 As Microsoft.Office.Core.MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(patternV1)
            Dim msoPatternColumnV2 As Microsoft.Office.Core.MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(patternV2)

            ' Codes 0 to 4 map to the dash style of the target line. Other codes leave
            ' patternLineDash unassigned.
            Dim patternLineStyle As Integer = My.Settings.StyleActiveBulletTargetPattern

            Select Case patternLineStyle
                Case 0
                    patternLineDash = MsoLineDashStyle.msoLineSolid
                Case 1
                    patternLineDash = MsoLineDashStyle.msoLineSysDot
                Case 2
                    patternLineDash = MsoLineDashStyle.msoLineDash
                Case 3
                    patternLineDash = MsoLineDashStyle.msoLineDashDot
                Case 4
                    patternLineDash = MsoLineDashStyle.msoLineDashDotDot
            End Select

            ' Codes 0 to 4 map to the compound line style of the target line. Other codes leave
            ' patternLineWidth unassigned.
            Dim patternLineWeight As Integer = My.Settings.StyleActiveBulletTargetStyle

            Select Case patternLineWeight
                Case 0
                    patternLineWidth = MsoLineStyle.msoLineSingle
                Case 1
                    patternLineWidth = MsoLineStyle.msoLineThinThin
                Case 2
                    patternLineWidth = MsoLineStyle.msoLineThickThin
                Case 3
                    patternLineWidth = MsoLineStyle.msoLineThinThick
                Case 4
                    patternLineWidth = MsoLineStyle.msoLineThickBetweenThin
            End Select

            ' A provisional height in points. The chart area height is reset to b1 * 2 at the end.
            Dim vHeight As Long = 60

            xlShpHandle = xlActwb.Shapes
            xlChartObjects = xlActwb.ChartObjects

            ' ChartObjects.Add takes left, top, width and height, so the chart's top-left corner
            ' sits on the destination range and h1 gives its width.
            xlNewChartObject = xlChartObjects.Add(xlBaseRange.Left, xlBaseRange.Top, h1, vHeight)

            xlChtWkb = xlNewChartObject.Chart
            ' Setting the chart type to a stacked bar makes this the type of the bar group that
            ' the band, actual and variance series join.
            xlChtWkb.ChartType = XlChartType.xlBarStacked
            ' With free-floating placement, the chart neither moves nor resizes with the cells
            ' under it.
            xlNewChartObject.Placement = XlPlacement.xlFreeFloating

            xlSeriesCollection = xlChtWkb.SeriesCollection

            ' A new chart can arrive with series taken from the current selection. Item(1) is
            ' deleted Count times because the collection shrinks after each delete.
            Dim iCntSer As Integer = xlSeriesCollection.Count

            If iCntSer > 0 Then
                For iSer As Integer = 1 To iCntSer
                    xlSeries = xlSeriesCollection.Item(1)
                    xlSeries.Delete()
                    xlSeries = Nothing
                Next
            End If

            Dim xCH1 As String = VELBENO_Language.PrefixCht & "_" & NumP & "_BULLETHOR#1S"

            xlChartObjectsHolder = xlChtWkb.Shapes

            ' An invisible 1 by 1 rectangle is added to the chart's shapes. It has no fill or line
            ' and carries the name xCH1.
            xlTheShape = xlChartObjectsHolder.AddShape(MsoAutoShapeType.msoShapeRectangle, 1, 1, 1, 1)

            xlTheShape.Fill.Visible = MsoTriState.msoFalse
            xlTheShape.Line.Visible = MsoTriState.msoFalse
            xlTheShape.Name = xCH1

            ' Plots data in hidden rows or columns too, so the series still draw if the calc
            ' sheet's cells are hidden.
            xlChtWkb.PlotVisibleOnly = False

            '## serie high

            Dim xlSeriesVP As Excel.Series

            If Not High = "" Then

                ' Series are added in the order High, Mid, Low, Actual, then Positive, Negative
                ' and Blank. Within one stacked group, each series starts where the series before
                ' it ends on the same category.
                xlSHigh = xlSeriesCollection.NewSeries
                xlSeriesVP = xlSHigh
                ' Values takes the name reference string, so the ten cells of the High column
                ' become ten bar categories.
                xlSeriesVP.Values = DH
                If b3 = True Then
                    xlSeriesVP.XValues = AX
                End If
                xlSeriesVP.Name = "High"
                xlSeriesVP.ChartType = XlChartType.xlBarStacked

                ' Codes 0 and 1 set the colour directly. Otherwise Patterned applies the pattern
                ' and then sets white as the background and the band colour as the foreground.
                Select Case patternH
                    Case 0
                        xlSeriesVP.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVP.Format.Line.ForeColor.RGB = RGB(colorBulletH.R, colorBulletH.G, colorBulletH.B)
                        xlSeriesVP.Format.Line.Weight = 1
                        ' RGB packs the colour as R + 256 * G + 65536 * B. Example: (0, 112, 192)
                        ' gives 0 + 28672 + 12582912 = 12611584.
                        xlSeriesVP.Format.Fill.ForeColor.RGB = RGB(colorBulletH.R, colorBulletH.G, colorBulletH.B)
                    Case 1
                        xlSeriesVP.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVP.Format.Line.ForeColor.RGB = RGB(colorBulletH.R, colorBulletH.G, colorBulletH.B)
                        xlSeriesVP.Format.Line.Weight = 1
                        xlSeriesVP.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        xlSeriesVP.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVP.Format.Line.ForeColor.RGB = RGB(colorBulletH.R, colorBulletH.G, colorBulletH.B)
                        xlSeriesVP.Format.Line.Weight = 1
                        xlSeriesVP.Format.Fill.Patterned(msoPatternColumnH)
                        xlSeriesVP.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                        xlSeriesVP.Format.Fill.ForeColor.RGB = RGB(colorBulletH.R, colorBulletH.G, colorBulletH.B)
                End Select

                xlSeriesVP = Nothing

            End If

            '## serie mid

            Dim xlSeriesMS As Excel.Series

            If Not Mid = "" Then

                ' The Mid series follows the same steps as High, with the Mid colour and pattern.
                xlSMid = xlSeriesCollection.NewSeries
                xlSeriesMS = xlSMid
                xlSeriesMS.Values = DM
                If b3 = True Then
                    xlSeriesMS.XValues = AX
                End If
                xlSeriesMS.Name = "Mid"
                xlSeriesMS.ChartType = XlChartType.xlBarStacked

                Select Case patternM
                    Case 0
                        xlSeriesMS.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesMS.Format.Line.ForeColor.RGB = RGB(colorBulletM.R, colorBulletM.G, colorBulletM.B)
                        xlSeriesMS.Format.Line.Weight = 1
                        xlSeriesMS.Format.Fill.ForeColor.RGB = RGB(colorBulletM.R, colorBulletM.G, colorBulletM.B)
                    Case 1
                        xlSeriesMS.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesMS.Format.Line.ForeColor.RGB = RGB(colorBulletM.R, colorBulletM.G, colorBulletM.B)
                        xlSeriesMS.Format.Line.Weight = 1
                        xlSeriesMS.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        xlSeriesMS.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesMS.Format.Line.ForeColor.RGB = RGB(colorBulletM.R, colorBulletM.G, colorBulletM.B)
                        xlSeriesMS.Format.Line.Weight = 1
                        xlSeriesMS.Format.Fill.Patterned(msoPatternColumnM)
                        xlSeriesMS.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                        xlSeriesMS.Format.Fill.ForeColor.RGB = RGB(colorBulletM.R, colorBulletM.G, colorBulletM.B)
                End Select

                xlSeriesMS = Nothing

            End If

            '## serie low

            Dim xlSeriesLW As Excel.Series

            If Not Low = "" Then

                ' The Low series follows the same steps, with the Low colour and pattern.
                xlSLow = xlSeriesCollection.NewSeries
                xlSeriesLW = xlSLow
                xlSeriesLW.Values = DL
                If b3 = True Then
                    xlSeriesLW.XValues = AX
                End If
                xlSeriesLW.Name = "Low"
                xlSeriesLW.ChartType = XlChartType.xlBarStacked

                Select Case patternL
                    Case 0
                        xlSeriesLW.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesLW.Format.Line.ForeColor.RGB = RGB(colorBulletL.R, colorBulletL.G, colorBulletL.B)
                        xlSeriesLW.Format.Line.Weight = 1
                        xlSeriesLW.Format.Fill.ForeColor.RGB = RGB(colorBulletL.R, colorBulletL.G, colorBulletL.B)
                    Case 1
                        xlSeriesLW.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesLW.Format.Line.ForeColor.RGB = RGB(colorBulletL.R, colorBulletL.G, colorBulletL.B)
                        xlSeriesLW.Format.Line.Weight = 1
                        xlSeriesLW.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        xlSeriesLW.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesLW.Format.Line.ForeColor.RGB = RGB(colorBulletL.R, colorBulletL.G, colorBulletL.B)
                        xlSeriesLW.Format.Line.Weight = 1
                        xlSeriesLW.Format.Fill.Patterned(msoPatternColumnL)
                        xlSeriesLW.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                        xlSeriesLW.Format.Fill.ForeColor.RGB = RGB(colorBulletL.R, colorBulletL.G, colorBulletL.B)
                End Select

                xlSeriesLW = Nothing

            End If

            '## serie actual

            Dim xlSeriesAW As Excel.Series

            If Not Actual = "" Then
            ' The Actual series follows the same steps. Because only rows 4 to 7 of its name hold
            ' values, it draws as a narrower bar.
            xlSActual = xlSeriesCollection.NewSeries

            xlSeriesAW = xlSActual
            xlSeriesAW.Values = DAC
            If b3 = True Then
                xlSeriesAW.XValues = AX
            End If
            xlSeriesAW.Name = "Actual"
            xlSeriesAW.ChartType = XlChartType.xlBarStacked

            Select Case patternA
                Case 0
                    xlSeriesAW.Format.Line.Visible = MsoTriState.msoTrue
                    xlSeriesAW.Format.Line.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                    xlSeriesAW.Format.Line.Weight = 1
                    xlSeriesAW.Format.Fill.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                Case 1
                    xlSeriesAW.Format.Line.Visible = MsoTriState.msoTrue
                    xlSeriesAW.Format.Line.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                    xlSeriesAW.Format.Line.Weight = 1
                    xlSeriesAW.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                Case Else
                    xlSeriesAW.Format.Line.Visible = MsoTriState.msoTrue
                    xlSeriesAW.Format.Line.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                    xlSeriesAW.Format.Line.Weight = 1
                    xlSeriesAW.Format.Fill.Patterned(msoPatternColumnA)
                    xlSeriesAW.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                    xlSeriesAW.Format.Fill.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
            End Select

            xlSeriesAW = Nothing
            End If

            ' TARGET

            If Not Target = "" Then

                ' The Target series is a scatter with a single point at (target, 0). Its visible
                ' line comes from the error bar, not from the point, which has no marker.
                xlSTarget = xlSeriesCollection.NewSeries

                ' Values 0 puts the point on the bottom of the 0 to 10 span, where the upward
                ' error bar starts.
                xlSTarget.Values = 0
                ' The X value comes from the one-cell TargetLine name, so the line follows the
                ' target cell.
                xlSTarget.XValues = DTM
                xlSTarget.Name = "Target"
                xlSTarget.ChartType = XlChartType.xlXYScatter

                With xlSTarget
                    .Format.Line.Visible = MsoTriState.msoTrue
                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone

                    ' A fixed +10 Y error bar draws a vertical line from y 0 to y 10. Example:
                    ' target 100 gives a line from (100, 0) to (100, 10), the full height of the
                    ' bands.
                    .ErrorBar(XlErrorBarDirection.xlY, XlErrorBarInclude.xlErrorBarIncludePlusValues, XlErrorBarType.xlErrorBarTypeFixedValue, 10)

                    .HasErrorBars = True

                    xlErrY = xlSTarget.ErrorBars

                    ' With no cap, the target line ends flat at both ends.
                    xlErrY.EndStyle = XlEndStyleCap.xlNoCap

                    With xlErrY

                        ' The line takes the target colour at weight 4, plus the dash and compound
                        ' styles chosen above.
                        .Format.Line.ForeColor.RGB = RGB(colorBulletT.R, colorBulletT.G, colorBulletT.B)
                        .Format.Line.Weight = 4
                        .Format.Line.DashStyle = patternLineDash
                        .Format.Line.Style = patternLineWidth

                    End With

                End With

            End If

            ' VARIATIONS 

            '    positivi

            Dim xlSeriesVpP As Excel.Series

            ' Positive and Negative are added only when PlotVar is set and Actual, respectively
            ' Target, is given. They use patternV2 and patternV1 respectively.
            If PlotVar = True AndAlso Not Actual = "" Then

                xlSVarP = xlSeriesCollection.NewSeries

                xlSeriesVpP = xlSVarP
                ' DP names the Positive column, where only data rows 4 and 5 hold the actual
                ' value.
                xlSeriesVpP.Values = DP
                If b3 = True Then
                    xlSeriesVpP.XValues = AX
                End If
                xlSeriesVpP.Name = "Positive"
                xlSeriesVpP.ChartType = XlChartType.xlBarStacked

                Select Case patternV2
                    Case 0
                        xlSeriesVpP.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVpP.Format.Line.ForeColor.RGB = RGB(colorBulletV.R, colorBulletV.G, colorBulletV.B)
                        xlSeriesVpP.Format.Line.Weight = 1
                        xlSeriesVpP.Format.Fill.ForeColor.RGB = RGB(colorBulletV.R, colorBulletV.G, colorBulletV.B)
                    Case 1
                        xlSeriesVpP.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVpP.Format.Line.ForeColor.RGB = RGB(colorBulletV.R, colorBulletV.G, colorBulletV.B)
                        xlSeriesVpP.Format.Line.Weight = 1
                        xlSeriesVpP.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        xlSeriesVpP.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVpP.Format.Line.ForeColor.RGB = RGB(colorBulletV.R, colorBulletV.G, colorBulletV.B)
                        xlSeriesVpP.Format.Line.Weight = 1
                        xlSeriesVpP.Format.Fill.Patterned(msoPatternColumnV2)
                        xlSeriesVpP.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                        xlSeriesVpP.Format.Fill.ForeColor.RGB = RGB(colorBulletV.R, colorBulletV.G, colorBulletV.B)
                End Select

                xlSeriesVpP = Nothing

            End If

            ' Variations negative

            Dim xlSeriesVpN As Excel.Series

            If PlotVar = True AndAlso Not Target = "" Then

                xlSVarN = xlSeriesCollection.NewSeries

                xlSeriesVpN = xlSVarN
                ' DN names the Negative column, where data rows 4 and 5 hold the target value,
                ' drawn in the colour VarSettings assigned to colorBulletW.
                xlSeriesVpN.Values = DN
                If b3 = True Then
                    xlSeriesVpN.XValues = AX
                End If
                xlSeriesVpN.Name = "Negative"
                xlSeriesVpN.ChartType = XlChartType.xlBarStacked

                Select Case patternV1
                    Case 0
                        xlSeriesVpN.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVpN.Format.Line.ForeColor.RGB = RGB(colorBulletW.R, colorBulletW.G, colorBulletW.B)
                        xlSeriesVpN.Format.Line.Weight = 1
                        xlSeriesVpN.Format.Fill.ForeColor.RGB = RGB(colorBulletW.R, colorBulletW.G, colorBulletW.B)
                    Case 1
                        xlSeriesVpN.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVpN.Format.Line.ForeColor.RGB = RGB(colorBulletW.R, colorBulletW.G, colorBulletW.B)
                        xlSeriesVpN.Format.Line.Weight = 1
                        xlSeriesVpN.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        xlSeriesVpN.Format.Line.Visible = MsoTriState.msoTrue
                        xlSeriesVpN.Format.Line.ForeColor.RGB = RGB(colorBulletW.R, colorBulletW.G, colorBulletW.B)
                        xlSeriesVpN.Format.Line.Weight = 1
                        xlSeriesVpN.Format.Fill.Patterned(msoPatternColumnV1)
                        xlSeriesVpN.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                        xlSeriesVpN.Format.Fill.ForeColor.RGB = RGB(colorBulletW.R, colorBulletW.G, colorBulletW.B)
                End Select

                xlSeriesVpN = Nothing

            End If

            '## serie blanks

            Dim xlSeriesBW As Excel.Series

            ' The Blank series is added when Target is given. It plots the min(actual, target) rows
            ' and reuses the Actual pattern and colour.
            If Not Target = "" Then
            xlSBlank = xlSeriesCollection.NewSeries

            xlSeriesBW = xlSBlank

            ' DT names the min(actual, target) rows of the Target column. The Select below styles
            ' this series like the Actual bar.
            xlSeriesBW.Values = DT
            If b3 = True Then
                xlSeriesBW.XValues = AX
            End If
            xlSeriesBW.Name = "Blank"
            xlSeriesBW.ChartType = XlChartType.xlBarStacked
            Select Case patternA
                Case 0
                    xlSeriesBW.Format.Line.Visible = MsoTriState.msoTrue
                    xlSeriesBW.Format.Line.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                    xlSeriesBW.Format.Line.Weight = 1
                    xlSeriesBW.Format.Fill.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                Case 1
                    xlSeriesBW.Format.Line.Visible = MsoTriState.msoTrue
                    xlSeriesBW.Format.Line.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                    xlSeriesBW.Format.Line.Weight = 1
                    xlSeriesBW.Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                Case Else
                    xlSeriesBW.Format.Line.Visible = MsoTriState.msoTrue
                    xlSeriesBW.Format.Line.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
                    xlSeriesBW.Format.Line.Weight = 1
                    xlSeriesBW.Format.Fill.Patterned(msoPatternColumnA)
                    xlSeriesBW.Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                    xlSeriesBW.Format.Fill.ForeColor.RGB = RGB(colorBulletA.R, colorBulletA.G, colorBulletA.B)
            End Select

            xlSeriesBW = Nothing
            End If

            If Not Target = "" Then

                ' The marker needs both a Target and PlotMarker, because its X values come from
                ' the target marker column filled only when Target is given.
                If PlotMarker = True Then

                    Dim xCoord(0 To 1) As Double

                    ' Both points sit at y = 10, the top end of the target error bar, so the label
                    ' appears above the target line.
                    xCoord(0) = 10
                    xCoord(1) = 10

                    xlSTargetMarker = xlSeriesCollection.NewSeries

                    xlSTargetMarker.Values = xCoord
                    ' DB covers the two target cells, which puts both points at (target, 10).
                    xlSTargetMarker.XValues = DB
                    xlSTargetMarker.Name = "Target marker"
                    xlSTargetMarker.ChartType = XlChartType.xlXYScatter

                    With xlSTargetMarker
                        .Format.Line.Visible = MsoTriState.msoTrue
                        .Format.Line.ForeColor.RGB = RGB(colorBulletT.R, colorBulletT.G, colorBulletT.B)
                        .Format.Fill.ForeColor.RGB = RGB(colorBulletT.R, colorBulletT.G, colorBulletT.B)

                        .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone

                        ' Turning on data labels gives one label per point. The loop keeps the
                        ' first label and deletes the others, leaving a single label.
                        xlSTargetMarker.HasDataLabels = True

                        xlDLs = xlSTargetMarker.DataLabels

                        Dim rngdl2 As String = ""

                        ' xlDLs.Count is read once when the loop starts, so deleting labels inside
                        ' the loop does not change the bound.
                        For dli As Integer = 1 To xlDLs.Count

                            ' raffinamento dl

                            If dli = 1 Then

                                xlDL = xlDLs.Item(dli)
                                xlCalc = xlCalcSheet.Range(ChBulletHorCol9 & ChBulletHorRow1)
                                rngdl2 = xlCalc.Address(, , XlReferenceStyle.xlA1)
                                ' Linking the label to the "Target" header cell means that editing
                                ' the cell's text changes the label.
                                xlDL.Formula = "=" & xlCalcSheet.Name & "!" & rngdl2

                                With xlDL
                                    .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                                    .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                    .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                                    .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                                    .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                                    .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                                    .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                                    .Format.Fill.Visible = MsoTriState.msoTrue
                                    .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                    .Format.SoftEdge.Radius = 2.1
                                    ' Places the label above the point at y = 10, so it sits over
                                    ' the end of the target line.
                                    .Position = XlDataLabelPosition.xlLabelPositionAbove
                                    .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                                    ' With wrapping off and the shape sized to the text, the label
                                    ' stays on one line however long the linked text is.
                                    .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                                    .Format.TextFrame2.Orientation = MsoTextOrientation.msoTextOrientationHorizontal
                                End With

                                xlCalc = Nothing
                                xlDL = Nothing

                            Else

                                xlDL = xlDLs.Item(dli)
                                xlDL.Delete()
                                xlDL = Nothing

                            End If

                        Next

                        xlDLs = Nothing

                    End With

                End If

            End If

            With xlChtWkb

                ' Set again after all series exist, so values in hidden cells stay plotted.
                .PlotVisibleOnly = False

                ' The title and the legend are removed only if present, since deleting a missing
                ' title would throw.
                If xlChtWkb.HasTitle = True Then
                    .ChartTitle.Delete()
                End If

                If xlChtWkb.HasLegend = True Then
                    .HasLegend = False
                End If
            End With

            ' Axes(, xlPrimary) returns the axes collection. _Default then picks the primary value
            ' axis, whose gridlines are turned off before it is deleted.
            xlAxisHolder = xlChtWkb.Axes(, XlAxisGroup.xlPrimary)

            xlAxis = xlAxisHolder._Default(XlAxisType.xlValue, XlAxisGroup.xlPrimary)
            xlAxis.HasMajorGridlines = False
            xlAxis.HasMinorGridlines = False
            xlAxis.Delete()

            ' Tick label orientation 0 means horizontal text.
            Dim xlOAX As Integer = 0

            ' asse fittizio
            xlAxis3 = xlSeriesCollection.NewSeries
            ' The dummy Axis series runs from (0, 0) to (0, 10). Its black, weight-2 solid line
            ' marks value zero across the full band height. The line is first hidden and then
            ' shown again, so the last Visible assignment is the one that counts.
            xlAxis3.Values = Bands
            xlAxis3.XValues = CBands
            xlAxis3.Name = "Axis"
            xlAxis3.ChartType = XlChartType.xlXYScatterLines

            With xlAxis3
                .Format.Fill.Visible = MsoTriState.msoFalse
                .Format.Line.Visible = MsoTriState.msoFalse
                .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                .Format.Line.Visible = MsoTriState.msoTrue
                .Format.Line.ForeColor.RGB = RGB(0, 0, 0)
                .Format.Line.Weight = 2
                .Format.Line.DashStyle = MsoLineDashStyle.msoLineSolid
                .Format.Line.Style = MsoLineStyle.msoLineSingle
            End With

            ' The primary category axis carries the label from the axis column when b3 is True.
            xlAxis2 = xlChtWkb.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)

            If b3 = True Then

                With xlAxis2

                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .TickLabels.Font.Name = My.Settings.StyleActiveFontALabelsFont.Name
                    .TickLabels.Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                    .TickLabels.Font.Bold = My.Settings.StyleActiveFontALabelsFont.Bold
                    .TickLabels.Font.Italic = My.Settings.StyleActiveFontALabelsFont.Italic
                    .TickLabels.Font.Underline = My.Settings.StyleActiveFontALabelsFont.Underline
                    .TickLabels.Font.Strikethrough = My.Settings.StyleActiveFontALabelsFont.Strikeout
                    .TickLabels.Font.Color = My.Settings.StyleActiveFontALabelsColor

                    .TickLabels.Orientation = xlOAX
                    ' xlTickLabelPositionLow puts the label at the low end of the value axis,
                    ' beside the bars.
                    .TickLabelPosition = Microsoft.Office.Interop.Excel.XlTickLabelPosition.xlTickLabelPositionLow

                End With

            Else

                With xlAxis2

                    .Format.Fill.Visible = MsoTriState.msoFalse
                    .Format.Line.Visible = MsoTriState.msoFalse
                    .TickLabels.Font.Name = My.Settings.StyleActiveFontALabelsFont.Name
                    .TickLabels.Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                    .TickLabels.Font.Bold = My.Settings.StyleActiveFontALabelsFont.Bold
                    .TickLabels.Font.Italic = My.Settings.StyleActiveFontALabelsFont.Italic
                    .TickLabels.Font.Underline = My.Settings.StyleActiveFontALabelsFont.Underline
                    .TickLabels.Font.Strikethrough = My.Settings.StyleActiveFontALabelsFont.Strikeout
                    .TickLabels.Font.Color = My.Settings.StyleActiveFontALabelsColor

                    .TickLabels.Orientation = xlOAX
                    ' Without labels, tick labels are turned off here, and the axis itself is
                    ' deleted further down.
                    .TickLabelPosition = Microsoft.Office.Interop.Excel.XlTickLabelPosition.xlTickLabelPositionNone

                End With

            End If

            ' gap

            If Not High = "" Then
                ' The bar group is taken from the first existing bar series, in the order High,
                ' Mid, Low, Actual. If none of the four is given, the holder stays Nothing and the
                ' next line throws, so the Catch block deletes the chart.
                xlChartGroupHolder = xlSHigh.Parent
            ElseIf Not Mid = "" Then
                xlChartGroupHolder = xlSMid.Parent
            ElseIf Not Low = "" Then
                xlChartGroupHolder = xlSLow.Parent
            ElseIf Not Actual = "" Then
                xlChartGroupHolder = xlSActual.Parent
            End If

            ' Zero gap and full overlap make the ten categories touch, so each band reads as one
            ' solid block and the Actual bar's four rows read as one bar.
            xlChartGroupHolder.GapWidth = 0
            xlChartGroupHolder.Overlap = 100

            If xlChtWkb.HasLegend = True Then
                xlChtWkb.HasLegend = False
            End If

            ' The value axis removed earlier is switched back on. Its tick marks, fill and line
            ' are then hidden, so it does not show.
            xlChtWkb.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlPrimary) = True

            If xlChtWkb.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlPrimary) Then

                xlAxis4 = xlChtWkb.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                xlAxis4.MinorTickMark = XlTickMark.xlTickMarkNone
                xlAxis4.MajorTickMark = XlTickMark.xlTickMarkNone
                xlAxis4.Format.Fill.Visible = MsoTriState.msoFalse
                xlAxis4.Format.Line.Visible = MsoTriState.msoFalse
                xlAxis4 = Nothing

            End If

            ' The secondary value scale is fixed to 0 to 10, the y span used by the target line,
            ' the marker and the Axis line, before that axis is deleted.
            If xlChtWkb.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) Then
                xlAxis4 = xlChtWkb.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                xlAxis4.MinimumScale = 0
                xlAxis4.MaximumScale = 10
                xlAxis4.Delete()
                xlAxis4 = Nothing
            End If

            ' When no label input is given, the primary category axis is deleted as well.
            If b3 = False Then

                If xlChtWkb.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) Then
                    xlAxis4 = xlChtWkb.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                    xlAxis4.Delete()
                    xlAxis4 = Nothing
                End If

            End If

            ' Any secondary category axis is removed in every case.
            If xlChtWkb.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlSecondary) Then
                xlAxis4 = xlChtWkb.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary)
                xlAxis4.Delete()
                xlAxis4 = Nothing
            End If

            xlPlotArea = xlChtWkb.PlotArea
            xlChartArea = xlChtWkb.ChartArea


            With xlPlotArea

                ' The plot area and the chart area get no fill and no border, so only the series
                ' show over the worksheet.
                .Format.Fill.Visible = MsoTriState.msoFalse
                .Format.Line.Visible = MsoTriState.msoFalse

            End With

            With xlChartArea

                .Format.Fill.Visible = MsoTriState.msoFalse
                .Format.Line.Visible = MsoTriState.msoFalse

            End With

            With xlPlotArea
                ' The plot area is selected before it is moved and resized, which leaves the chart
                ' selected until the range is reselected at the end.
                .Select()

                ' The negative offsets of -2 and -3 points pull the plot area just beyond the
                ' chart area's top-left edge.
                .InsideLeft = -2
                .InsideTop = -3

                .Left = -2
                .Top = -3

                ' Inner and outer sizes are both set from the current chart area, 1 point shorter
                ' in height.
                .InsideWidth = xlChartArea.Width
                .InsideHeight = xlChartArea.Height - 1

                .Width = xlChartArea.Width
                .Height = xlChartArea.Height - 1

                ' The final chart height is twice b1. Example: b1 = 15 gives 30 points, replacing
                ' the provisional 60.
                xlChartArea.Height = b1 * 2

            End With

            ' Moves the selection from the chart's plot area back to the destination range on the
            ' worksheet.
            xlBaseRange.Select()

        Catch ExH As Exception

            ' The exception is logged with its stack before the user is told.
            Log.Error(ExH, "Error during bullet horizontal chart creation (inside sub)")

            Dim ChartObject As Excel.ChartObject = Nothing

            Try

                ' The message box always appears before the cleanup, even when no chart was
                ' created yet.
                MsgBox(VELBENO_Language.MsgChartCreationError, vbInformation + vbOKOnly, VELBENO_Language.MsgBoxTITLE)
                If Not IsNothing(xlChtWkb) Then
                    ' A chart's Parent is its ChartObject. Deleting that object removes the chart,
                    ' but calc sheet rows and names written before the failure remain.
                    ChartObject = xlChtWkb.Parent
                    ChartObject.Delete()
                End If

            Catch ExHH As Exception

                ' An error while cleaning up is logged only, so the method still returns normally.
                Log.Error(ExHH, "Inner error while deleting bullet horizontal chart due to exception being thrown during creation procedure.")

            Finally

                ' Runs whether or not the delete succeeded, since ChartObject may already hold a
                ' reference.
                VELBENO_COM.Release(ChartObject)

            End Try

        Finally

            ' Every COM variable is passed to Release, roughly in the reverse order it was
            ' acquired, with the chart parts first and the workbook last. The loop temporaries
            ' that were set to Nothing after each use are no longer held here.
            VELBENO_COM.Release(xlChartArea)
            VELBENO_COM.Release(xlPlotArea)
            VELBENO_COM.Release(xlDL)
            VELBENO_COM.Release(xlDLs)
            VELBENO_COM.Release(xlChartGroupHolder2)
            VELBENO_COM.Release(xlChartGroupHolder)
            VELBENO_COM.Release(xlAxis4)
            VELBENO_COM.Release(xlScaleMinS)
            VELBENO_COM.Release(xlScaleMaxS)
            VELBENO_COM.Release(xlAxis2)
            VELBENO_COM.Release(xlAxis3)
            VELBENO_COM.Release(xlAxis)
            VELBENO_COM.Release(xlAxisHolder)
            VELBENO_COM.Release(xlSLow)
            VELBENO_COM.Release(xlSMid)
            VELBENO_COM.Release(xlSHigh)
            VELBENO_COM.Release(xlSActual)
            VELBENO_COM.Release(xlSTarget)
            VELBENO_COM.Release(xlSVarP)
            VELBENO_COM.Release(xlSVarN)
            VELBENO_COM.Release(xlSBlank)
            VELBENO_COM.Release(xlSTargetMarker)
            VELBENO_COM.Release(xlSeriesCollection)
            VELBENO_COM.Release(xlSeries)
            VELBENO_COM.Release(xlSPoint)
            VELBENO_COM.Release(xlNewChartObject)
            VELBENO_COM.Release(xlChartObjects)
            VELBENO_COM.Release(xlTheShape)
            VELBENO_COM.Release(xlChartObjectsHolder)
            VELBENO_COM.Release(xlChtWkb)
            VELBENO_COM.Release(xlLabelHolder)
            VELBENO_COM.Release(xlShpHandle)
            VELBENO_COM.Release(xlBulletHor)
            VELBENO_COM.Release(xlNameScaleMax)
            VELBENO_COM.Release(xlNameScaleMin)
            VELBENO_COM.Release(xlNameScaleMinEdit)
            VELBENO_COM.Release(xlNameScaleMaxEdit)
            VELBENO_COM.Release(xlNameTargetMarker)
            VELBENO_COM.Release(xlNameAxis)
            VELBENO_COM.Release(xlNameLow)
            VELBENO_COM.Release(xlNameMid)
            VELBENO_COM.Release(xlNameHigh)
            VELBENO_COM.Release(xlNameActualAdd)
            VELBENO_COM.Release(xlNameTargetLine)
            VELBENO_COM.Release(xlNameTargetAdd)
            VELBENO_COM.Release(xlNamePositiveAdd)
            VELBENO_COM.Release(xlNameNegativeAdd)
            VELBENO_COM.Release(xlCClst)
            VELBENO_COM.Release(xlCCBR)
            VELBENO_COM.Release(xlCalcSheetName)
            VELBENO_COM.Release(xlOutsideCategories)
            VELBENO_COM.Release(xlErrY)
            VELBENO_COM.Release(XHCCTarget)
            VELBENO_COM.Release(xlCCTH)
            VELBENO_COM.Release(xlCCActual)
            VELBENO_COM.Release(xlCCA)
            VELBENO_COM.Release(xlCalc)
            VELBENO_COM.Release(xlActualRange)
            VELBENO_COM.Release(xlTargetRange)
            VELBENO_COM.Release(xlAxisRange)
            VELBENO_COM.Release(xlCCH)
            VELBENO_COM.Release(xlCCM)
            VELBENO_COM.Release(xlSH)
            VELBENO_COM.Release(xlOutsideData)
            VELBENO_COM.Release(xlDest)
            VELBENO_COM.Release(xlLowBulletRange1)
            VELBENO_COM.Release(xlLowBulletRange2)
            VELBENO_COM.Release(xlLowBulletRange3)
            VELBENO_COM.Release(xlMidBulletRange2)
            VELBENO_COM.Release(xlHighBulletRange3)
            VELBENO_COM.Release(xlBaseRange)
            VELBENO_COM.Release(xlAxis1)
            VELBENO_COM.Release(xlLow)
            VELBENO_COM.Release(xlMid)
            VELBENO_COM.Release(xlHigh)
            VELBENO_COM.Release(xlActual)
            VELBENO_COM.Release(xlTarget)
            VELBENO_COM.Release(xlNameCustom)
            VELBENO_COM.Release(xlCalcSheet)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlActwb)
            VELBENO_COM.Release(xlWkb)

        End Try

    End Sub

End Class
