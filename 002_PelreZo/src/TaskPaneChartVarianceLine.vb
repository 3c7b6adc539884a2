' Drives a task pane that lets the user add a variance line between two data points of a chart
' built by this add-in, which it recognises from the name of the active chart's first shape. Every
' Excel-facing handler reads the current selection and acts only when it is a chart area or plot
' area. It then splits the shape name into a chart code and the digit after '#', and looks up
' workbook names built from the part before '#'. Before-show rejects unsupported charts,
' after-show arranges and fills the series combo boxes, and each series change calls
' PopulateEverything to list the points. The create button validates the choices and passes the
' 1-based points and series to VELBENO_VarianceLine.Create, and hiding resets the controls.
Imports NLog

Imports PelreZo.VELBENO_ChartsMisc
Imports Microsoft.Office.Interop

Imports System.Drawing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Math
Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.ComponentModel

''' <summary>
''' Task pane for adding variance line(s) to selected types of chart
''' </summary>
Partial Public Class TaskPaneChartVarianceLine
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Maps a series number to its display name for LINE and STEP charts. It is rebuilt on every
    ''' show, and BtnCreate_Click and PopulateEverything use it to turn the selected combo text back
    ''' into the number used in workbook names.
    ''' </summary>
    Dim SeriesDict As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Logger object used by the NLog library
    ''' </summary>
    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Set to True in the constructor and again before each show; the paint handler sets it to
    ''' False.
    ''' </summary>
    Private FirstRun As Boolean = True
    ''' <summary>
    ''' DPI multiplication factor. Calculated in form constructor.
    ''' </summary>
    Dim DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics())
    ''' <summary>
    ''' Initializes Task pane
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FirstRun = True
        ' Both check boxes are shifted before LoopDPIThroughControls runs, so the offset is
        ' computed against the designer positions.
        CheckPosition(CheckAbsolute)
        CheckPosition(CheckRelative)
        ' LoopDPIThroughControls receives the whole pane and applies the DPI factor to its child
        ' controls.
        VELBENO_DPI.LoopDPIThroughControls(Me)

        ' Resize the whole form
        Me.Size = New Size(Me.Width * DPI, Me.Height)

    End Sub
    ''' <summary>
    ''' Moves a check box by an amount that grows with the DPI factor: (1 - DPI) * 10 pixels
    ''' horizontally and half that vertically. At a factor of 1.5 the amount is -5, so Left grows by
    ''' 5 and Top by 2.5, which is rounded when stored in the Integer property. At a factor of 1
    ''' nothing moves.
    ''' </summary>
    Private Sub CheckPosition(ByVal check As CheckBox)
        Dim MoveCheckBoxes As Double = (1 - DPI) * 10
        check.Left = check.Left - MoveCheckBoxes
        check.Top = check.Top - MoveCheckBoxes / 2
    End Sub
    ''' <summary>
    ''' Runs before the pane appears and decides whether it may be shown at all. If the selected
    ''' chart's code is not in the supported list, or it is a stacked chart that ChartSeriesCheck
    ''' flags with 12345, it shows a message, sets TaskPaneVisibility to False and hides the pane.
    ''' </summary>
    Private Sub TaskPaneChartVarianceLine_ADXBeforeTaskPaneShow(ByVal sender As Object, ByVal e As ObroVik.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlWb As Excel.Workbook
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        FirstRun = True
        ' The pane follows the TaskPaneVisibility flag. The after-show handler sets the flag back
        ' to True, so one rejection does not stop later shows.
        Me.Visible = TaskPaneVisibility

        If Me.Visible Then
            Try
                objSelection = xlApp.Selection
                ' TypeName gives the COM class name of the selection. Selections other than a
                ' chart area or plot area pass through with no checks.
                Select Case TypeName(objSelection)

                    Case "ChartArea", "PlotArea"
                        xlWb = xlApp.ActiveWorkbook
                        xlCht = xlApp.ActiveChart
                        xlShapes = xlCht.Shapes

                        ' The chart's first embedded shape carries the encoded name. A chart with
                        ' no shapes makes Item(1) throw, and the Catch below then only logs the
                        ' error.
                        xlShape = xlShapes.Item(1)
                        Dim ShapeName As String = xlShape.Name
                        ' Ind1 is the position of the second underscore and Ind2 the position of
                        ' '#'; the chart code lies between them. For "x_y_COLUMN#2", Ind1 = 3,
                        ' Ind2 = 10 and CodeLenght = 6.
                        Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                        Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                        Dim CodeLenght As Integer = Ind2 - Ind1 - 1
                        ' LastDigit is the single character right after '#', "2" in the example
                        ' above.
                        Dim LastDigit As String = xlShape.Name.Substring(Ind2 + 1, 1)
                        Dim ChartCode As String
                        ' Mid is 1-based, so Ind1 + 2 starts just after the second underscore. In
                        ' the example, Mid(name, 5, 6) gives "COLUMN".
                        ChartCode = Mid(xlShape.Name, Ind1 + 2, CodeLenght)

                        ' Only these codes may open the pane; every other code falls to Case Else
                        ' and is refused.
                        Select Case ChartCode
                            Case "COLUMN", "LINE", "STEP", "WATERFALLHOR", "FOOTHOR", "BAR", "WATERFALLVER", "FOOTVER", "VARIANCEWATHOR", "VARIANCEWATVER", "STACKEDHORSTD", "STACKEDVERSTD", "TORNADO"
                                Dim Chart1 As Integer = ChartSeriesCheck()

                                ' Only stacked charts are refused on the 12345 result, which
                                ' ChartSeriesCheck returns when the digit after '#' is "1". Other
                                ' listed codes pass whatever the count is.
                                If ChartCode.Contains("STACKED") And Chart1 = 12345 Then
                                    MsgBox(MsgVLCannotAddVL, vbInformation, MsgBoxTITLE)
                                    TaskPaneVisibility = False
                                    Me.Visible = TaskPaneVisibility
                                    Exit Sub
                                End If

                            ' An unsupported chart code shows the same message and hides the pane
                            ' before the after-show handler can fill any controls.
                            Case Else
                                MsgBox(MsgVLCannotAddVL, vbInformation, MsgBoxTITLE)
                                TaskPaneVisibility = False
                                Me.Visible = TaskPaneVisibility
                                Exit Sub
                        End Select

                End Select

            Catch ex As Exception
                ' On an exception the pane keeps the visibility it was given from
                ' TaskPaneVisibility above.
                Log.Error(ex, "Error while checking if chart can have var line TP visible")
            Finally
                ' The Finally block releases each COM object fetched above, whichever branch ran
                ' or failed.
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(xlCht)
                VELBENO_COM.Release(objSelection)
                VELBENO_COM.Release(xlWb)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the pane's layout for the selected chart. Chart codes fall into three groups: charts
    ''' that choose two series with one combo each, charts that choose front or back series, and
    ''' single-series charts that list points directly. It sets panel heights, fills the series
    ''' combos and leaves the point combos disabled until a series is picked, except in the last
    ''' group.
    ''' </summary>
    Private Sub TaskPaneChartVarianceLine_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As ObroVik.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow

        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlWb As Excel.Workbook
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        Dim rngName As Excel.Range
        Dim xlNames As Excel.Names
        Dim xlCells As Excel.Range

        Try
            objSelection = xlApp.Selection
            Select Case TypeName(objSelection)

                Case "ChartArea", "PlotArea"
                    xlWb = xlApp.ActiveWorkbook
                    xlNames = xlWb.Names
                    xlCht = xlApp.ActiveChart
                    xlShapes = xlCht.Shapes

                    xlShape = xlShapes.Item(1)
                    Dim ShapeName As String = xlShape.Name
                    Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                    Dim CodeLenght As Integer = Ind2 - Ind1 - 1
                    Dim LastDigit As String = xlShape.Name.Substring(Ind2 + 1, 1)
                    Dim ChartCode As String
                    ChartCode = Mid(xlShape.Name, Ind1 + 2, CodeLenght)
                    ' ChartName is the shape name up to '#' with PrefixCht replaced by Prefix. All
                    ' workbook names used by this pane are built from it, such as ChartName &
                    ' "_VL0_F".
                    Dim ChartName As String = Replace(xlShape.Name.Substring(0, Ind2), PrefixCht, Prefix)
                    Dim VarLineName As String = ""
                    ' Every show starts with the increase-is-good option selected.
                    RadioIncreaseGood.Checked = True
                    Dim N As Integer = 0

                    ' A fresh dictionary is made on each show, so series found for an earlier
                    ' chart do not remain.
                    SeriesDict = New Dictionary(Of Integer, String)()

                    ' Group 1: radio buttons and combo boxs for both series and points
                    If ChartCode = "FOOTHOR" Or ChartCode = "FOOTVER" Or ChartCode = "STACKEDHORSTD" Or ChartCode = "STACKEDVERSTD" Or ChartCode = "LINE" Or ChartCode = "STEP" Then

                        '  Name changed for differently oriented charts + with variance line options with both front and back series
                        LblSeries.Visible = False
                        ' Group 1 shows the pair of series combos and hides the single series
                        ' combo, because each end of the variance line can come from a different
                        ' series.
                        LblSeriesTwo.Visible = True
                        CbxSeries.Visible = False
                        CbxSeriesFirst.Visible = True
                        CbxSeriesSecond.Visible = True
                        CbxSeriesFirst.Enabled = True
                        CbxSeriesSecond.Enabled = True
                        ' The multi-series panel gets 30 pixels and the main panel 120 to fit the
                        ' second combo row; Group 3 uses 0 and 90 instead.
                        PanelMulti.Size = New Size(PanelMulti.Width, 30)
                        PanelMain.Size = New Size(PanelMain.Width, 120)
                        If ChartCode = "FOOTHOR" Or ChartCode = "FOOTVER" Then
                            '   if chart is foot chart, prepare two combo boxes (front, back) for series and populate them
                            CbxSeriesFirst.Items.Clear()
                            ' Foot charts always offer exactly two series, front and back. Both
                            ' lists are cleared first so that showing the pane again does not
                            ' duplicate them.
                            CbxSeriesFirst.Items.Add(TPSeriesFootNameFront)
                            CbxSeriesFirst.Items.Add(TPSeriesFootNameBack)
                            CbxSeriesSecond.Items.Clear()
                            CbxSeriesSecond.Items.Add(TPSeriesFootNameFront)
                            CbxSeriesSecond.Items.Add(TPSeriesFootNameBack)
                        ElseIf ChartCode = "STACKEDHORSTD" Or ChartCode = "STACKEDVERSTD" Then
                            '   if chart is stacked chart, count its series and populate both series combo boxes
                            VarLineName = ChartName & "_VL0_1"
                            ' N counts the stacked series. Series 1 is assumed to exist and each
                            ' later one is detected by probing the workbook name ChartName_VL0_n.
                            N = 1
                            Try
                                ' Item throws when the name does not exist, and the Catch leaves N
                                ' unchanged. A found name overwrites N, so N ends at the highest
                                ' index found up to 8. For example, names _VL0_2 and _VL0_3 give N
                                ' = 3.
                                VarLineName = ChartName & "_VL0_2"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                N = 2
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_3"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                N = 3
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_4"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                N = 4
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_5"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                N = 5
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_6"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                N = 6
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_7"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                N = 7
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_8"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                N = 8
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            ' The first and last entries get the bottom and top suffixes, and
                            ' middle series appear as bare numbers. For N = 3 the list is "1" &
                            ' TPSeriesStackNameBot, 2, "3" & TPSeriesStackNameTop. For N = 1 only
                            ' the bottom entry appears.
                            For i As Integer = 1 To N
                                Dim FrontSeries As String = "1" & TPSeriesStackNameBot
                                Dim BackSeries As String = N & TPSeriesStackNameTop
                                If i = 1 Then
                                    CbxSeriesSecond.Items.Add(FrontSeries)
                                    CbxSeriesFirst.Items.Add(FrontSeries)
                                ElseIf i = N Then
                                    CbxSeriesSecond.Items.Add(BackSeries)
                                    CbxSeriesFirst.Items.Add(BackSeries)
                                Else
                                    CbxSeriesSecond.Items.Add(i)
                                    CbxSeriesFirst.Items.Add(i)
                                End If
                            Next

                        ElseIf ChartCode = "LINE" Or ChartCode = "STEP" Then

                            ' Series 1 of a line or step chart is always added. Series 2 to 6 are
                            ' added only when their _VL0_n name exists, so the dictionary keys can
                            ' have gaps.
                            VarLineName = ChartName & "_VL0_1"
                            SeriesDict.Add(1, TPSeriesLineName1)
                            Try
                                VarLineName = ChartName & "_VL0_2"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                SeriesDict.Add(2, TPSeriesLineName2)
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_3"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                SeriesDict.Add(3, TPSeriesLineName3)
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_4"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                SeriesDict.Add(4, TPSeriesLineName4)
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_5"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                SeriesDict.Add(5, TPSeriesLineName5)
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            Try
                                VarLineName = ChartName & "_VL0_6"
                                rngName = xlNames.Item(VarLineName).RefersToRange
                                SeriesDict.Add(6, TPSeriesLineName6)
                                rngName = Nothing
                            Catch ex As Exception
                                rngName = Nothing
                            End Try

                            ' Dictionary entries are read in insertion order here, so the combo
                            ' items run in ascending series number.
                            If SeriesDict.Count > 0 Then
                                For Each kvp As KeyValuePair(Of Integer, String) In SeriesDict

                                    CbxSeriesFirst.Items.Add(kvp.Value)
                                    CbxSeriesSecond.Items.Add(kvp.Value)
                                Next
                            End If

                        End If

                        ' Points stay disabled until a series is picked. The series change
                        ' handlers call PopulateEverything, which fills and enables the matching
                        ' point combo.
                        CbxFirstPoint.Enabled = False
                        CbxSecondPoint.Enabled = False

                        '   Group 2: radio buttons and combo box for series, but with no combo boxes for points
                    ElseIf LastDigit = 2 Or ChartCode = "TORNADO" Then
                        ' Group 2 covers charts whose shape name ends in "2" after '#', and
                        ' tornado charts. Column, bar and variance-waterfall charts get the two
                        ' series combos, and the rest get the single series combo.
                        If ChartCode = "COLUMN" Or ChartCode = "BAR" Or ChartCode = "VARIANCEWATHOR" Or ChartCode = "VARIANCEWATVER" Then
                            '   Name changed for chart that only have two series, so no need for multi series combo boxes + with variance line options with both front and back series
                            CbxSeries.Visible = False
                            LblSeries.Visible = False
                            LblSeriesTwo.Visible = True
                            CbxSeriesSecond.Visible = True
                            CbxSeriesFirst.Visible = True

                            CbxSeriesSecond.Enabled = True
                            CbxSeriesFirst.Enabled = True
                            CbxFirstPoint.Items.Clear()
                            CbxFirstPoint.Enabled = False
                            CbxSecondPoint.Items.Clear()
                            CbxSecondPoint.Enabled = False
                            PanelMulti.Size = New Size(PanelMulti.Width, 30)
                            PanelMain.Size = New Size(PanelMain.Width, 120)
                            ' Column and horizontal variance-waterfall charts use the column
                            ' front/back names; bar and vertical variance-waterfall charts use the
                            ' bar names.
                            If ChartCode = "COLUMN" Or ChartCode = "VARIANCEWATHOR" Then
                                '   if chart is column chart, prepare two combo boxes (front, back) for series and populate them
                                CbxSeriesFirst.Items.Clear()
                                CbxSeriesFirst.Items.Add(TPSeriesColNameFront)
                                CbxSeriesFirst.Items.Add(TPSeriesColNameBack)
                                CbxSeriesSecond.Items.Clear()
                                CbxSeriesSecond.Items.Add(TPSeriesColNameFront)
                                CbxSeriesSecond.Items.Add(TPSeriesColNameBack)
                            Else
                                '   if chart is bar chart, prepare two combo boxes (front, back) for series and populate them
                                CbxSeriesFirst.Items.Clear()
                                CbxSeriesFirst.Items.Add(TPSeriesBarNameFront)
                                CbxSeriesFirst.Items.Add(TPSeriesBarNameBack)
                                CbxSeriesSecond.Items.Clear()
                                CbxSeriesSecond.Items.Add(TPSeriesBarNameFront)
                                CbxSeriesSecond.Items.Add(TPSeriesBarNameBack)
                            End If
                        Else
                            '   Name changed for tornado chart + with variance line options with both front and back series
                            CbxSeries.Visible = True
                            LblSeries.Visible = True
                            LblSeriesTwo.Visible = False
                            CbxSeriesSecond.Visible = False
                            CbxSeriesFirst.Visible = False

                            ' With the single series combo, both point combos wait for
                            ' CbxSeries_SelectedIndexChanged to fill them from the front or back
                            ' range.
                            CbxFirstPoint.Enabled = False
                            CbxSecondPoint.Enabled = False
                            PanelMulti.Size = New Size(PanelMulti.Width, 30)
                            PanelMain.Size = New Size(PanelMain.Width, 120)
                            ' Tornado charts get their own front/back names. Other charts in this
                            ' branch reuse the column names, because the series choice only
                            ' switches between the _VL0_F and _VL0_B ranges.
                            If ChartCode = "TORNADO" Then
                                '   if chart is tornado, populate the combo box for series with name for tornado chart
                                CbxSeries.Items.Clear()
                                CbxSeries.Items.Add(TPSeriesTorNameFront)
                                CbxSeries.Items.Add(TPSeriesTorNameBack)
                            Else
                                '   in this chart, but defualt cell values do not regard series. so series do not matter. 
                                '   populates only for better overview to the user
                                CbxSeries.Items.Clear()
                                CbxSeries.Items.Add(TPSeriesColNameFront)
                                CbxSeries.Items.Add(TPSeriesColNameBack)
                            End If
                        End If

                    Else
                        '   Group 3: only combo boxes for points and no combo boxes (or radio buttonns) for series
                        CbxSeries.Visible = False
                        LblSeries.Visible = False
                        LblSeriesTwo.Visible = False
                        CbxSeriesSecond.Visible = False
                        CbxSeriesFirst.Visible = False

                        ' Group 3 charts have a single series, so the series controls are hidden,
                        ' the multi panel collapses to 0 height and the points are listed
                        ' immediately.
                        CbxFirstPoint.Enabled = True
                        CbxSecondPoint.Enabled = True
                        PanelMulti.Size = New Size(PanelMulti.Width, 0)
                        PanelMain.Size = New Size(PanelMain.Width, 90)
                        ' The front variance-line name must exist for this chart. If it does not,
                        ' Item throws and the outer Catch logs the error with the layout already
                        ' partly changed.
                        VarLineName = ChartName & "_VL0_F"
                        rngName = xlNames.Item(VarLineName).RefersToRange
                        xlCells = rngName.Cells

                        Dim NumberOfCells As Integer = xlCells.Count
                        ' Resetting the selection before clearing keeps a stale selected item from
                        ' outliving the cleared list.
                        CbxFirstPoint.SelectedIndex = (-1)
                        CbxFirstPoint.SelectedIndex = (-1)
                        CbxFirstPoint.Items.Clear()
                        CbxSecondPoint.SelectedIndex = (-1)
                        CbxSecondPoint.SelectedIndex = (-1)
                        CbxSecondPoint.Items.Clear()
                        ' The series combo was reset to no selection when the pane was last
                        ' hidden, so PopulateEverything reads the front range _VL0_F and fills
                        ' both point lists.
                        PopulateEverything(CbxSeries, "BOTH")
                    End If

                    ' radio buttons and combo boxes common for both groups of charts
                    CheckAbsolute.Checked = True
                    CheckRelative.Checked = False

            End Select

        Catch ex As Exception
            ' Any failure here is only logged; the pane stays open with whatever layout was
            ' reached.
            Log.Error(ex, "Error trying to show var line creator task pane")
        Finally
            VELBENO_COM.Release(xlCells)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(rngName)
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(xlCht)
            VELBENO_COM.Release(objSelection)
            VELBENO_COM.Release(xlWb)
            ' The flag is set back to True in Finally, so the next show starts visible even if
            ' this one failed or the before-show handler had refused a chart.
            TaskPaneVisibility = True
        End Try

    End Sub

    ''' <summary>
    ''' Widens the drop-down list to the widest item text, measured with the combo's font, so long
    ''' series names are not cut off.
    ''' </summary>
    Private Sub CbxSeries_DropDown(sender As Object, e As EventArgs) Handles CbxSeries.DropDown
        Try
            Dim dropDownWidth As Integer
            Dim tempWidth As Integer
            With CbxSeries
                For Each item As Object In .Items
                    tempWidth = TextRenderer.MeasureText(item.ToString, .Font).Width
                    If tempWidth > dropDownWidth Then
                        dropDownWidth = tempWidth
                    End If
                Next
                .DropDownWidth = dropDownWidth
            End With
        Catch ex As Exception
            Log.Error(ex, "Error in CbxSeries_DropDown")
        End Try
    End Sub
    ''' <summary>
    ''' Same widening as for CbxSeries, applied to the first-series list.
    ''' </summary>
    Private Sub CbxSeriesFirst_DropDown(sender As Object, e As EventArgs) Handles CbxSeriesFirst.DropDown
        Try
            Dim dropDownWidth As Integer
            Dim tempWidth As Integer
            With CbxSeriesFirst
                For Each item As Object In .Items
                    tempWidth = TextRenderer.MeasureText(item.ToString, .Font).Width
                    If tempWidth > dropDownWidth Then
                        dropDownWidth = tempWidth
                    End If
                Next
                .DropDownWidth = dropDownWidth
            End With
        Catch ex As Exception
            Log.Error(ex, "Error in CbxSeriesFirst_DropDown")
        End Try
    End Sub
    ''' <summary>
    ''' Same widening as for CbxSeries, applied to the second-series list.
    ''' </summary>
    Private Sub CbxSeriesSecond_DropDown(sender As Object, e As EventArgs) Handles CbxSeriesSecond.DropDown
        Try
            Dim dropDownWidth As Integer
            Dim tempWidth As Integer
            With CbxSeriesSecond
                For Each item As Object In .Items
                    tempWidth = TextRenderer.MeasureText(item.ToString, .Font).Width
                    If tempWidth > dropDownWidth Then
                        dropDownWidth = tempWidth
                    End If
                Next
                .DropDownWidth = dropDownWidth
            End With
        Catch ex As Exception
            Log.Error(ex, "Error in CbxSeriesSecond_DropDown")
        End Try
    End Sub

    ''' <summary>
    ''' Choosing front or back in the single series combo replaces both point lists.
    ''' PopulateEverything reads CbxSeries.SelectedIndex and uses _VL0_B for index 1 and _VL0_F
    ''' otherwise.
    ''' </summary>
    Private Sub CbxSeries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSeries.SelectedIndexChanged
        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlWb As Excel.Workbook
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        Dim xlNames As Excel.Names
        Dim NameObj As Excel.Name
        Dim rngName As Excel.Range
        Dim xlCells As Excel.Range

        Try
            objSelection = xlApp.Selection
            Select Case TypeName(objSelection)

                Case "ChartArea", "PlotArea"
                    xlWb = xlApp.ActiveWorkbook
                    xlNames = xlWb.Names
                    xlCht = xlApp.ActiveChart
                    xlShapes = xlCht.Shapes

                    xlShape = xlShapes.Item(1)
                    Dim ShapeName As String = xlShape.Name
                    Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                    Dim CodeLenght As Integer = Ind2 - Ind1 - 1
                    Dim LastDigit As String = xlShape.Name.Substring(Ind2 + 1, 1)
                    Dim ChartCode As String
                    ChartCode = Mid(xlShape.Name, Ind1 + 2, CodeLenght)

                    ' Both point combos are emptied and enabled before PopulateEverything adds
                    ' items and selects the first point in each.
                    CbxFirstPoint.SelectedIndex = (-1)
                    CbxFirstPoint.SelectedIndex = (-1)
                    CbxFirstPoint.Items.Clear()
                    CbxSecondPoint.SelectedIndex = (-1)
                    CbxSecondPoint.SelectedIndex = (-1)
                    CbxSecondPoint.Items.Clear()
                    CbxFirstPoint.Enabled = True
                    CbxSecondPoint.Enabled = True
                    PopulateEverything(CbxSeries, "BOTH")

            End Select
        Catch ex As Exception
            ' Errors are only logged; the point lists may be left empty.
            Log.Error(ex, "Error main series cbx change")
        Finally
            VELBENO_COM.Release(xlCells)
            VELBENO_COM.Release(rngName)
            VELBENO_COM.Release(NameObj)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(objSelection)
            VELBENO_COM.Release(xlCht)
            VELBENO_COM.Release(xlWb)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the pane when it is hidden: it clears and disables the point and series combos, hides
    ''' the series controls and sets absolute labels back as the default. The next show rebuilds
    ''' everything from the selected chart.
    ''' </summary>
    Private Sub TaskPaneChartVarianceLine_ADXAfterTaskPaneHide(ByVal sender As Object, ByVal e As ObroVik.XL.ADXAfterTaskPaneHideEventArgs) Handles Me.ADXAfterTaskPaneHide
        Try
            '   Reset all combo boxes (contents) when closing the variance line creator task pane
            CbxSeries.SelectedIndex = (-1)
            CbxSeries.SelectedIndex = (-1)
            CbxSeries.Items.Clear()

            CbxFirstPoint.SelectedIndex = (-1)
            CbxFirstPoint.SelectedIndex = (-1)
            CbxFirstPoint.Items.Clear()
            CbxFirstPoint.Enabled = False

            CbxSecondPoint.SelectedIndex = (-1)
            CbxSecondPoint.SelectedIndex = (-1)
            CbxSecondPoint.Items.Clear()
            CbxSecondPoint.Enabled = False

            CbxSeriesFirst.SelectedIndex = (-1)
            CbxSeriesFirst.SelectedIndex = (-1)
            CbxSeriesFirst.Items.Clear()
            CbxSeriesFirst.Enabled = False
            CbxSeriesSecond.SelectedIndex = (-1)
            CbxSeriesSecond.SelectedIndex = (-1)
            CbxSeriesSecond.Items.Clear()
            CbxSeriesSecond.Enabled = False

            'Hide series combo boxes
            LblSeries.Visible = False
            LblSeriesTwo.Visible = False
            CbxSeries.Visible = False
            CbxSeriesSecond.Visible = False
            CbxSeriesFirst.Visible = False

            ' Absolute labelling is the default each time the pane is reset, matching the
            ' after-show handler.
            CheckAbsolute.Checked = True
            CheckRelative.Checked = False

        Catch ex As Exception
            Log.Error(ex, "Error when hiding the TP")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a number about the selected chart's series. For stacked charts it returns 12345 when
    ''' the digit after '#' is "1", and otherwise the highest _VL0_n index found from 1 to 8. For
    ''' every other chart code it returns the digit after '#' as an integer. It returns 0 when the
    ''' selection is not a chart area or plot area.
    ''' </summary>
    Private Function ChartSeriesCheck()
        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlWb As Excel.Workbook
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        Dim rngName As Excel.Range
        Dim xlNames As Excel.Names
        Dim N As Integer = 0

        Try
            objSelection = xlApp.Selection
            Select Case TypeName(objSelection)

                Case "ChartArea", "PlotArea"
                    xlWb = xlApp.ActiveWorkbook
                    xlNames = xlWb.Names
                    xlCht = xlApp.ActiveChart
                    xlShapes = xlCht.Shapes

                    xlShape = xlShapes.Item(1)
                    Dim ShapeName As String = xlShape.Name
                    Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                    Dim CodeLenght As Integer = Ind2 - Ind1 - 1
                    Dim ChartCode As String
                    ChartCode = Mid(xlShape.Name, Ind1 + 2, CodeLenght)

                    If ChartCode = "STACKEDHORSTD" Or ChartCode = "STACKEDVERSTD" Then

                        '   If chart is stacked chart, count the series it has
                        Dim ChartName As String = Replace(xlShape.Name.Substring(0, Ind2), PrefixCht, Prefix)
                        Dim VarLineName As String = ""
                        ' A stacked chart marked "1" after '#' skips counting. Exit Try still runs
                        ' the Finally block, and N = 12345 is returned.
                        If (xlShape.Name.Substring(Ind2 + 1, 1)) = "1" Then
                            N = 12345
                            Exit Try
                        End If
                        VarLineName = ChartName & "_VL0_1"
                        ' The counting repeats the after-show probing: N starts at 1 and each
                        ' existing _VL0_n name from 2 to 8 raises it to n.
                        N = 1
                        Try
                            VarLineName = ChartName & "_VL0_2"
                            rngName = xlNames.Item(VarLineName).RefersToRange
                            N = 2
                            rngName = Nothing
                        Catch ex As Exception
                            rngName = Nothing
                        End Try

                        Try
                            VarLineName = ChartName & "_VL0_3"
                            rngName = xlNames.Item(VarLineName).RefersToRange
                            N = 3
                            rngName = Nothing
                        Catch ex As Exception
                            rngName = Nothing
                        End Try

                        Try
                            VarLineName = ChartName & "_VL0_4"
                            rngName = xlNames.Item(VarLineName).RefersToRange
                            N = 4
                            rngName = Nothing
                        Catch ex As Exception
                            rngName = Nothing
                        End Try

                        Try
                            VarLineName = ChartName & "_VL0_5"
                            rngName = xlNames.Item(VarLineName).RefersToRange
                            N = 5
                            rngName = Nothing
                        Catch ex As Exception
                            rngName = Nothing
                        End Try

                        Try
                            VarLineName = ChartName & "_VL0_6"
                            rngName = xlNames.Item(VarLineName).RefersToRange
                            N = 6
                            rngName = Nothing
                        Catch ex As Exception
                            rngName = Nothing
                        End Try

                        Try
                            VarLineName = ChartName & "_VL0_7"
                            rngName = xlNames.Item(VarLineName).RefersToRange

                            N = 7
                            rngName = Nothing
                        Catch ex As Exception
                            rngName = Nothing
                        End Try

                        Try
                            VarLineName = ChartName & "_VL0_8"
                            rngName = xlNames.Item(VarLineName).RefersToRange
                            N = 8
                            rngName = Nothing
                        Catch ex As Exception
                            rngName = Nothing
                        End Try

                    Else

                        ' The character after '#' is converted to an integer, so "#2" gives 2. A
                        ' non-digit makes the conversion throw; the error is logged and 0 is
                        ' returned.
                        N = xlShape.Name.Substring(Ind2 + 1, 1)

                    End If

            End Select
        Catch ex As Exception
            ' When an exception is caught, N keeps whatever value it had reached, which can be 0
            ' or a partial count.
            Log.Error(ex, "Erorr during checking number of series (front only or front + back)")
        Finally
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(rngName)
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(xlCht)
            VELBENO_COM.Release(xlWb)
            VELBENO_COM.Release(objSelection)
        End Try
        ' The return is untyped. Callers assign it to Integer and compare it with 1 and 12345.
        Return N
    End Function

    ''' <summary>
    ''' Returns only the chart code, the text between the second underscore and '#' of the first
    ''' shape's name. It returns an empty string when the selection is not a chart area or plot
    ''' area, or when parsing fails.
    ''' </summary>
    Private Function ChartNameCheck()
        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        Dim ChartCode As String = ""
        Try
            objSelection = xlApp.Selection
            Select Case TypeName(objSelection)

                Case "ChartArea", "PlotArea"
                    xlCht = xlApp.ActiveChart
                    xlShapes = xlCht.Shapes
                    xlShape = xlShapes.Item(1)

                    Dim ShapeName As String = xlShape.Name
                    Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                    Dim CodeLenght As Integer = Ind2 - Ind1 - 1

                    ChartCode = Mid(xlShape.Name, Ind1 + 2, CodeLenght)

            End Select
        Catch ex As Exception
            Log.Error(ex, "Erorr during checking chart name")
        Finally
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(xlCht)
            VELBENO_COM.Release(objSelection)
        End Try
        ' The empty default matches none of the Select Case branches in BtnCreate_Click.
        Return ChartCode
    End Function

    ''' <summary>
    ''' Validates the pane's choices for the selected chart, shows a message and stops at the first
    ''' missing choice, then builds the arguments for VELBENO_VarianceLine.Create. Exit Try skips
    ''' Create and goes to the final log line.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")
        Try
            ' ChartName holds the chart code here, not the workbook name prefix used elsewhere in
            ' this class.
            Dim ChartName As String = ChartNameCheck()
            Dim Chart1 As Integer = ChartSeriesCheck()

            Select Case ChartName
                Case "COLUMN", "BAR", "WATERFALLHOR", "WATERFALLVER", "TORNADO", "VARIANCEWATHOR", "VARIANCEWATVER"

                    ' Tornado charts need the single series combo, because PopulateEverything
                    ' chose the front or back range from it.
                    If ChartName = "TORNADO" AndAlso CbxSeries.SelectedIndex = -1 Then
                        MsgBox(MsgVLNotSelectedSeries, vbInformation, MsgBoxTITLE)
                        Exit Try
                    ElseIf (ChartName = "COLUMN" Or ChartName = "BAR" Or
                    ChartName = "VARIANCEWATHOR" Or ChartName = "VARIANCEWATVER") AndAlso Chart1 <> 1 Then
                        ' Column, bar and variance-waterfall charts need both series combos only
                        ' when ChartSeriesCheck returned something other than 1. With 1, the
                        ' series checks are skipped and both selected indexes stay -1.
                        If CbxSeriesFirst.SelectedIndex = -1 Then
                            MsgBox(MsgVLNotSelectedSeriesFirstPoint, vbInformation, MsgBoxTITLE)
                            Exit Try
                        ElseIf CbxSeriesSecond.SelectedIndex = -1 Then
                            MsgBox(MsgVLNotSelectedSeriesSecondPoint, vbInformation, MsgBoxTITLE)
                            Exit Try
                        End If
                    End If

                    ' Every supported chart needs both points and at least one of the absolute or
                    ' relative label options.
                    If CbxFirstPoint.SelectedIndex = -1 Then
                        MsgBox(MsgVLNotSelectedFirstPoint, vbInformation, MsgBoxTITLE)
                        Exit Try
                    ElseIf CbxSecondPoint.SelectedIndex = -1 Then
                        MsgBox(MsgVLNotSelectedSecondPoint, vbInformation, MsgBoxTITLE)
                        Exit Try
                    ElseIf CheckAbsolute.Checked = False And CheckRelative.Checked = False Then
                        MsgBox(MsgVLNotChosenLabel, vbInformation, MsgBoxTITLE)
                        Exit Try
                    End If

                Case "STACKEDHORSTD", "STACKEDVERSTD", "FOOTHOR", "FOOTVER", "LINE", "STEP"

                    ' This repeats the before-show rule, because the user may select a different
                    ' chart while the pane is open.
                    If Chart1 = 12345 Then
                        MsgBox(MsgVLCannotCreate, vbInformation, MsgBoxTITLE)
                        Exit Try
                    End If

                    If CbxSeriesFirst.SelectedIndex = -1 Then
                        MsgBox(MsgVLNotSelectedSeriesFirstPoint, vbInformation, MsgBoxTITLE)
                        Exit Try
                    ElseIf CbxSeriesSecond.SelectedIndex = -1 Then
                        MsgBox(MsgVLNotSelectedSeriesSecondPoint, vbInformation, MsgBoxTITLE)
                        Exit Try
                    End If

                    If CbxFirstPoint.SelectedIndex = -1 Then
                        MsgBox(MsgVLNotSelectedFirstPoint, vbInformation, MsgBoxTITLE)
                        Exit Try
                    ElseIf CbxSecondPoint.SelectedIndex = -1 Then
                        MsgBox(MsgVLNotSelectedSecondPoint, vbInformation, MsgBoxTITLE)
                        Exit Try
                    ElseIf CheckAbsolute.Checked = False And CheckRelative.Checked = False Then
                        MsgBox(MsgVLNotChosenLabel, vbInformation, MsgBoxTITLE)
                        Exit Try
                    End If

                ' These variance chart codes cannot receive a variance line, so only a message is
                ' shown.
                Case "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "VARIANCEVERABS", "VARIANCEVERREL"
                    MsgBox(MsgVLCannotCreate, vbInformation, MsgBoxTITLE)
                    Exit Try
            End Select

            Dim FType As Integer
            Dim Dif1 As Integer
            Dim Dif2 As Integer
            Dim LblIncr As String
            ' FType is 2 when the second (back) item of the single series combo is chosen, and 1
            ' for the front item or no choice.
            If CbxSeries.SelectedIndex = 1 Then
                FType = 2
            Else
                FType = 1
            End If
            If ChartName = "LINE" Or ChartName = "STEP" Then
                ' For line and step charts, Dif1 and Dif2 are the series numbers stored as
                ' dictionary keys, found by matching the selected display text. No match gives the
                ' default key, 0.
                Dif1 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem).Key
                Dif2 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem).Key
            Else
                ' Other charts use 1-based combo positions, so selecting the back series (index 1)
                ' gives 2. No selection gives 0.
                Dif1 = CbxSeriesFirst.SelectedIndex + 1
                Dif2 = CbxSeriesSecond.SelectedIndex + 1
            End If

            ' GOOD is the fallback. Each checked radio button then overrides it in turn, so the
            ' last checked option in this order wins.
            LblIncr = "GOOD"
            If (RadioIncreaseGood.Checked) Then LblIncr = "GOOD"
            If (RadioIncreaseBad.Checked) Then LblIncr = "BAD"
            If (RadioIncreaseNeutral.Checked) Then LblIncr = "NEUTRAL"

            ' Point numbers are 1-based: the item "(3) …" sits at index 2 and becomes 3. The raw
            ' series indexes (0-based, -1 when none) go alongside the Dif values, and both point
            ' numbers are passed a second time as the last two arguments.
            VELBENO_ChartsMisc.VELBENO_VarianceLine.Create(CbxFirstPoint.SelectedIndex + 1,
                                                   CbxSecondPoint.SelectedIndex + 1,
                                                   CheckAbsolute.Checked,
                                                   CheckRelative.Checked, FType, LblIncr, CbxSeriesFirst.SelectedIndex, CbxSeriesSecond.SelectedIndex,
                                                   Dif1, Dif2, CbxFirstPoint.SelectedIndex + 1, CbxSecondPoint.SelectedIndex + 1)

        Catch ex As Exception
            Log.Error(ex, "Erorr during creating var line procedure")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' A new first series only refills the first point combo; PopulateEverything with "FIRST"
    ''' selects its first entry and enables it.
    ''' </summary>
    Private Sub CbxSeriesFirst_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSeriesFirst.SelectedIndexChanged
        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlWb As Excel.Workbook
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        Dim xlNames As Excel.Names
        Dim NameObj As Excel.Name
        Dim rngName As Excel.Range
        Dim xlCells As Excel.Range

        Try
            objSelection = xlApp.Selection
            Select Case TypeName(objSelection)

                Case "ChartArea", "PlotArea"
                    xlWb = xlApp.ActiveWorkbook
                    xlNames = xlWb.Names
                    xlCht = xlApp.ActiveChart
                    xlShapes = xlCht.Shapes

                    xlShape = xlShapes.Item(1)
                    Dim ShapeName As String = xlShape.Name
                    Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                    Dim CodeLenght As Integer = Ind2 - Ind1 - 1
                    Dim LastDigit As String = xlShape.Name.Substring(Ind2 + 1, 1)
                    Dim ChartCode As String
                    ChartCode = Mid(xlShape.Name, Ind1 + 2, CodeLenght)

                    ' The first point list is emptied before refilling, so items from the previous
                    ' series do not remain.
                    CbxFirstPoint.SelectedIndex = (-1)
                    CbxFirstPoint.SelectedIndex = (-1)
                    CbxFirstPoint.Items.Clear()
                    PopulateEverything(CbxSeriesFirst, "FIRST")

            End Select
        Catch ex As Exception
            Log.Error(ex, "Error series 1 cbx change")
        Finally
            VELBENO_COM.Release(xlCells)
            VELBENO_COM.Release(rngName)
            VELBENO_COM.Release(NameObj)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(objSelection)
            VELBENO_COM.Release(xlCht)
            VELBENO_COM.Release(xlWb)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the first-series handler for the second end of the line; "SECOND" limits
    ''' PopulateEverything to the second point combo.
    ''' </summary>
    Private Sub CbxSeriesSecond_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSeriesSecond.SelectedIndexChanged
        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlWb As Excel.Workbook
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        Dim xlNames As Excel.Names
        Dim NameObj As Excel.Name
        Dim rngName As Excel.Range
        Dim xlCells As Excel.Range

        Try
            objSelection = xlApp.Selection
            Select Case TypeName(objSelection)

                Case "ChartArea", "PlotArea"
                    xlWb = xlApp.ActiveWorkbook
                    xlNames = xlWb.Names
                    xlCht = xlApp.ActiveChart
                    xlShapes = xlCht.Shapes

                    xlShape = xlShapes.Item(1)
                    Dim ShapeName As String = xlShape.Name
                    Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                    Dim CodeLenght As Integer = Ind2 - Ind1 - 1
                    Dim LastDigit As String = xlShape.Name.Substring(Ind2 + 1, 1)
                    Dim ChartCode As String
                    ChartCode = Mid(xlShape.Name, Ind1 + 2, CodeLenght)

                    CbxSecondPoint.SelectedIndex = (-1)
                    CbxSecondPoint.SelectedIndex = (-1)
                    CbxSecondPoint.Items.Clear()
                    ' Only the second point combo is refilled; the first point choice is left
                    ' untouched.
                    PopulateEverything(CbxSeriesSecond, "SECOND")

            End Select
        Catch ex As Exception
            Log.Error(ex, "Error series 2 cbx change")
        Finally
            VELBENO_COM.Release(xlCells)
            VELBENO_COM.Release(rngName)
            VELBENO_COM.Release(NameObj)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(objSelection)
            VELBENO_COM.Release(xlCht)
            VELBENO_COM.Release(xlWb)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the point combo(s) with one item per point of the chosen series, in the form "(i)
    ''' label". It picks the variance-line name for the series, then takes the point count from that
    ''' range's cells. For each point it reads the label cell at the same position from label ranges
    ''' chosen by chart code. SeriesType "FIRST" or "SECOND" fills one combo; any other value fills
    ''' both.
    ''' </summary>
    Private Sub PopulateEverything(ComboBoxWithSeries As ComboBox, SeriesType As String)
        Dim xlApp As Excel.Application
        xlApp = AddinModule.CurrentInstance.ExcelApp
        Dim objSelection As Object
        Dim xlWb As Excel.Workbook
        Dim xlCht As Excel.Chart
        Dim xlShapes As Excel.Shapes
        Dim xlShape As Excel.Shape
        Dim rng1 As Excel.Range
        Dim NameObj As Excel.Name
        Dim xlNames As Excel.Names
        Dim xlCells As Excel.Range
        Dim BottomLeftLabel As Excel.Range
        Dim TopRightLabel As Excel.Range
        Dim TopRightLabel1 As Excel.Range
        Dim rngName As Excel.Range


        Try
            objSelection = xlApp.Selection
            Select Case TypeName(objSelection)
                Case "ChartArea", "PlotArea"

                    xlWb = xlApp.ActiveWorkbook
                    xlNames = xlWb.Names
                    xlCht = xlApp.ActiveChart
                    xlShapes = xlCht.Shapes

                    xlShape = xlShapes.Item(1)
                    Dim ShapeName As String = xlShape.Name
                    Dim Ind1 As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                    Dim Ind2 As Integer = xlShape.Name.IndexOf("#")
                    ' This is the same workbook prefix as in the after-show handler: the text
                    ' before '#' with PrefixCht replaced by Prefix.
                    Dim ChartName As String = Replace(xlShape.Name.Substring(0, Ind2), PrefixCht, Prefix)
                    Dim N As Integer = 0
                    Dim VarlineName As String = ""
                    Dim N3 As Integer = 0
                    ' The chart code is read again through ChartNameCheck instead of being parsed
                    ' here from Ind1 and Ind2.
                    Dim ChartCode As String = ChartNameCheck()

                    If ChartCode = "LINE" Or ChartCode = "STEP" Then
                        ' Line and step charts store one variance-line range per series, named
                        ' with the series number recovered from the dictionary, e.g.
                        ' ChartName_VL0_3.
                        N = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = ComboBoxWithSeries.SelectedItem).Key
                        VarlineName = ChartName & "_VL0_" & N
                    ElseIf ChartCode = "STACKEDHORSTD" Or ChartCode = "STACKEDVERSTD" Then
                        ' Stacked charts number their ranges by combo position plus one, so the
                        ' third entry reads _VL0_3.
                        VarlineName = ChartName & "_VL0_" & (ComboBoxWithSeries.SelectedIndex + 1)
                    ElseIf CbxSeries.SelectedIndex = 1 Then
                        ' All other charts choose between the back and front ranges only by the
                        ' single series combo, even when the call came from a first or second
                        ' series combo.
                        VarlineName = ChartName & "_VL0_B"
                    Else
                        VarlineName = ChartName & "_VL0_F"
                    End If

                    ' A missing name throws inside Item; the Catch turns that into Nothing, so the
                    ' points are simply not listed.
                    Try
                        rngName = xlNames.Item(VarlineName).RefersToRange
                    Catch ex As Exception
                        rngName = Nothing
                    End Try

                    ' With no variance-line range the combos are left as the caller cleared them:
                    ' empty and not reselected.
                    If rngName Is Nothing Then

                    Else

                        xlCells = rngName.Cells
                        ' N3, the number of cells in the variance-line range, sets how many points
                        ' are listed. Each label range read below must have at least that many
                        ' cells.
                        N3 = xlCells.Count

                        Dim LabelRng As String = ""
                        Dim LabelRngNeg As String = ""

                        ' Cell values equal to any of these codes count as errors. A boxed value
                        ' read from a cell is compared by equality with these boxed integers.
                        Dim ErrorValues As Object() =
                            {
                                -2146826246, 'NA
                                -2146826281, 'Div0
                                -2146826273, 'Value
                                -2146826265, 'Ref
                                -2146826259, 'Name
                                -2146826288, 'Null
                                -2146826252 'Num
                            }


                        ' Decides which named label range supplies the text for each point.
                        ' LabelRng is the main range, and for some codes LabelRngNeg is a fallback
                        ' range with the same layout.
                        Select Case ChartCode

                            Case "COLUMN", "BAR"

                                ' For column and bar charts, the second item of the calling series
                                ' combo selects the back label ranges.
                                If ComboBoxWithSeries.SelectedIndex = 1 Then
                                    LabelRng = ChartName & "_LAB_BACK_VAL_PL"
                                    LabelRngNeg = ChartName & "_LAB_BACK_VAL_MN"

                                Else
                                    LabelRng = ChartName & "_LAB_FRONT_VAL_PL"
                                    LabelRngNeg = ChartName & "_LAB_FRONT_VAL_MN"
                                End If

                            Case "VARIANCEHORABS", "VARIANCEVERABS"
                                LabelRng = ChartName & "_LAB_FRONT_VAL_PL"
                                LabelRngNeg = ChartName & "_LAB_FRONT_VAL_MN"

                            Case "VARIANCEHORREL", "VARIANCEVERREL"
                                ' The relative variance charts take their text from the positive
                                ' and negative sum ranges instead of label ranges.
                                LabelRng = ChartName & "_DATA_POSSUM"
                                LabelRngNeg = ChartName & "_DATA_NEGSUM"

                            Case "VARIANCEAREAZERO"

                                LabelRng = ChartName & "_LAB_FRONT_VAL_PL"
                                LabelRngNeg = ChartName & "_LAB_FRONT_VAL_MN"

                            Case "VARIANCEAREAINPUT"

                                ' This case reads CbxSeries, not the combo passed in, to choose
                                ' back or front labels.
                                If CbxSeries.SelectedIndex = 1 Then
                                    LabelRng = ChartName & "_LABELS_BACK_POS"
                                    LabelRngNeg = ChartName & "_LABELS_BACK_NEG"

                                Else
                                    LabelRng = ChartName & "_LABELS_FRONT_POS"
                                    LabelRngNeg = ChartName & "_LABELS_FRONT_NEG"
                                End If

                            Case "LINE", "STEP"

                                ' Line and step label ranges embed the series number, e.g.
                                ' ChartName_LAB_DATA_2_VAL_PL and _VAL_MN for series 2.
                                N = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = ComboBoxWithSeries.SelectedItem).Key
                                LabelRng = ChartName & "_LAB_DATA_" & N & "_VAL_PL"
                                LabelRngNeg = ChartName & "_LAB_DATA_" & N & "_VAL_MN"

                            Case "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"

                                ' Waterfall charts use a single label range and set no fallback,
                                ' so they go through the first loop below.
                                LabelRng = ChartName & "_DATA_LABWART"

                            Case "FOOTHOR", "FOOTVER"

                                If ComboBoxWithSeries.SelectedIndex = 1 Then
                                    LabelRng = ChartName & "_LAB_BACK_VAL"
                                Else
                                    LabelRng = ChartName & "_LAB_FRONT_VAL"
                                End If

                            Case "TORNADO"

                                If ComboBoxWithSeries.SelectedIndex = 1 Then
                                    LabelRng = ChartName & "_DATA_LAB_PL"
                                Else
                                    LabelRng = ChartName & "_DATA_LAB_MN"
                                End If

                            Case "STACKEDHORSTD", "STACKEDVERSTD"

                                LabelRng = ChartName & "_DATA_LAB_VAL" & (ComboBoxWithSeries.SelectedIndex + 1)

                        End Select



                        ' The first group reads only LabelRng and uses each cell's displayed text.
                        ' The second group formats the value itself and falls back to the negative
                        ' range when the positive cell holds no usable value.
                        Select Case ChartCode

                            Case "TORNADO", "FOOTHOR", "FOOTVER", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "STACKEDHORSTD", "STACKEDVERSTD"
                                TopRightLabel = Nothing
                                ' TopRightLabel is set to Nothing first, so the Finally release
                                ' never sees a reference left from an earlier pass.
                                TopRightLabel = xlNames.Item(LabelRng).RefersToRange

                                ' Points run from 1 to N3, and Item(i) takes the i-th cell of the
                                ' label range. A label range shorter than N3 makes Item return
                                ' cells beyond it.
                                For i As Integer = 1 To N3

                                    rng1 = TopRightLabel.Item(i)
                                    ' Text is what Excel shows in the cell, with its number format
                                    ' applied.
                                    Dim TopRight As String = rng1.Text

                                    ' "FIRST" and "SECOND" fill just one combo; "BOTH" and any
                                    ' other value fill both with the same items.
                                    If SeriesType = "FIRST" Then
                                        CbxFirstPoint.Items.Add("(" & i & ") " & TopRight)
                                    ElseIf SeriesType = "SECOND" Then
                                        CbxSecondPoint.Items.Add("(" & i & ") " & TopRight)
                                    Else
                                        CbxFirstPoint.Items.Add("(" & i & ") " & TopRight)
                                        CbxSecondPoint.Items.Add("(" & i & ") " & TopRight)
                                    End If
                                    TopRight = ""
                                    ' Each per-cell COM reference is released inside the loop, so
                                    ' long ranges do not pile up references until the Finally
                                    ' block.
                                    VELBENO_COM.Release(rng1)
                                    rng1 = Nothing
                                    TopRightLabel1 = Nothing
                                Next

                            Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "LINE", "STEP"

                                TopRightLabel = Nothing
                                BottomLeftLabel = Nothing

                                ' Both ranges must exist for these codes. A missing name throws
                                ' here, and the error is only logged with the combos left empty.
                                TopRightLabel = xlNames.Item(LabelRng).RefersToRange
                                BottomLeftLabel = xlNames.Item(LabelRngNeg).RefersToRange

                                For i As Integer = 1 To N3

                                    ' rng1 and TopRightLabel1 are the cells at the same position
                                    ' in the positive and negative label ranges.
                                    rng1 = TopRightLabel.Item(i)
                                    TopRightLabel1 = BottomLeftLabel.Item(i)

                                    Dim TopRightObjValue As Object

                                    TopRightObjValue = Nothing
                                    ' Value is the raw cell content: a number, a string, an error
                                    ' code or Nothing for an empty cell.
                                    TopRightObjValue = rng1.Value

                                    'I have changed this part of code to cope with the variance bar scenario where the chart actual data may contain value errors due to a lookup error
                                    Dim TopRight As String
                                    ' When the positive label is an error code, empty or only
                                    ' spaces, the negative label cell gives the text. For example,
                                    ' point 3 with a blank positive cell and -5 in the negative
                                    ' cell is listed as "(3) -5", in the negative cell's number
                                    ' format.
                                    If ErrorValues.Contains(TopRightObjValue) Or TopRightObjValue Is Nothing Or (TypeOf TopRightObjValue Is String AndAlso TopRightObjValue.ToString().Trim().Equals("")) Then
                                        TopRight = GetFormattedTextFromCell(TopRightLabel1, xlApp)
                                    Else
                                        TopRight = GetFormattedTextFromCell(rng1, xlApp)
                                    End If

                                    ' The target combo follows SeriesType, as in the first loop.
                                    If SeriesType = "FIRST" Then
                                        CbxFirstPoint.Items.Add("(" & i & ") " & TopRight)
                                    ElseIf SeriesType = "SECOND" Then
                                        CbxSecondPoint.Items.Add("(" & i & ") " & TopRight)
                                    Else
                                        CbxFirstPoint.Items.Add("(" & i & ") " & TopRight)
                                        CbxSecondPoint.Items.Add("(" & i & ") " & TopRight)
                                    End If
                                    TopRight = ""
                                    ' Both cells of this point are released before the next point.
                                    VELBENO_COM.Release(rng1)
                                    rng1 = Nothing
                                    VELBENO_COM.Release(TopRightLabel1)
                                    TopRightLabel1 = Nothing
                                Next
                        End Select

                        ' After filling, the first point is selected and the combo enabled, so the
                        ' create button has a default choice.
                        If SeriesType = "FIRST" Then
                            CbxFirstPoint.SelectedIndex = 0
                            CbxFirstPoint.Enabled = True
                        ElseIf SeriesType = "SECOND" Then
                            CbxSecondPoint.SelectedIndex = 0
                            CbxSecondPoint.Enabled = True
                        Else
                            CbxFirstPoint.SelectedIndex = 0
                            CbxSecondPoint.SelectedIndex = 0
                            CbxFirstPoint.Enabled = True
                            CbxSecondPoint.Enabled = True
                        End If
                    End If
            End Select
        Catch ex As Exception
            Log.Error(ex, "Erorr during populating cbx with number of data labels of series")
        Finally
            ' Every COM object fetched in this method is released here, whether or not filling the
            ' combos succeeded.
            VELBENO_COM.Release(TopRightLabel)
            VELBENO_COM.Release(BottomLeftLabel)
            VELBENO_COM.Release(rng1)
            VELBENO_COM.Release(TopRightLabel1)
            VELBENO_COM.Release(xlCells)
            VELBENO_COM.Release(NameObj)
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(rngName)
            VELBENO_COM.Release(xlShape)
            VELBENO_COM.Release(xlShapes)
            VELBENO_COM.Release(xlCht)
            VELBENO_COM.Release(objSelection)
            VELBENO_COM.Release(xlWb)
        End Try
    End Sub
    ''' <summary>
    ''' Typed characters are discarded, so the combo text can change only by choosing an item from
    ''' the list.
    ''' </summary>
    Private Sub CbxSeries_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxSeries.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same as above for the first point combo.
    ''' </summary>
    Private Sub CbxFirstPoint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFirstPoint.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same as above for the second point combo.
    ''' </summary>
    Private Sub CbxSecondPoint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxSecondPoint.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same as above for the first series combo.
    ''' </summary>
    Private Sub CbxSeriesFirst_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxSeriesFirst.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same as above for the second series combo.
    ''' </summary>
    Private Sub CbxSeriesSecond_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxSeriesSecond.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Handles back button click by hiding the TP and showing the previous TP
    ''' </summary>
    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        ' The pane is hidden first, so the hide handler resets its controls before the start pane
        ' is shown.
        Me.Hide()
        ' Clearing the flag here means this pane is not visible the next time its before-show
        ' handler runs, unless after-show resets the flag.
        VELBENO_Language.TaskPaneVisibility = False
        ' The start pane instance is passed to the add-in module's wrapper, which handles showing
        ' it.
        PelreZo.AddinModule.CurrentInstance.VELBENOTaskPaneShowWrapperSTART(PelreZo.AddinModule.CurrentInstance.TaskPaneChartStart)
    End Sub
    ''' <summary>
    ''' Draws a one-pixel light gray border around the main panel on each repaint.
    ''' </summary>
    Private Sub PanelMain_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PanelMain.Paint
        Try
            Using pen = New Pen(Color.LightGray, 1)
                ' DrawRectangle covers width + 1 and height + 1 pixels, so subtracting 1 keeps the
                ' right and bottom edges inside the panel.
                e.Graphics.DrawRectangle(pen, New Rectangle(0, 0, PanelMain.Width - 1, PanelMain.Height - 1))
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in PanelMain_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same border around the settings panel.
    ''' </summary>
    Private Sub PanelSettings_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PanelSettings.Paint
        Try
            Using pen = New Pen(Color.LightGray, 1)
                e.Graphics.DrawRectangle(pen, New Rectangle(0, 0, PanelSettings.Width - 1, PanelSettings.Height - 1))
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in PanelSettings_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the pane's own border with the same size rule as the panel handlers.
    ''' </summary>
    Private Sub TaskPaneChartVarianceLine_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Try
            ' The form border is drawn on every repaint. FirstRun is cleared after the first paint.
            Using pen = New Pen(Color.LightGray, 1)
                e.Graphics.DrawRectangle(pen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
            ' The flag only goes from True to False here; later paints leave it as it is.
            If FirstRun Then
                FirstRun = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChartVarianceLine_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the cell value formatted with the cell's number format (error values are returned as displayed)
    ''' </summary>
    Public Shared Function GetFormattedTextFromCell(cell As Excel.Range, excelApp As Excel.Application) As String
        ' A missing cell gives an empty string, so callers can add the item without a null check.
        If cell Is Nothing Then
            Return String.Empty
        End If
        Try
            Dim ErrorValues As Object() =
                {
                    -2146826246, 'NA
                    -2146826281, 'Div0
                    -2146826273, 'Value
                    -2146826265, 'Ref
                    -2146826259, 'Name
                    -2146826288, 'Null
                    -2146826252 'Num
                }
            ' Error values get Excel's displayed text, such as the error shown in the cell,
            ' because the TEXT function cannot format them.
            Dim CellValue As Object = cell.Value
            If ErrorValues.Contains(CellValue) Then
                Return cell.Text.ToString()
            End If
            Dim CellFormat As String = cell.NumberFormat.ToString()
            ' WorksheetFunction.Text works like Excel's TEXT function, so the value is formatted
            ' with the cell's own number format. For example, 1234.5 with "#,##0" gives "1,235".
            Return excelApp.WorksheetFunction.Text(CellValue, CellFormat)
        Catch ex As Exception
            ' Any failure while formatting falls back to the text Excel already shows in the cell.
            Return cell.Text.ToString()
        End Try
    End Function
End Class
