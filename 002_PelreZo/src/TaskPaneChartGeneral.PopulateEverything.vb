' Fills the chart task pane's data-point pickers from the current Excel selection, using workbook
' names built from the name of the first shape inside each chart. When the chart area or plot area
' of an activated chart is selected, it fills CbxPoint with one labelled entry per data row. It
' also rebuilds CbxCutPos and CbxCutNeg, adding a unit suffix for relative variance charts. When
' several shapes are selected on the sheet, it rebuilds GlobalChartsList with one tuple per series
' range it finds and fills CbxPointMulti with row numbers up to the longest range. CbxSeries must
' already hold the user's series choice, and ChartNameCheck, SeriesDict and
' TaskPaneChartVarianceLine.GetFormattedTextFromCell supply the chart type, line series ids and
' label text. The COM objects held in the method's locals are released in one Finally block,
' whether or not an error occurred.
Imports System.Deployment.Internal.CodeSigning
Imports System.Diagnostics.Eventing
Imports System.Windows.Ink
Imports System.Windows.Media.Media3D
Imports ObroVik.XL
Imports NLog
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO
Imports System.Data.Common
Imports System.Windows.Interop
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Windows.Annotations
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports QlmLicenseLib
Imports System.Windows
Imports System.Windows.Controls
Imports WPF = System.Windows
Imports System.Windows.Shapes
Imports System.Runtime.InteropServices.Marshal


Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane


#Region "Methods"

    ''' <summary>
    ''' Reads ExcelApp.Selection and branches on its COM type name. A selection of any type other
    ''' than those handled leaves every picker untouched. An error outside the inner Try blocks
    ''' stops the population and is only logged, so the combo boxes can be left partly filled.
    ''' </summary>
    Private Sub PopulateEverything()

        ' The Application comes from AddinModule.CurrentInstance and is not passed to Release in
        ' the Finally block, unlike the objects obtained from it.
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp

        ' We want to be able to at least try to release all objects, errors or not.
        Dim MouseSelection As Object = Nothing
        Dim WB As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim Ch1 As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim Shapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
        Dim oShape As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim Rng1 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim Names As Microsoft.Office.Interop.Excel.Names = Nothing
        Dim Name1 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim RngText As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim RngValue As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim RngPercent As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim RngTextAll As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim RngValueAll As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim Name2 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim RngPosNeg As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim oSelectedShapes As Microsoft.Office.Interop.Excel.ShapeRange = Nothing
        ' Declared as Object so that the Type and Chart members of each selected shape can be read
        ' late-bound without a cast.
        Dim oShapeHandling As Object = Nothing

        Try

            ' The selection is read once, and its type decides the whole flow below.
            MouseSelection = ExcelApp.Selection

            ' VB.TypeName returns the COM interface name of the selection. It is ChartArea or
            ' PlotArea when an element of an activated chart is picked, and DrawingObjects for a
            ' group of selected sheet shapes.
            Select Case VB.TypeName(MouseSelection)

                Case "ChartArea", "PlotArea"
                    WB = ExcelApp.ActiveWorkbook
                    Names = WB.Names
                    ' ActiveChart is the chart whose area is selected. The lookup key for its
                    ' workbook names is carried by the first shape embedded in it, not by the
                    ' chart object itself.
                    Ch1 = ExcelApp.ActiveChart
                    Shapes = Ch1.Shapes
                    oShape = Shapes.Item(1)
                    Dim ChartName As String = oShape.Name
                    Dim ChartNameSecondIndex As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                    ' Everything before the first '#' in the shape name is the key. If the name
                    ' has no '#', IndexOf returns -1 and Substring throws, and the outer Catch
                    ' logs this before any combo box has been changed.
                    Dim ChartNameThirdIndex As Integer = oShape.Name.IndexOf("#")
                    ' Replaces every occurrence of the chart prefix with the general prefix; start
                    ' 1 and count -1 mean all occurrences, and Binary means case-sensitive. The
                    ' result is the stem that every named range below extends with a suffix.
                    Dim ShapeNameReplaced As String = VB.Replace(oShape.Name.Substring(0, ChartNameThirdIndex), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, VB.CompareMethod.Binary)
                    Dim CutNamePlNe As String = ""
                    Dim RowCount As Integer = 0
                    ' Nothing is passed here, but the chart object is passed in the
                    ' multi-selection branch. The returned type string selects every name suffix
                    ' in the rest of this branch.
                    Dim ChartType As String = ChartNameCheck(Nothing)
                    Select Case ChartType
                        Case "STACKEDHORSTD", "STACKEDVERSTD"
                            ' In VB, & binds more loosely than +, so the index is incremented
                            ' before concatenation. SelectedIndex 1 gives the stem plus '_VL0_2',
                            ' and index 0 gives '_VL0_1'.
                            CutNamePlNe = ShapeNameReplaced & "_VL0_" & CbxSeries.SelectedIndex + 1
                        Case "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEVERABS", "VARIANCEVERREL", "VARIANCEWATHOR", "VARIANCEWATVER"
                            ' For these variance types, index 1 selects the back series. Any other
                            ' index, including -1 for no selection, selects the front series.
                            If CbxSeries.SelectedIndex = 1 Then
                                CutNamePlNe = ShapeNameReplaced & "_LAB_BACK_VAL_PL"
                            Else
                                CutNamePlNe = ShapeNameReplaced & "_LAB_FRONT_VAL_PL"
                            End If
                        Case "VARIANCEAREAINPUT"
                            CutNamePlNe = ShapeNameReplaced & "_LAB_FRONT_VAL_PL"
                        Case "LINE", "STEP"
                            ' Line and step charts map the chosen series text back to its numeric
                            ' id through SeriesDict. If no value matches, FirstOrDefault returns a
                            ' default pair, and that pair's Key is used as the id.
                            Dim firstMatch = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeries.SelectedItem)
                            Dim SerID As Integer = firstMatch.Key
                            CutNamePlNe = ShapeNameReplaced & "_VL0_" & SerID
                        ' All remaining types have a front and a back value range, told apart by
                        ' the F or B suffix.
                        Case Else
                            If CbxSeries.SelectedIndex = 1 Then
                                CutNamePlNe = ShapeNameReplaced & "_VL0_B"
                            Else
                                CutNamePlNe = ShapeNameReplaced & "_VL0_F"
                            End If
                    End Select

                    'via name of the chart finding the right chart to correctly interpret which range is picked up among the PIs available ON THE RIGHT 


                    Rng1 = Names.Item(CutNamePlNe).RefersToRange
                    ' The cell count of this value range becomes RowCount, which sets how many
                    ' rows both label loops below read from the label ranges.
                    RngText = Rng1.Cells
                    RowCount = RngText.Count

                    'clear cbx first!
                    CbxPoint.SelectedIndex = -1
                    CbxPoint.SelectedIndex = -1
                    CbxPoint.Items.Clear()
                    CbxPoint.SelectedIndex = -1
                    CbxPoint.SelectedIndex = -1
                    CbxPoint.Items.Clear()
                    ' Item 0 is the all-points entry, so each later entry i corresponds to data
                    ' row i.
                    CbxPoint.Items.Add(VELBENO_Language.TPLabelsAll)

                    Dim CutNamePlNeLab As String = ""
                    Dim CutNamePlNeNeg As String = ""
                    ' In the two-range loop, a cell whose value equals one of these fixed codes is
                    ' treated as having no label, the same as Nothing or text that is only
                    ' whitespace.
                    Dim ErrorValues As Object() = {-2146826246, -2146826281, -2146826273, -2146826265, -2146826259, -2146826288, -2146826252}
                    Dim LabelText As String
                    Select Case ChartType
                        ' Cases where Plus and Negative labels are interlaced as per original (shifted below bars)
                        Case "COLUMN", "BAR"
                            ' Column and bar charts keep positive and negative labels in separate
                            ' PL and MN ranges for each front or back series. The loop below
                            ' shows, for each row, whichever of the two ranges has text.
                            If CbxSeries.SelectedIndex = 1 Then
                                CutNamePlNeLab = ShapeNameReplaced & "_LAB_BACK_VAL_PL"
                                CutNamePlNeNeg = ShapeNameReplaced & "_LAB_BACK_VAL_MN"
                            Else
                                CutNamePlNeLab = ShapeNameReplaced & "_LAB_FRONT_VAL_PL"
                                CutNamePlNeNeg = ShapeNameReplaced & "_LAB_FRONT_VAL_MN"
                            End If
                            ' Cases where Plus and Negative labels are in same named range (as per original the first series gets its labels displayed and then replaced by the second series labels' values)
                        Case "VARIANCEHORABS", "VARIANCEVERABS"
                            CutNamePlNeLab = ShapeNameReplaced & "_LAB_FRONT_VAL_PL"
                            CutNamePlNeNeg = ShapeNameReplaced & "_LAB_FRONT_VAL_MN"
                        ' Relative variance charts take their label text from the positive-sum and
                        ' negative-sum data ranges instead of from label ranges.
                        Case "VARIANCEHORREL", "VARIANCEVERREL"
                            CutNamePlNeLab = ShapeNameReplaced & "_DATA_POSSUM"
                            CutNamePlNeNeg = ShapeNameReplaced & "_DATA_NEGSUM"
                            ' Cases where Plus and Negative labels are in same named range (as per original the first series gets its labels displayed but covered by the second series labels' values)
                        Case "VARIANCEAREAZERO"
                            CutNamePlNeLab = ShapeNameReplaced & "_LAB_FRONT_VAL_PL"
                            CutNamePlNeNeg = ShapeNameReplaced & "_LAB_FRONT_VAL_MN"
                        Case "VARIANCEAREAINPUT"
                            If CbxSeries.SelectedIndex = 1 Then
                                CutNamePlNeLab = ShapeNameReplaced & "_LABELS_BACK_POS"
                                CutNamePlNeNeg = ShapeNameReplaced & "_LABELS_BACK_NEG"
                            Else
                                CutNamePlNeLab = ShapeNameReplaced & "_LABELS_FRONT_POS"
                                CutNamePlNeNeg = ShapeNameReplaced & "_LABELS_FRONT_NEG"
                            End If
                        Case "LINE", "STEP"
                            Dim firstMatch = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeries.SelectedItem)
                            Dim SerID As Integer = firstMatch.Key
                            CutNamePlNeLab = ShapeNameReplaced & "_LAB_DATA_" & SerID & "_VAL_PL"
                            CutNamePlNeNeg = ShapeNameReplaced & "_LAB_DATA_" & SerID & "_VAL_MN"
                            'Others use the same
                        Case "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                            ' These types have only one label range, so CutNamePlNeNeg stays empty
                            ' and the single-range loop below is used.
                            CutNamePlNeLab = ShapeNameReplaced & "_DATA_LABWART"
                        Case "FOOTHOR", "FOOTVER"
                            If CbxSeries.SelectedIndex = 1 Then
                                CutNamePlNeLab = ShapeNameReplaced & "_LAB_BACK_VAL"
                            Else
                                CutNamePlNeLab = ShapeNameReplaced & "_LAB_FRONT_VAL"
                            End If
                        ' For tornado charts, index 1 picks the PL range and any other index picks
                        ' the MN range.
                        Case "TORNADO"
                            If CbxSeries.SelectedIndex = 1 Then
                                CutNamePlNeLab = ShapeNameReplaced & "_DATA_LAB_PL"
                            Else
                                CutNamePlNeLab = ShapeNameReplaced & "_DATA_LAB_MN"
                            End If
                        Case "STACKEDHORSTD", "STACKEDVERSTD"
                            ' There is no underscore before the number here, so SelectedIndex 0
                            ' gives the stem plus '_DATA_LAB_VAL1'.
                            CutNamePlNeLab = ShapeNameReplaced & "_DATA_LAB_VAL" & CbxSeries.SelectedIndex + 1
                    End Select


                    ' A chart type listed in neither Case below gets no per-row entries, and
                    ' CbxPoint then holds only the all-points item.
                    Select Case ChartType
                        Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "LINE", "STEP"
                            RngTextAll = Nothing
                            RngValueAll = Nothing
                            ' Both named ranges must exist. A missing name throws, which ends the
                            ' method through the outer Catch while CbxPoint still holds only the
                            ' all-points item.
                            RngTextAll = Names.Item(CutNamePlNeLab).RefersToRange 'Range with Labels Selected Series
                            RngValueAll = Names.Item(CutNamePlNeNeg).RefersToRange 'Range with complementary labels

                            ' Example: row 3 with a blank primary cell and 5 in the complementary
                            ' cell becomes '(3) ' followed by the formatted text of the
                            ' complementary cell. If both cells are empty, the entry is just '(3)
                            ' '.
                            For rowindexlab As Integer = 1 To RowCount
                                'query all values of the selected series, but if none them via taking always the other (complementary) series. If both series draw label at the same place label must be combined, 
                                'if there is no value for the first series then the value of the 2nd series must be picked.  
                                '"empty collection member brings error when calling .value, dirty solution

                                RngValue = RngTextAll.Item(rowindexlab) 'Individual cell ALL labels
                                ' Item is 1-based and relative to the named range, so row i reads
                                ' the i-th cell of each of the two ranges.
                                RngPercent = RngValueAll.Item(rowindexlab)

                                Dim vals As Object = Nothing
                                ' The raw Value only decides which of the two cells supplies the
                                ' text. The text shown comes from GetFormattedTextFromCell.
                                vals = RngValue.Value
                                If ErrorValues.Contains(vals) OrElse vals Is Nothing OrElse (TypeOf vals Is String AndAlso vals.ToString().Trim() = "") Then
                                    ' The complementary cell is read only when the primary cell
                                    ' counts as empty.
                                    vals = RngPercent.Value
                                    If ErrorValues.Contains(vals) OrElse vals Is Nothing OrElse (TypeOf vals Is String AndAlso vals.ToString().Trim() = "") Then
                                        LabelText = ""
                                    Else
                                        'still delivering nothing, but some characters
                                        LabelText = TaskPaneChartVarianceLine.GetFormattedTextFromCell(RngPercent, ExcelApp)
                                    End If
                                Else
                                    'still delivering nothing, but some characters
                                    LabelText = TaskPaneChartVarianceLine.GetFormattedTextFromCell(RngValue, ExcelApp)
                                End If

                                ' The row-number prefix keeps entries distinct and shows the
                                ' point's position even when its label text is empty.
                                CbxPoint.Items.Add("(" & rowindexlab & ") " & LabelText)
                                LabelText = ""
                                RngValue = Nothing
                                RngPercent = Nothing
                            Next rowindexlab
                        ' For these types each row's label is read from one range with no
                        ' fallback, even when the cell is empty.
                        Case "FOOTHOR", "FOOTVER", "TORNADO", "VARIANCEWATHOR", "VARIANCEWATVER", "WATERFALLHOR", "WATERFALLVER", "STACKEDHORSTD", "STACKEDVERSTD" 'No Neg label pos for stacked std with each series single
                            RngTextAll = Nothing
                            RngTextAll = Names.Item(CutNamePlNeLab).RefersToRange 'Range with Labels Selected Series

                            For rowindexlab As Integer = 1 To RowCount

                                RngValue = RngTextAll.Item(rowindexlab) 'Individual cell ALL labels
                                LabelText = TaskPaneChartVarianceLine.GetFormattedTextFromCell(RngValue, ExcelApp)

                                CbxPoint.Items.Add("(" & rowindexlab & ") " & LabelText)
                                LabelText = ""
                                RngValue = Nothing
                                RngPercent = Nothing
                            Next rowindexlab

                    End Select

                    ' Preselects the all-points entry.
                    CbxPoint.SelectedIndex = 0

                    'Determine if we have Absolute or relative data for 10 20 30
                    Dim ValCheckNFormatRange As String = ""
                    ' Only relative variance charts get a unit suffix on the cut entries. For
                    ' every other type ValCheckNFormatRange stays empty, and the entries are bare
                    ' numbers such as '10'.
                    If ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then

                        Dim ValCheck0 As Integer
                        Dim ValCheck1 As Integer
                        Dim ValCheck2 As Integer
                        Dim ValCheck3 As Integer

                        ' COUNTIF counts the cells of the CHECKNFORMAT range that equal 0, 1, 2
                        ' and 3. Cells holding any other value are not counted toward any of the
                        ' four.
                        Name2 = Names.Item(ShapeNameReplaced & "_DATA_CHECKNFORMAT")
                        RngPosNeg = Name2.RefersToRange
                        ValCheck0 = CInt(ExcelApp.WorksheetFunction.CountIf(RngPosNeg, "0"))
                        ValCheck1 = CInt(ExcelApp.WorksheetFunction.CountIf(RngPosNeg, "1"))
                        ValCheck2 = CInt(ExcelApp.WorksheetFunction.CountIf(RngPosNeg, "2"))
                        ValCheck3 = CInt(ExcelApp.WorksheetFunction.CountIf(RngPosNeg, "3"))
                        'Assign the most recated type DV0 being default ausgewertet
                        Dim ValCheckNFormatMax As Integer = CInt(ExcelApp.WorksheetFunction.Max(ValCheck0, ValCheck1, ValCheck2, ValCheck3))
                        'delivers the highest number as amount of cells out of each type is counted. The type with the count equal to this one is to be chosen.

                        If ValCheckNFormatMax = ValCheck0 Then
                            ' Ties go to the first matching test, in the order 0, 1, 2, 3: counts
                            ' of 4, 4, 1 and 0 give a max of 4 and '%'. A range containing none of
                            ' the four values gives all zeros, a max of 0, and also '%'.
                            ValCheckNFormatRange = "%"
                        ElseIf ValCheckNFormatMax = ValCheck1 Then
                            ValCheckNFormatRange = ""
                        ElseIf ValCheckNFormatMax = ValCheck2 Then
                            ValCheckNFormatRange = "pp"
                        ElseIf ValCheckNFormatMax = ValCheck3 Then
                            ValCheckNFormatRange = "bps"
                        End If

                    End If


                    ' Text is reset separately from Items, so no earlier value stays shown in the
                    ' edit part of the box.
                    CbxCutPos.Items.Clear()
                    CbxCutPos.Text = ""
                    ' The list is 'None' followed by 10 to 200 in steps of 10, 21 items in all,
                    ' each with the suffix chosen above, for example '30pp'.
                    CbxCutPos.Items.Add("None")
                    CbxCutPos.Items.Add("10" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("20" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("30" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("40" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("50" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("60" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("70" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("80" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("90" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("100" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("110" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("120" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("130" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("140" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("150" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("160" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("170" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("180" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("190" & ValCheckNFormatRange)
                    CbxCutPos.Items.Add("200" & ValCheckNFormatRange)
                    ' Nothing is preselected, so the box stays empty until the user picks a cut.
                    CbxCutPos.SelectedIndex = -1
                    ' The negative list is built the same way as the positive list, so the indexes
                    ' match: index 0 is 'None' and index k is 10 times k plus the suffix.
                    CbxCutNeg.Items.Clear()
                    CbxCutNeg.Text = ""
                    CbxCutNeg.Items.Add("None")
                    CbxCutNeg.Items.Add("10" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("20" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("30" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("40" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("50" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("60" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("70" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("80" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("90" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("100" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("110" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("120" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("130" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("140" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("150" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("160" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("170" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("180" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("190" & ValCheckNFormatRange)
                    CbxCutNeg.Items.Add("200" & ValCheckNFormatRange)
                    CbxCutNeg.SelectedIndex = -1

                ' This branch only counts the points of each chart and series for edits across
                ' several charts. It reads no label text.
                Case "DrawingObjects"
                    ' Manages Cosmetics for the chart only

                    Try
                        ' ShapeRange is read late-bound. If the selection does not expose it, the
                        ' error is swallowed and oSelectedShapes stays Nothing, which skips the
                        ' loop but still resets CbxPointMulti to just the all-points entry.
                        oSelectedShapes = MouseSelection.ShapeRange
                    Catch ex As Exception
                    End Try

                    Dim RowCount As Integer = 0

                    If Not oSelectedShapes Is Nothing Then
                        WB = ExcelApp.ActiveWorkbook
                        Names = WB.Names

                        ' GlobalChartsList is rebuilt on each call. Each tuple holds the chart
                        ' name, a series key ('0' for front, '1' for back, or a line series
                        ' display name) and that series' point count.
                        GlobalChartsList.Clear()
                        '                       Each multiselection templating loop
                        For shapecounter As Integer = 1 To oSelectedShapes.Count
                            oShapeHandling = oSelectedShapes.Item(shapecounter)
                            ' Selected shapes that are not charts are skipped and add nothing to
                            ' GlobalChartsList.
                            If oShapeHandling.Type = Microsoft.Office.Core.MsoShapeType.msoChart Then
                                Ch1 = oShapeHandling.Chart
                                Shapes = Ch1.Shapes
                                ' This Try limits a failure, such as a shape name without '#', to
                                ' one chart, and the loop goes on with the next selected shape.
                                Try
                                    oShape = Shapes.Item(1)
                                    Dim ChartName As String = oShape.Name
                                    Dim ChartNameSecondIndex As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                                    Dim ChartNameThirdIndex As Integer = oShape.Name.IndexOf("#")
                                    Dim ShapeNameReplaced As String = VB.Replace(oShape.Name.Substring(0, ChartNameThirdIndex), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, VB.CompareMethod.Binary)
                                    Dim RowCountQuery As Integer = 0
                                    ' The chart object is passed here, so the type is worked out
                                    ' for each selected chart in turn.
                                    Dim ChartType As String = ChartNameCheck(Ch1)
                                    Dim SeriesList As New List(Of String)
                                    Select Case ChartType
                                        ' Stacked charts add no tuples and leave RowCount
                                        ' unchanged.
                                        Case "STACKEDHORSTD", "STACKEDVERSTD"

                                        Case "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEVERABS", "VARIANCEVERREL", "VARIANCEWATHOR", "VARIANCEWATVER", "VARIANCEAREAINPUT"
                                            'This branch would not be able to handle false input, like: the first selected chart is VARIANCEHORABS, the 2nd VARIANCEWATHOR, therefore the 2nd waterfall is handled like a variance which does not work, resulting in no change/error-
                                            'Normally, the way the handling is coded, it should be only same charts/Templates groups again. Therefore, the preliminary approach will be ok as long as the users cannot access directly this function
                                            Try
                                                ' Each series is probed in its own Try, so a chart
                                                ' that lacks its back range still records its front
                                                ' range. The count is the number of cells in the
                                                ' named range.
                                                Rng1 = Names.Item(ShapeNameReplaced & "_LAB_FRONT_VAL_PL").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, "0", RowCountQuery))
                                                ' RowCount keeps the largest count over all charts
                                                ' and series. Charts with 5 and 8 points give 8, so
                                                ' CbxPointMulti later lists 1 to 8.
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_LAB_BACK_VAL_PL").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, "1", RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                        ' Line and step charts probe six value ranges, _VL0_1 to
                                        ' _VL0_6. Only the ranges whose name exists add a tuple,
                                        ' keyed by the matching localized series name.
                                        Case "LINE", "STEP"
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_1").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, VELBENO_Language.TPSeriesLineName1, RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_2").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, VELBENO_Language.TPSeriesLineName2, RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_3").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, VELBENO_Language.TPSeriesLineName3, RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_4").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, VELBENO_Language.TPSeriesLineName4, RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_5").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, VELBENO_Language.TPSeriesLineName5, RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_6").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, VELBENO_Language.TPSeriesLineName6, RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                        ' All other types probe the front range (_VL0_F, key '0')
                                        ' and the back range (_VL0_B, key '1').
                                        Case Else
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_F").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, "0", RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            Rng1 = Nothing
                                            RngText = Nothing
                                            RowCountQuery = 0
                                            Try
                                                Rng1 = Names.Item(ShapeNameReplaced & "_VL0_B").RefersToRange
                                                RngText = Rng1.Cells
                                                RowCountQuery = RngText.Count
                                                GlobalChartsList.Add(Tuple.Create(Ch1.Name, "1", RowCountQuery))
                                                If RowCountQuery > RowCount Then
                                                    RowCount = RowCountQuery
                                                End If
                                            Catch ex As Exception
                                            End Try
                                    End Select

                                    ' Clearing these before the next selected shape means a failed
                                    ' lookup on the next chart cannot reuse objects from this one.
                                    RngText = Nothing
                                    Rng1 = Nothing
                                    oShape = Nothing
                                Catch ex As Exception
                                End Try
                                Shapes = Nothing
                                Ch1 = Nothing
                            End If 'necessary that each of the objects selected is a chart
                        Next shapecounter
                    End If

                    CbxPointMulti.SelectedIndex = -1
                    CbxPointMulti.SelectedIndex = -1
                    CbxPointMulti.Items.Clear()
                    CbxPointMulti.SelectedIndex = -1
                    CbxPointMulti.SelectedIndex = -1
                    CbxPointMulti.Items.Clear()

                    ' After item 0, the entries are the Integer row numbers 1 to RowCount. If
                    ' RowCount is 0, only the all-points item remains.
                    CbxPointMulti.Items.Add(VELBENO_Language.TPLabelsAll)
                    For rowindexlab As Integer = 1 To RowCount
                        CbxPointMulti.Items.Add(rowindexlab)
                    Next rowindexlab

                    ' Preselects the all-points entry.
                    CbxPointMulti.SelectedIndex = 0


            End Select

        Catch ex As Exception
            ' Any exception not handled by an inner Try ends here. It is logged and the method
            ' returns normally, so callers never see the error.
            Log.Error(ex, "Erorr during populating cbx with number of data labels of series")
        Finally

            ' Runs on success and on failure alike. Every listed local is passed to
            ' VELBENO_COM.Release, including locals that were never assigned and are still
            ' Nothing.
            VELBENO_COM.Release(oShapeHandling)
            VELBENO_COM.Release(oSelectedShapes)
            VELBENO_COM.Release(RngPosNeg)
            VELBENO_COM.Release(Name2)
            VELBENO_COM.Release(RngTextAll)
            VELBENO_COM.Release(RngValueAll)
            VELBENO_COM.Release(RngValue)
            VELBENO_COM.Release(RngPercent)
            VELBENO_COM.Release(RngText)
            VELBENO_COM.Release(Name1)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(Rng1)
            VELBENO_COM.Release(oShape)
            VELBENO_COM.Release(Shapes)
            VELBENO_COM.Release(Ch1)
            VELBENO_COM.Release(MouseSelection)
            VELBENO_COM.Release(WB)
        End Try

    End Sub

#End Region

End Class
