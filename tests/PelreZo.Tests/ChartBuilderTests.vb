Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Forms

''' <summary>
''' The column, line, step and bar wizards, opened from the ribbon as
''' OfficeHost opens them (behind the licence, which the test lifts itself), fill in on a sheet
''' the test fills and create through their Create button. Then the chart, its engine block and
''' names, and a refresh after the source changed.
''' </summary>
Public Class ChartBuilderTests

    Private Const ColumnId As String = "adxRibbonButton_6ac4b087ec5e40e7a02b68645cad74ff"
    Private Const LineId As String = "adxRibbonButton_703b37b68f9b4dc4ae158f30ff31ac5e"
    Private Const StepId As String = "adxRibbonButton_2420d125855c487ebdd1d75f6657037c"
    Private Const BarId As String = "adxRibbonButton_1d992c70a36641f4b675d74580a06ca1"

    <Fact>
    Public Sub ColumnChartFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(ColumnId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=0", "TxtXaxis1=" & t.Addr("A2:A4"), "CheckAxis1", "TxtDest=" & t.Addr("D2")})
            Dim prefix = t.AssertAddinChart(chart, "COLUMN", "_DATA_FRONT", "_DATA_FRONT_INPUT", "_DATA_FRONT_INPUT_PT", "_DATA_AXIS", "_VL0_F", "_LAB_FRONT_VAL_PL", "_DATA_SCALE_MAX_EDIT", "_DATA_FRONT_HIGHLIGHT_C")
            Assert.Equal({10.0, 20.0, 30.0}, Values(chart, "Front"))

            t.Sheet.Range("B3").Value = 25
            t.Sheet.Range("B5").Value = 40
            VELBENO_DataUpdateRefresh.RefreshChartDataCOLUMN(chart, t.Addr("B2:B5"), Axis1:=t.Addr("A2:A5"))
            Assert.Equal({10.0, 25.0, 30.0, 40.0}, Values(chart, "Front"))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnChartWithoutAxisResizesOnEveryRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(ColumnId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=0", "TxtDest=" & t.Addr("D2")})
            t.AssertAddinChart(chart, "COLUMN", "_DATA_FRONT")
            ' Without axis data a refresh leaves the chart with no category axis; the next refresh
            ' still sizes the chart to its new point count.
            VELBENO_DataUpdateRefresh.RefreshChartDataCOLUMN(chart, t.Addr("B2:B4"))
            Assert.False(CBool(chart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)))
            Dim widthOfThree As Double = chart.ChartArea.Width
            t.Sheet.Range("B5").Value = 40
            VELBENO_DataUpdateRefresh.RefreshChartDataCOLUMN(chart, t.Addr("B2:B5"))
            Assert.Equal({10.0, 20.0, 30.0, 40.0}, Values(chart, "Front"))
            Assert.True(chart.ChartArea.Width > widthOfThree, "width " & chart.ChartArea.Width & " after 4 points, " & widthOfThree & " after 3")
        End Using
    End Sub

    <Fact>
    Public Sub BarChartFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(BarId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=0", "TxtBack1=" & t.Addr("C2:C4"), "CbxBack1=1", "CheckBack1", "TxtDest=" & t.Addr("D2")})
            t.AssertAddinChart(chart, "BAR", "_DATA_FRONT", "_DATA_BACK", "_DATA_BACK_INPUT_PT", "_VL0_B", "_LAB_BACK_VAL_MN")
            Assert.Equal({10.0, 20.0, 30.0}, Values(chart, "Front"))
            Assert.Equal({12.0, 18.0, 33.0}, Values(chart, "Back"))
            ' The labels beside the bars read the values (their points' X), not the bars' positions (Y).
            Assert.Equal("20", LabelText(chart, "Labels front +", 2))

            t.Sheet.Range("B2").Value = -5
            VELBENO_DataUpdateRefresh.RefreshChartDataBAR(chart, t.Addr("B2:B4"), Back1:=t.Addr("C2:C4"), BackBool:=True)
            Assert.Equal({-5.0, 20.0, 30.0}, Values(chart, "Front"))
            Assert.Equal("-5", LabelText(chart, "Labels front -", 1))
        End Using
    End Sub

    <Fact>
    Public Sub LineChartFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            ' Line 1 joins two slots: Jan and Feb in scenario 1, Mar in scenario 2.
            Dim chart = t.CreateThrough(LineId, {"TxtLine11=" & t.Addr("B2:B3"), "CbxFormatLine11=0", "CbxFormatMarkers11=0", "CheckLine12", "TxtLine12=" & t.Addr("B4"), "CbxFormatLine12=1",
                                                 "TxtLine21=" & t.Addr("C2:C4"), "CbxFormatLine21=1", "CbxFormatMarkers21=1", "CheckLine21", "TxtXaxis1=" & t.Addr("A2:A4"), "CheckAxis1", "TxtDest=" & t.Addr("D2")})
            t.AssertAddinChart(chart, "LINE", "_DATA1", "_DATA1_INPUT", "_DATA1_INPUT_PT", "_DATA2_INPUT", "_VL0_1", "_VL0_2", "_LAB_DATA_1_VAL_PL", "_LAB_DATA_2_SWITCH", "_DATA_AXIS_INPUT", "_DATA_SCALE_MIN_EDIT")
            Assert.Equal({10.0, 20.0, 30.0}, Values(chart, "Line 1"))
            Assert.Equal({12.0, 18.0, 33.0}, Values(chart, "Line 2"))
            ' Each point of Line 1 shows the line colour of its slot's scenario.
            Dim settings = AddinSettings
            Dim lineColor = Function(k As Integer) Drawing.ColorTranslator.ToOle(CType(settings("StyleActiveLineColor" & k), Drawing.Color))
            Dim line1 = Series(chart, "Line 1")
            Assert.Equal(lineColor(2), CInt(CType(line1.Points(3), Excel.Point).Format.Line.ForeColor.RGB))
            Assert.NotEqual(lineColor(2), CInt(CType(line1.Points(2), Excel.Point).Format.Line.ForeColor.RGB))

            t.Sheet.Range("B5").Value = 40
            VELBENO_DataUpdateRefresh.RefreshChartDataLINE(chart, HideAxisLine1:=True, Line11:=t.Addr("B2:B5"), Axis1:=t.Addr("A2:A5"))
            Assert.Equal({10.0, 20.0, 30.0, 40.0}, Values(chart, "Line 1"))
            Assert.Equal({12.0, 18.0, 33.0}, Values(chart, "Line 2"))
        End Using
    End Sub

    <Fact>
    Public Sub StepChartFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(StepId, {"TxtLine11=" & t.Addr("B2:B3"), "CbxFormatLine11=0", "CbxFormatMarkers11=0", "TxtXaxis1=" & t.Addr("A2:A3"), "CheckAxis1", "TxtDest=" & t.Addr("D2")})
            t.AssertAddinChart(chart, "STEP", "_DATA1", "_DATA1_STEP", "_DATA_STEP_X", "_DATA1_INPUT_PT", "_VL0_1", "_LAB_DATA_1_VAL_MN")
            ' Each value is a step one category wide: two points per value.
            Assert.Equal({10.0, 10.0, 20.0, 20.0}, Values(chart, "Line 1"))
            Assert.Equal({0.0, 1.0, 1.0, 2.0}, Numbers(Series(chart, "Line 1").XValues))

            t.Sheet.Range("B3").Value = 15
            VELBENO_DataUpdateRefresh.RefreshChartDataSTEP(chart, HideAxisLine1:=True, Line11:=t.Addr("B2:B3"))
            Assert.Equal({10.0, 10.0, 15.0, 15.0}, Values(chart, "Line 1"))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnChartsBesideAnUnnumberedNameGetNumbersOfTheirOwn()
        Using t As New ChartTest()
            ' A name of the book that starts like the add-in's names but has no number in it.
            t.Book.Names.Add(VELBENO_Language.Prefix & "Notes", "=" & t.Addr("A2"))
            Dim first = t.CreateThrough(ColumnId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=0", "TxtDest=" & t.Addr("D2")})
            Dim second = t.CreateThrough(ColumnId, {"TxtFront1=" & t.Addr("C2:C4"), "CbxFront1=0", "TxtDest=" & t.Addr("D20")})
            Dim firstPrefix = t.AssertAddinChart(first, "COLUMN", "_DATA_FRONT")
            Assert.NotEqual(firstPrefix, t.AssertAddinChart(second, "COLUMN", "_DATA_FRONT"))
            Assert.Equal({10.0, 20.0, 30.0}, Values(first, "Front"))
            Assert.Equal({12.0, 18.0, 33.0}, Values(second, "Front"))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnWizardRefusesAnEmptyDataRange()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(ColumnId, {"CbxFront1=0", "TxtDest=" & t.Addr("D2")})
            Assert.Null(chart)
            Assert.Contains(t.Dialogs, Function(d) d.Contains(VELBENO_Language.MsgTextBoxEmpty))
        End Using
    End Sub

    <Fact>
    Public Sub LineWizardGivesMarkersToTheSlotWhoseBoxIsTicked()
        Using t As New ChartTest()
            ' Line 2 joins two slots; only the second has markers, in scenario 2.
            Dim chart = t.CreateThrough(LineId, {"TxtLine11=" & t.Addr("B2:B4"), "CbxFormatLine11=0", "CbxFormatMarkers11=0",
                                                 "CheckLine21", "TxtLine21=" & t.Addr("C2:C3"), "CbxFormatLine21=0", "CheckLine22", "TxtLine22=" & t.Addr("C4"), "CbxFormatLine22=0",
                                                 "CheckMarkers22", "CbxFormatMarkers22=1", "TxtDest=" & t.Addr("D2")})
            Dim line2 = Series(chart, "Line 2")
            Assert.Equal(Excel.XlMarkerStyle.xlMarkerStyleNone, line2.MarkerStyle)
            Dim markerColor = Drawing.ColorTranslator.ToOle(CType(AddinSettings("StyleActiveMarkerColor2"), Drawing.Color))
            Assert.Equal(markerColor, CInt(CType(line2.Points(3), Excel.Point).Format.Fill.ForeColor.RGB))
        End Using
    End Sub

    <Fact>
    Public Sub StepWizardGivesEachSlotItsOwnLineFormat()
        Using t As New ChartTest()
            ' Line 1 joins three slots; the third is in scenario 2. A step draws each value twice,
            ' so points 5 and 6 are the third slot's.
            Dim chart = t.CreateThrough(StepId, {"TxtLine11=" & t.Addr("B2"), "CbxFormatLine11=0", "CbxFormatMarkers11=0", "CheckLine12", "TxtLine12=" & t.Addr("B3"), "CbxFormatLine12=0",
                                                 "CheckLine13", "TxtLine13=" & t.Addr("B4"), "CbxFormatLine13=1", "TxtXaxis1=" & t.Addr("A2:A4"), "CheckAxis1", "TxtDest=" & t.Addr("D2")})
            Dim lineColor = Drawing.ColorTranslator.ToOle(CType(AddinSettings("StyleActiveLineColor2"), Drawing.Color))
            Assert.Equal(lineColor, CInt(CType(Series(chart, "Line 1").Points(5), Excel.Point).Format.Line.ForeColor.RGB))
        End Using
    End Sub

    <Fact>
    Public Sub BarWizardPicksARangeOnASheetWithAQuoteInItsName()
        Using t As New ChartTest()
            t.Sheet.Name = "Bob's"
            ' The range picker is Excel's InputBox(Type:=8); the stand-in answers with B2:B4.
            t.App.InputBoxHandler = Function(prompt, title, dflt, type) t.Sheet.Range("B2:B4")
            Dim front As String
            Using form As New FrmChtCreatorBarWIZ()
                form.Show()
                CType(form.Controls.Find("BtnFrontAdd1", True).Single(), Button).PerformClick()
                front = form.Controls.Find("TxtFront1", True).Single().Text
                Dim picked As Excel.Range = t.App.Range(front)
                Assert.Equal("Bob's", picked.Worksheet.Name)
                Assert.Equal("$B$2:$B$4", picked.Address())
            End Using
            ' The picked range builds the chart on that sheet, its cells linked one by one.
            Dim chart = t.CreateThrough(BarId, {"TxtFront1=" & front, "CbxFront1=0", "TxtDest=" & t.Addr("D2")})
            t.AssertAddinChart(chart, "BAR", "_DATA_FRONT")
            Assert.Equal({10.0, 20.0, 30.0}, Values(chart, "Front"))
        End Using
    End Sub

    ''' <summary>The values of the series of that name, as numbers.</summary>
    Private Shared Function Values(chart As Excel.Chart, seriesName As String) As Double()
        Return Numbers(Series(chart, seriesName).Values)
    End Function

    Private Shared Function Series(chart As Excel.Chart, seriesName As String) As Excel.Series
        Dim all As Excel.SeriesCollection = chart.SeriesCollection
        For i As Integer = 1 To all.Count
            If all.Item(i).Name = seriesName Then Return all.Item(i)
        Next
        Throw New Xunit.Sdk.XunitException("no series " & seriesName)
    End Function

    Private Shared Function LabelText(chart As Excel.Chart, seriesName As String, i As Integer) As String
        Return CType(Series(chart, seriesName).Points(i), Excel.Point).DataLabel.Text
    End Function

    Private Shared Function Numbers(values As Object) As Double()
        ' Values are 1-based arrays; walked with For Each (LINQ's Cast fails on them under Mono).
        Dim list As New List(Of Double)
        For Each v In CType(values, Array)
            list.Add(CDbl(v))
        Next
        Return list.ToArray()
    End Function

    ''' <summary>
    ''' A stand-in Excel with a book whose first sheet holds categories in A2:A5 and numbers in
    ''' B2:C5, and the add-in connected to it as OfficeHost connects it.
    ''' </summary>
    Private NotInheritable Class ChartTest
        Implements IDisposable

        Public ReadOnly App As New Excel.Application()
        Public ReadOnly Book As Excel.Workbook
        Public ReadOnly Sheet As Excel.Worksheet
        Public ReadOnly Addin As New AddinModule()
        Public ReadOnly Dialogs As New List(Of String)
        Private ReadOnly ui As New UiThreadContext()

        Private ReadOnly errors As New NLog.Targets.MemoryTarget("hcht1") With {.Layout = "${logger}|${message}|${exception:format=ToString}"}

        Public Sub New()
            ' Errors the add-in logs while the test runs, shown when no chart comes.
            If NLog.LogManager.Configuration IsNot Nothing Then
                NLog.LogManager.Configuration.AddRuleForOneLevel(NLog.LogLevel.Error, errors)
                NLog.LogManager.ReconfigExistingLoggers()
            End If
            Book = App.Workbooks.Add()
            Sheet = Book.ActiveSheet
            Dim data(,) As Object = {{"Jan", 10, 12}, {"Feb", 20, 18}, {"Mar", 30, 33}}
            For r As Integer = 0 To 2
                For c As Integer = 0 To 2
                    Sheet.Cells(r + 2, c + 1).Value = data(r, c)
                Next
            Next
            Sheet.Range("A5").Value = "Apr"
            AddinModule.isWorking = True
            Addin.ConnectToHost(App, ObroVik.MSO.ADXOfficeHostApp.ohaExcel)
            Addin.RibbonBeforeCreate("Microsoft.Excel.Workbook")
            Dim closer As New ModalCloser() ' closes the refusal's message box (shown in RibbonLoaded when the check ends first)
            Addin.RibbonLoaded()
            Addin.StartupComplete()
            ' The licence stand-in refuses at startup (DisableFeatures); once that has run, the test
            ' lifts the licence itself, as an accepted licence would (EnableFeatures).
            Pump(Function() Not AddinModule.isWorking, 10)
            closer.Dispose()
            GetType(AddinModule).GetMethod("EnableFeatures", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Addin, Nothing)
            AddinModule.isWorking = True
        End Sub

        Public Function Addr(cells As String) As String
            Return "'" & Sheet.Name.Replace("'", "''") & "'!" & Sheet.Range(cells).Address()
        End Function

        ''' <summary>
        ''' Clicks the ribbon button; in the wizard it opens, sets each "Control=text" (or ticks each
        ''' "Control"), steps to the last page and presses Create. Returns the chart made, or
        ''' Nothing. Every other window (message boxes) is noted by caption and closed.
        ''' </summary>
        Public Function CreateThrough(buttonId As String, inputs As String()) As Excel.Chart
            Dim onWindow = Sub(form As Form)
                               If Not form.GetType().Name.StartsWith("FrmChtCreator") Then
                                   Dialogs.Add(form.Text & ": " & DialogText(form))
                                   Return
                               End If
                               For Each entry In inputs
                                   Dim parts = entry.Split({"="c}, 2)
                                   Dim control = form.Controls.Find(parts(0), True).Single()
                                   If TypeOf control Is ComboBox Then
                                       CType(control, ComboBox).SelectedIndex = CInt(parts(1))
                                   ElseIf parts.Length = 2 Then
                                       control.Text = parts(1)
                                   Else
                                       CType(control, CheckBox).Checked = True
                                   End If
                               Next
                               Dim nextButton = CType(form.Controls.Find("BtnNext", True).Single(), Button)
                               Dim create = CType(form.Controls.Find("BtnCreate", True).Single(), Button)
                               For i As Integer = 1 To 6
                                   If create.Visible Then Exit For
                                   nextButton.PerformClick()
                               Next
                               create.PerformClick()
                           End Sub
            Using New ModalCloser(onWindow)
                Assert.True(Addin.ClickControl(buttonId))
            End Using
            Dim charts As Excel.ChartObjects = Sheet.ChartObjects()
            If charts.Count = 0 Then Return Nothing
            Return CType(charts.Item(charts.Count), Excel.ChartObject).Chart
        End Function

        ''' <summary>
        ''' The chart is an add-in chart of that type: its first inner shape is named
        ''' PrefixCht_N_TYPE#..., the engine sheet exists, and so do the block name and the data
        ''' names the other jobs read. Returns the data-name prefix.
        ''' </summary>
        Public Function AssertAddinChart(chart As Excel.Chart, typeCode As String, ParamArray suffixes As String()) As String
            Assert.True(chart IsNot Nothing, "no chart; dialogs: " & String.Join(" | ", Dialogs) & "; errors: " & String.Join(" | ", errors.Logs))
            Dim shapeName As String = chart.Shapes.Item(1).Name
            Assert.Matches("^" & VELBENO_Language.PrefixCht & "_\d+_" & typeCode & "#\dS$", shapeName)
            Assert.NotNull(Book.Worksheets(VELBENO_Language.CalcSheetName))
            Dim blockName As String = shapeName.Substring(0, shapeName.IndexOf("#"))
            Assert.NotNull(Book.Names.Item(blockName))
            Dim prefix As String = blockName.Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
            For Each suffix In suffixes
                Assert.NotNull(Book.Names.Item(prefix & suffix))
            Next
            Return prefix
        End Function

        ''' <summary>The text of a message box: Mono's keeps it in a private field, not in a control.</summary>
        Private Shared Function DialogText(form As Form) As String
            Dim fields = form.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Return String.Join(" ", fields.Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(form))))
        End Function

        Private Shared Function Pump(done As Func(Of Boolean), seconds As Integer) As Boolean
            Dim watch = Diagnostics.Stopwatch.StartNew()
            While Not done()
                If watch.Elapsed.TotalSeconds > seconds Then Return False
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Try
                Addin.BeginShutdown()
            Catch
            End Try
            ui.Dispose()
        End Sub
    End Class

End Class
