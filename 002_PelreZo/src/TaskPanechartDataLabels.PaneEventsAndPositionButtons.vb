' Prepares and drives an Excel task pane that edits chart data labels. Before the pane shows, the
' show handler reads the active chart's type and series count. It then refills the number-format
' lists, the series list and the view-mode list, and resets the format inputs each time. Selecting
' a series runs PopulateEverything, and the position, orientation, reset, missing-label and format
' buttons hand the selected series (one-based), the point index and the series caption to
' VELBENO_Labels. The FrmLoaded flag, set after show and cleared after hide, gates view-mode
' changes so that filling the list does not push a view change.
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports ObroVik.MSO

Imports ExcelInterop = Microsoft.Office.Interop.Excel

Imports ObroVik.PP
Imports ObroVik.XL
Imports System.Media
Imports NLog


Partial Public Class TaskPanechartDataLabels
    Inherits ObroVik.XL.ADXExcelTaskPane



    ''' <summary>
    ''' Runs before each show and rebuilds every list from the current chart, so nothing from an
    ''' earlier chart remains. COM objects taken here are released in the Finally block even when a
    ''' step throws. Any exception is logged rather than propagated, which can leave the pane only
    ''' partly filled.
    ''' </summary>
    Private Sub TaskPanechartDataLabels_ADXBeforeTaskPaneShow(ByVal sender As Object, ByVal e As ObroVik.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow

        Dim ExcelApp As ExcelInterop.Application = CType(AddinModule.CurrentInstance.ExcelApp, ExcelInterop.Application)
        Dim ExcelWB As ExcelInterop.Workbook = Nothing
        Dim ExcelWBNames As ExcelInterop.Names = Nothing
        Dim ExcelChart As ExcelInterop.Chart = Nothing
        Dim ExcelShapes As ExcelInterop.Shapes = Nothing
        Dim ExcelShape As ExcelInterop.Shape = Nothing
        Dim ExcelRange As ExcelInterop.Range = Nothing
        Dim ExcelName As ExcelInterop.Name = Nothing
        ' Visibility comes from the shared VELBENO_Language.TaskPaneVisibility flag, which the
        ' after-show handler sets to True. When it is False the method exits inside the Try, so no
        ' list is refreshed and the Finally runs with every COM variable still Nothing.
        Visible = VELBENO_Language.TaskPaneVisibility


        Try


            '20230619 - If the Taskpane is not visible than exit the Sub
            If Visible = False Then Exit Sub

            '20230308 - Set Boolean za FirstRun (Constant Behaviour) to true
            FirstRun = True

            ' Both values come from helpers in other parts of the class and decide which format
            ' items and which series captions are offered below.
            Dim SeriesCount As Integer = ChartSeriesCheck()
            Dim ChartName As String = ChartNameCheck()


            'CbxCustomFormat
            CbxCustomFormat.Items.Clear()

            ' Relative variance charts get a nine-item list whose last entry, index 8, is the
            ' custom choice. All other charts get seventeen items with custom at index 16.
            ' BtnApplyFormatDataLabels_Click relies on these exact positions, so inserting or
            ' reordering items here shifts its index mapping.
            If ChartName = "VARIANCEHORREL" Or ChartName = "VARIANCEVERREL" Then
                CbxCustomFormat.Items.Add("+10% | -10%")
                CbxCustomFormat.Items.Add("+10% | -10% (without sign)")
                CbxCustomFormat.Items.Add("+10pp | -10pp")
                CbxCustomFormat.Items.Add("+10bps | -10bps")
                CbxCustomFormat.Items.Add("-10% | +10%")
                CbxCustomFormat.Items.Add("-10% | +10% (without sign)")
                CbxCustomFormat.Items.Add("-10pp | +10pp")
                CbxCustomFormat.Items.Add("-10bps | +10bps")
                CbxCustomFormat.Items.Add(VELBENO_Language.Custom)
            Else
                CbxCustomFormat.Items.Add("100 | -100")
                CbxCustomFormat.Items.Add("100k | -100k")
                CbxCustomFormat.Items.Add("100M | -100M")
                CbxCustomFormat.Items.Add("+100 | -100")
                CbxCustomFormat.Items.Add("+100k | -100k")
                CbxCustomFormat.Items.Add("+100M | -100M")
                CbxCustomFormat.Items.Add("-100 | +100")
                CbxCustomFormat.Items.Add("-100k | +100k")
                CbxCustomFormat.Items.Add("-100M | +100M")
                CbxCustomFormat.Items.Add("100 | 100")
                CbxCustomFormat.Items.Add("100k | 100k")
                CbxCustomFormat.Items.Add("100M | 100M")
                CbxCustomFormat.Items.Add("10% | -10%")
                CbxCustomFormat.Items.Add("+10% | -10%")
                CbxCustomFormat.Items.Add("-10% | +10%")
                CbxCustomFormat.Items.Add("10% | 10%")
                CbxCustomFormat.Items.Add(VELBENO_Language.Custom)
            End If
           
            ' Selection and text are cleared so the pane opens with no format chosen; the
            ' free-text format box stays disabled and decimals start at 0.
            CbxCustomFormat.SelectedIndex = -1
            CbxCustomFormat.Text = ""
            TxtCustomFormat.Text = ""
            TxtCustomFormat.Enabled = False
            UpDownDecimals.Value = 0
            UpDownDecimals.Enabled = True


            'CbxCustomFormatTopVals
            CbxCustomFormatTopVals.Items.Clear()
            ' The top-values list always uses the seventeen-item absolute list, whatever the chart
            ' type, with custom at index 16.
            CbxCustomFormatTopVals.Items.Add("100 | -100")
            CbxCustomFormatTopVals.Items.Add("100k | -100k")
            CbxCustomFormatTopVals.Items.Add("100M | -100M")
            CbxCustomFormatTopVals.Items.Add("+100 | -100")
            CbxCustomFormatTopVals.Items.Add("+100k | -100k")
            CbxCustomFormatTopVals.Items.Add("+100M | -100M")
            CbxCustomFormatTopVals.Items.Add("-100 | +100")
            CbxCustomFormatTopVals.Items.Add("-100k | +100k")
            CbxCustomFormatTopVals.Items.Add("-100M | +100M")
            CbxCustomFormatTopVals.Items.Add("100 | 100")
            CbxCustomFormatTopVals.Items.Add("100k | 100k")
            CbxCustomFormatTopVals.Items.Add("100M | 100M")
            CbxCustomFormatTopVals.Items.Add("10% | -10%")
            CbxCustomFormatTopVals.Items.Add("+10% | -10%")
            CbxCustomFormatTopVals.Items.Add("-10% | +10%")
            CbxCustomFormatTopVals.Items.Add("10% | 10%")
            CbxCustomFormatTopVals.Items.Add(VELBENO_Language.Custom)

            CbxCustomFormatTopVals.SelectedIndex = -1
            CbxCustomFormatTopVals.Text = ""
            TxtCustomFormatTopVals.Text = ""
            TxtCustomFormatTopVals.Enabled = False
            UpDownDecimalsTopVals.Value = 0
            UpDownDecimalsTopVals.Enabled = True

            ' Selection is cleared before the items are removed; CbxSeries_SelectedIndexChanged
            ' ignores index -1, so this does not trigger a refresh.
            CbxSeries.SelectedIndex = -1
            CbxSeries.SelectedIndex = -1

            CbxSeries.Items.Clear()

            ' The top-value panels start hidden on every show and become visible again only in the
            ' stacked branch below.
            PanelTopValsNumberFormatTOP.Visible = False
            PanelTopValsNumberFormat.Visible = False

            Select Case ChartName
                Case "TORNADO"
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesTorNameFront)
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesTorNameBack)
                Case "FOOTVER", "FOOTHOR"
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesFootNameFront)
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesFootNameBack)
                Case "STACKEDHORSTD", "STACKEDVERSTD"
                    ' With SeriesCount 4 the list reads "1" plus the bottom caption, 2, 3, then
                    ' "4" plus the top caption. With SeriesCount 1 the first branch wins, so only
                    ' the bottom caption appears. Middle entries are added as Integer items, so
                    ' SelectedItem passes a number for them. A count of 0 adds nothing, and the
                    ' SelectedIndex = 0 at the end then throws and is logged.
                    For i As Integer = 1 To SeriesCount
                        Dim SeriesNameBot As String = "1" & VELBENO_Language.TPSeriesStackNameBot
                        Dim SeriesNameTop As String = CStr(SeriesCount) & VELBENO_Language.TPSeriesStackNameTop
                        If i = 1 Then
                            CbxSeries.Items.Add(SeriesNameBot)
                        ElseIf i = SeriesCount Then
                            CbxSeries.Items.Add(SeriesNameTop)
                        Else
                            CbxSeries.Items.Add(i)
                        End If
                    Next
                    '20230530 - Unless the stacked chart type is STO, add an option to show the top value labels
                    If CStr(StackedChartTypeCheck()) <> "STO" Then

                        PanelTopValsNumberFormatTOP.Visible = True
                        PanelTopValsNumberFormat.Visible = True
                    End If
                Case "COLUMN"
                    ' Exactly two series gives front and back captions; any other count, including
                    ' more than two, offers only the front caption.
                    If SeriesCount = 2 Then
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesColNameFront)
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesColNameBack)
                    Else
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesColNameFront)
                    End If
                Case "BAR"
                    If SeriesCount = 2 Then
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesBarNameFront)
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesBarNameBack)
                    Else
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesBarNameFront)
                    End If
                Case "LINE", "STEP"

                    '20230306 - Change of Business Logic
                    ExcelWB = ExcelApp.ActiveWorkbook
                    ExcelWBNames = ExcelWB.Names
                    ExcelChart = ExcelApp.ActiveChart
                    ExcelShapes = ExcelChart.Shapes
                    ' Only the first shape inside the active chart is inspected, and its name must
                    ' contain "#". For a name "abc#1", IndexOf gives 3 and the base name is "abc",
                    ' with PrefixCht replaced by Prefix. With no "#", IndexOf returns -1 and
                    ' Substring(0, -1) throws. A missing active chart or a chart without shapes
                    ' also throws. In each case the outer Catch logs it and CbxSeries stays empty.
                    ExcelShape = ExcelShapes.Item(1)
                    Dim ShapeName As String = ExcelShape.Name
                    Dim ShapeNameSplit As Integer = ExcelShape.Name.IndexOf("#")
                    Dim LastDoubleDash As String = ShapeNameSplit + 1
                    Dim LastRelevantChar As String = ExcelShape.Name.Substring(LastDoubleDash, 1)
                    Dim SelectedShapeName As String = Replace(ExcelShape.Name.Substring(0, ShapeNameSplit), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                    Dim NewCell As String = ""

                    'Insert values in the control
                    SeriesDict = New Dictionary(Of Integer, String)

                    ' SeriesDict is a class field, replaced with a new dictionary on every show of
                    ' a line or step chart. The first line series is always listed without
                    ' checking for a workbook name, so the dictionary never ends up empty.
                    NewCell = SelectedShapeName & "_VL0_1"
                    SeriesDict.Add(1, VELBENO_Language.TPSeriesLineName1)

                    ' Each probe looks up the workbook name base & "_VL0_n" and reads
                    ' RefersToRange. If the name is missing or does not refer to a range, the
                    ' exception is swallowed and that series is not listed, while later probes
                    ' still run. The Finally releases both COM objects of every probe.
                    Try
                        NewCell = SelectedShapeName & "_VL0_2"
                        ExcelName = ExcelWBNames.Item(NewCell)
                        ExcelRange = ExcelName.RefersToRange
                        SeriesDict.Add(2, VELBENO_Language.TPSeriesLineName2)
                    Catch ex As Exception
                    Finally
                        VELBENO_COM.Release(ExcelRange)
                        ExcelRange = Nothing
                        VELBENO_COM.Release(ExcelName)
                        ExcelName = Nothing
                    End Try

                    Try
                        NewCell = SelectedShapeName & "_VL0_3"
                        ExcelName = ExcelWBNames.Item(NewCell)
                        ExcelRange = ExcelName.RefersToRange
                        SeriesDict.Add(3, VELBENO_Language.TPSeriesLineName3)
                    Catch ex As Exception
                    Finally
                        VELBENO_COM.Release(ExcelRange)
                        ExcelRange = Nothing
                        VELBENO_COM.Release(ExcelName)
                        ExcelName = Nothing
                    End Try

                    Try
                        NewCell = SelectedShapeName & "_VL0_4"
                        ExcelName = ExcelWBNames.Item(NewCell)
                        ExcelRange = ExcelName.RefersToRange
                        SeriesDict.Add(4, VELBENO_Language.TPSeriesLineName4)
                    Catch ex As Exception
                    Finally
                        VELBENO_COM.Release(ExcelRange)
                        ExcelRange = Nothing
                        VELBENO_COM.Release(ExcelName)
                        ExcelName = Nothing
                    End Try

                    Try
                        NewCell = SelectedShapeName & "_VL0_5"
                        ExcelName = ExcelWBNames.Item(NewCell)
                        ExcelRange = ExcelName.RefersToRange
                        SeriesDict.Add(5, VELBENO_Language.TPSeriesLineName5)
                    Catch ex As Exception
                    Finally
                        VELBENO_COM.Release(ExcelRange)
                        ExcelRange = Nothing
                        VELBENO_COM.Release(ExcelName)
                        ExcelName = Nothing
                    End Try

                    Try
                        NewCell = SelectedShapeName & "_VL0_6"
                        ExcelName = ExcelWBNames.Item(NewCell)
                        ExcelRange = ExcelName.RefersToRange
                        SeriesDict.Add(6, VELBENO_Language.TPSeriesLineName6)
                    Catch ex As Exception
                    Finally
                        VELBENO_COM.Release(ExcelRange)
                        ExcelRange = Nothing
                        VELBENO_COM.Release(ExcelName)
                        ExcelName = Nothing
                    End Try

                    '20230306 - Added regarding the Line Chart
                    If SeriesDict.Count > 0 Then
                        ' Names present for _VL0_2, _VL0_3 and _VL0_5 give keys 1, 2, 3 and 5, so
                        ' the combo box receives four captions. Only the captions go into the box;
                        ' the dictionary keys are kept in SeriesDict.
                        For Each kvp As KeyValuePair(Of Integer, String) In SeriesDict
                            CbxSeries.Items.Add(kvp.Value)
                        Next
                    End If

                    'END LINE REGION
                    '20230306 - Change of Business Logic


                Case "VARIANCEAREAZERO"
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesGeneral)
                Case "VARIANCEAREAINPUT"
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesAreaInputNameFront)
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesAreaInputNameBack)
                ' Any chart name not matched above, including an empty result, gets one general
                ' series.
                Case Else
                    CbxSeries.Items.Add(VELBENO_Language.TPSeriesGeneral)
            End Select


            CbxViewMode.Items.Clear()

            ' Setting index 0 right after the first item fires CbxViewMode_SelectedIndexChanged.
            ' That handler only calls ViewSelection when FrmLoaded is True, a flag the after-show
            ' handler sets and the after-hide handler clears.
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName1)
            CbxViewMode.SelectedIndex = 0
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName2)
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName3)
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName4)
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName5)
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName6)
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName7)
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName8)
            CbxViewMode.Items.Add(VELBENO_Language.TPLabelsName9)
            ' Selecting the first series fires CbxSeries_SelectedIndexChanged, which runs
            ' PopulateEverything for the chart just examined.
            CbxSeries.SelectedIndex = 0

        Catch ex As Exception
            Log.Error(ex, "Erorr in BeforeTaskPaneShow event in chart data labels TP")
        Finally
            ' Every COM reference taken in the method is released here, including on the early
            ' exit and after exceptions.
            VELBENO_COM.Release(ExcelWB)
            VELBENO_COM.Release(ExcelWBNames)
            VELBENO_COM.Release(ExcelChart)
            VELBENO_COM.Release(ExcelShapes)
            VELBENO_COM.Release(ExcelShape)
            VELBENO_COM.Release(ExcelRange)

        End Try
    End Sub

    ''' <summary>
    ''' After show, FrmLoaded enables view-mode handling, and TaskPaneVisibility is set to True so
    ''' the next before-show pass refills the lists instead of exiting.
    ''' </summary>
    Private Sub TaskPanechartDataLabels_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As ObroVik.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        Try
            VELBENO_Language.FrmLoaded = True
            VELBENO_Language.TaskPaneVisibility = True

        Catch ex As Exception
            Log.Error(ex, "Error in TaskPanechartDataLabels_ADXAfterTaskPaneShow event")
        End Try
    End Sub

    ''' <summary>
    ''' Only FrmLoaded is cleared on hide; TaskPaneVisibility keeps its value.
    ''' </summary>
    Private Sub TaskPanechartDataLabels_ADXAfterTaskPaneHide(ByVal sender As Object, ByVal e As ObroVik.XL.ADXAfterTaskPaneHideEventArgs) Handles Me.ADXAfterTaskPaneHide
        Try
            VELBENO_Language.FrmLoaded = False

        Catch ex As Exception
            Log.Error(ex, "Error in TaskPanechartDataLabels_ADXAfterTaskPaneHide event")

        End Try
    End Sub

    ''' <summary>
    ''' Each position button sends a direction keyword, the one-based series number, the zero-based
    ''' point index from CbxPoint and the selected series caption. With no series selected, the
    ''' series number is 0 and the caption is Nothing. Errors are logged between the BEG and END
    ''' entries instead of reaching the user.
    ''' </summary>
    Private Sub BtnMoveLeft_Click(sender As Object, e As EventArgs) Handles BtnMoveLeft.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.Move("LEFT", CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnMoveLeft_Click")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    Private Sub BtnMoveRight_Click(sender As Object, e As EventArgs) Handles BtnMoveRight.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.Move("RIGHT", CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMoveRight_Click")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    Private Sub BtnMoveUp_Click(sender As Object, e As EventArgs) Handles BtnMoveUp.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.Move("UP", CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMoveUp_Click event")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    Private Sub BtnMoveDown_Click(sender As Object, e As EventArgs) Handles BtnMoveDown.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.Move("DOWN", CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnMoveDown_Click event")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    ''' <summary>
    ''' Orientation buttons use the same argument layout as the move buttons, passing LEFT or RIGHT
    ''' to Y_Orientation.
    ''' </summary>
    Private Sub BtnOrientLeft_Click(sender As Object, e As EventArgs) Handles BtnOrientLeft.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.Y_Orientation("LEFT", CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnOrientLeft_Click event")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    Private Sub BtnOrientRight_Click(sender As Object, e As EventArgs) Handles BtnOrientRight.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.Y_Orientation("RIGHT", CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnOrientRight_Click event")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    ''' <summary>
    ''' Missing labels are replaced for the whole selected series, so no point index is passed.
    ''' </summary>
    Private Sub BtnReplaceMissing_Click(sender As Object, e As EventArgs) Handles BtnReplaceMissing.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.ReplaceMissingLabels(CbxSeries.SelectedIndex + 1, CbxSeries.SelectedItem)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnReplaceMissing_Click event")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    ''' <summary>
    ''' ResetPosition gets the same series, point and caption arguments as the move buttons.
    ''' </summary>
    Private Sub BtnResetPosition_Click(sender As Object, e As EventArgs) Handles BtnResetPosition.Click

        Log.InfoExtended("BEG", , )
        Try
            VELBENO_Labels.ResetPosition(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnResetPosition_Click event")
        End Try
        Log.InfoExtended("END", , )
    End Sub

    ''' <summary>
    ''' The FrmLoaded check keeps the index changes made while the list is filled before show from
    ''' calling ViewSelection; the view mode is passed one-based.
    ''' </summary>
    Private Sub CbxViewMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxViewMode.SelectedIndexChanged

        Try
            If VELBENO_Language.FrmLoaded = True Then
                VELBENO_Labels.ViewSelection(CbxSeries.SelectedIndex + 1, CbxViewMode.SelectedIndex + 1, CbxSeries.SelectedItem)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxViewMode_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub BtnApplyFormatDataLabels_Click(sender As Object, e As EventArgs) Handles BtnApplyFormatDataLabels.Click
        '20230317 - Slightly different business logic. I will add the difference regarding handling the changings of the Tornado/Waterfall Chart
        Log.InfoExtended("BEG", , )

        Try
            ' The chart type is read again at click time, so the index mapping below follows the
            ' chart active now rather than the one seen when the pane opened.
            Dim ChartName As String = ChartNameCheck()
            Dim SeriesNumber As Integer

            If ChartName = "VARIANCEHORREL" Or ChartName = "VARIANCEVERREL" Then
                ' Index 8 is the custom entry of the relative list, so the raw text from
                ' TxtCustomFormat is applied and no SeriesNumber is passed.
                If CbxCustomFormat.SelectedIndex = 8 Then
                    SeriesNumber = 0
                    VELBENO_Labels.ChangeFormat(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, TxtCustomFormat.Text, CbxSeries.SelectedItem)
                Else
                    ' Indices 0 to 3 pass through unchanged and 4 to 7 fold onto 0 to 3, so a
                    ' reversed-sign format shares the number of its counterpart. For example,
                    ' index 6, "-10pp | +10pp", gives 2, the same as index 2. With nothing
                    ' selected the index is -1 and is passed through as it is.
                    SeriesNumber = CbxCustomFormat.SelectedIndex
                    Select Case CbxCustomFormat.SelectedIndex
                        Case 4
                            SeriesNumber = 0
                        Case 5
                            SeriesNumber = 1
                        Case 6
                            SeriesNumber = 2
                        Case 7
                            SeriesNumber = 3
                    End Select
                    VELBENO_Labels.ChangeFormat(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, FormatTranslatorDataLabelRelative(CbxCustomFormat.SelectedIndex, UpDownDecimals.Value), CbxSeries.SelectedItem, SeriesNumber)
                End If
            Else
                ' Index 16 is custom in the seventeen-item list. Any other index, including -1, is
                ' turned into a format string by FormatTranslatorDataLabel using the chosen
                ' decimals.
                If CbxCustomFormat.SelectedIndex = 16 Then
                    VELBENO_Labels.ChangeFormat(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, TxtCustomFormat.Text, CbxSeries.SelectedItem)
                Else
                    VELBENO_Labels.ChangeFormat(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, FormatTranslatorDataLabel(CbxCustomFormat.SelectedIndex, UpDownDecimals.Value), CbxSeries.SelectedItem)
                End If
            End If
            ' PopulateEverything is run to refresh the pane after the change, so the point
            ' selection is saved before it and restored after it.
            Dim Temp As Integer = CbxPoint.SelectedIndex
            PopulateEverything()
            CbxPoint.SelectedIndex = Temp
        Catch ex As Exception
            Log.Error(ex, "Error in BtnApplyFormatDataLabels_Click event")

        End Try

        Log.InfoExtended("END", , )
    End Sub

    Private Sub CbxSeries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSeries.SelectedIndexChanged

        Try
            ' Index -1 arises while the list is cleared or reset during the show handler; those
            ' changes are skipped, so PopulateEverything runs only for a real selection.
            If CbxSeries.SelectedIndex <> -1 Then
                PopulateEverything()
            End If


        Catch ex As Exception
            Log.Error(ex, "Error in CbxSeries_SelectedIndexChanged event")

        End Try
    End Sub
End Class
