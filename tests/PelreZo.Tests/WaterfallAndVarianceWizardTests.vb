Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Forms

''' <summary>
''' The waterfall, variance, variance-waterfall and variance-area wizards, opened
''' from the ribbon as OfficeHost opens them (behind the licence, which the test lifts itself),
''' filled in on a sheet the test fills and created through their Create button. Then the
''' variances and running totals the chart shows, and a refresh after the source changed.
''' Sheet: categories A2:A4 (Jan, Feb, Mar), front B2:B4 (10, 20, 30), back C2:C4 (12, 18, 33).
''' </summary>
Public Class WaterfallAndVarianceWizardTests

    Private Const VarAbsId As String = "adxRibbonButton_8da9308204e94e4ebec0bf7023e3c5c2"
    Private Const VarRelVerId As String = "adxRibbonButton_8c4f00431cf34c72a89191f263bc2223"
    Private Const WaterfallId As String = "adxRibbonButton_206bedc074ae45508a2581a0fba1b429"
    Private Const VarWatVerId As String = "adxRibbonButton_5c85dd638b3948eb89fd7ab618153db7"
    Private Const AreaZeroId As String = "adxRibbonButton_13498e62e89f41ea805807c03905555b"
    Private Const AreaStandardId As String = "adxRibbonButton_1a70c7a3fa9c40d1b577b0585fc0aa66"
    Private Const SourceId As String = "adxRibbonButton_4051fe907caf4e57b13f021d857fd5b0"

    Private Shared ReadOnly NaN As Double = Double.NaN

    <Fact>
    Public Sub AbsoluteVarianceFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(VarAbsId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1#0", "TxtBack1=" & t.Addr("C2:C4"), "CbxBack1#1", "TxtXaxis1=" & t.Addr("A2:A4"), "CheckAxis1", "TxtDest=" & t.Addr("E2")})
            t.AssertAddinChart(chart, "VARIANCEHORABS", "_DATA_POSITIVE_INPUT_PT", "_DATA_NEGATIVE_INPUT", "_LAB_FRONT_SWITCH", "_DATA_AXIS_PLOT", "_MARK", "_DATA_SCALE_MAX_EDIT", "_DATA_NEGATIVE_HIGHLIGHT_BB_LS")
            ' 10-12, 20-18, 30-33
            Assert.Equal({NaN, 2.0, NaN}, Values(chart, "Positive"))
            Assert.Equal({-2.0, NaN, -3.0}, Values(chart, "Negative"))

            ' The absolute types keep the refresh routine the first commit had.
            t.Sheet.Range("B4").Value = 40
            t.Sheet.Range("B5").Value = 5 : t.Sheet.Range("C5").Value = 9
            VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEHORABS(chart, t.Addr("B2:B5"), Back1:=t.Addr("C2:C5"), Axis1:=t.Addr("A2:A5"))
            Assert.Equal({NaN, 2.0, 7.0, NaN}, Values(chart, "Positive"))
            Assert.Equal({-2.0, NaN, NaN, -4.0}, Values(chart, "Negative"))
        End Using
    End Sub

    <Fact>
    Public Sub RelativeVarianceFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(VarRelVerId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1#0", "TxtBack1=" & t.Addr("C2:C4"), "CbxBack1#1", "TxtDest=" & t.Addr("E2")})
            t.AssertAddinChart(chart, "VARIANCEVERREL", "_DATA_POSSUM", "_DATA_NEGSUM", "_DATA_CHECKNFORMAT", "_LAB_FRONT_SWITCH", "_DATA_POSITIVE_INPUT_PT")
            ' (10-12)/12, (20-18)/18, (30-33)/33 in per cent
            Assert.Equal({NaN, 11.11, NaN}, Rounded(Values(chart, "Positive")))
            Assert.Equal({-16.67, NaN, -9.09}, Rounded(Values(chart, "Negative")))

            t.Sheet.Range("C2").Value = 8
            VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEVERREL(chart, t.Addr("B2:B4"), Back1:=t.Addr("C2:C4"))
            Assert.Equal({25.0, 11.11, NaN}, Rounded(Values(chart, "Positive")))
        End Using
    End Sub

    <Fact>
    Public Sub WaterfallFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            ' Two front slots: Jan and Feb in scenario 1, Mar in scenario 2.
            Dim chart = t.CreateThrough(WaterfallId, {"TxtFront1=" & t.Addr("B2:B3"), "CbxFront1#0", "CheckFront2", "TxtFront2=" & t.Addr("B4"), "CbxFront2#1",
                                                      "TxtXaxis1=" & t.Addr("A2:A4"), "CheckAxis1", "TxtDest=" & t.Addr("E2")})
            Dim prefix = t.AssertAddinChart(chart, "WATERFALLHOR", "_DATA_FRONT_INPUT_PT", "_DATA_LABWART", "_VL0_F", "_LAB_FRONT_SWITCH", "_DATA_SCALE_MIN_EDIT", "_DATA_FRONT_HIGHLIGHT_BF_LS")
            ' Running totals 10, 30, 60: each bar stands on the total before it.
            Assert.Equal({10.0, 30.0, 60.0}, t.NameValues(prefix & "_VL0_F"))
            Assert.Equal({0.0, 10.0, 30.0}, Values(chart, "Base +"))
            Assert.Equal({10.0, 20.0, 30.0}, Values(chart, "Bars +"))
            ' In scenario colours (the wizard's default) each bar shows the fill of its slot's scenario.
            Dim settings = AddinSettings
            Dim fill = Function(k As Integer) Drawing.ColorTranslator.ToOle(CType(settings("StyleActiveColumnFillColor" & k), Drawing.Color))
            Dim barFills = Function() {1, 2, 3}.Select(Function(i) CInt(CType(Series(chart, "Bars +").Points(i), Excel.Point).Format.Fill.ForeColor.RGB)).ToArray()
            Assert.Equal({fill(1), fill(1), fill(2)}, barFills())

            ' Update in the Source data pane, which joins the adjacent slots into one range.
            t.Sheet.Range("B3").Value = -5
            t.UpdateSource(chart)
            Assert.Equal({10.0, 5.0, 35.0}, t.NameValues(prefix & "_VL0_F"))
            Assert.Equal({0.0, 5.0, 5.0}, Values(chart, "Base +"))
            Assert.Equal({10.0, 5.0, 30.0}, Values(chart, "Bars +"))
            Assert.Equal({fill(1), fill(1), fill(2)}, barFills())
        End Using
    End Sub

    <Fact>
    Public Sub VarianceWaterfallFromTheWizardAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(VarWatVerId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1#0", "TxtBack1=" & t.Addr("C2:C4"), "CbxBack1#1", "TxtDest=" & t.Addr("E2")})
            Dim prefix = t.AssertAddinChart(chart, "VARIANCEWATVER", "_DATA_POSITIVE_INPUT_PT", "_DATA_NEGATIVE_INPUT", "_DATA_LABWART", "_VL0_F", "_DATA_AXIS")
            ' From the back total 63 through the variances -2, 2, -3 to the front total 60.
            Assert.Equal({63.0, -2.0, 2.0, -3.0, 60.0}, t.NameValues(prefix & "_DATA_LABWART"))
            Assert.Equal({63.0, 61.0, 63.0, 60.0, 60.0}, t.NameValues(prefix & "_VL0_F"))

            t.Sheet.Range("B4").Value = 40
            VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEWATERFALLVERTICAL(chart, t.Addr("B2:B4"), Back1:=t.Addr("C2:C4"))
            Assert.Equal({63.0, -2.0, 2.0, 7.0, 70.0}, t.NameValues(prefix & "_DATA_LABWART"))
            Assert.Equal({63.0, 61.0, 63.0, 70.0, 70.0}, t.NameValues(prefix & "_VL0_F"))
        End Using
    End Sub

    <Fact>
    Public Sub VarianceAreasFromTheWizardAndTheirRefresh()
        Using t As New ChartTest()
            Dim inputs = {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1#0", "TxtBack1=" & t.Addr("C2:C4"), "CbxBack1#1", "TxtDest=" & t.Addr("E2")}
            Dim standard = t.CreateThrough(AreaStandardId, inputs)
            Dim prefix = t.AssertAddinChart(standard, "VARIANCEAREAINPUT", "_LABELS_FRONT_POS", "_LABELS_BACK_NEG", "_LAB_BACK_SWITCH", "_DATA_NEGATIVE_INPUT_PT")
            ' The gap between the lines, coloured by which one is higher.
            Assert.Equal({0.0, 2.0, 0.0}, Values(standard, "Positive"))
            Assert.Equal({2.0, 0.0, 3.0}, Values(standard, "Negative"))
            t.Sheet.Range("C3").Value = 25
            VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREASTANDARD(standard, t.Addr("B2:B4"), Back1:=t.Addr("C2:C4"))
            Assert.Equal({2.0, 5.0, 3.0}, Values(standard, "Negative"))

            t.Sheet.Range("C3").Value = 18
            Dim zero = t.CreateThrough(AreaZeroId, inputs)
            prefix = t.AssertAddinChart(zero, "VARIANCEAREAZERO", "_MAIN", "_VAL", "_DAT", "_XAXIS", "_MARKER_FRONT_CHECK", "_BACK_MARKERS_HIGHLIGHT_P")
            ' Variances -2, 2, -3, with the zero crossings between them at x 51 and 141.
            Assert.Equal({-2.0, 2.0, -3.0}, t.NameValues(prefix & "_MAIN"))
            Assert.Equal({-2.0, 0.0, 2.0, 0.0, -3.0}, t.NameValues(prefix & "_VAL"))
            Assert.Equal({1.0, 51.0, 101.0, 141.0, 201.0}, t.NameValues(prefix & "_DAT"))
            ' The zero-line type keeps the refresh routine the first commit had.
            t.Sheet.Range("B4").Value = 40
            VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREAZERO(zero, t.Addr("B2:B4"), Back1:=t.Addr("C2:C4"))
            Assert.Equal({-2.0, 2.0, 7.0}, t.NameValues(prefix & "_MAIN"))
        End Using
    End Sub

    <Fact>
    Public Sub VarianceWizardRefusesMismatchedAndEmptyRanges()
        Using t As New ChartTest()
            Assert.Null(t.CreateThrough(VarAbsId, {"TxtFront1=" & t.Addr("B2:B4"), "TxtBack1=" & t.Addr("C2:C3"), "TxtDest=" & t.Addr("E2")}))
            Assert.Contains(t.Dialogs, Function(d) d.StartsWith(VELBENO_Language.MsgBoxTITLE))
            t.Dialogs.Clear()
            Assert.Null(t.CreateThrough(VarAbsId, {"TxtFront1=" & t.Addr("B2:B4"), "TxtDest=" & t.Addr("E2")}))
            Assert.Contains(t.Dialogs, Function(d) d.StartsWith(VELBENO_Language.MsgBoxTITLE))
        End Using
    End Sub

    ''' <summary>The values of the series of that name; anything but a number is NaN.</summary>
    Private Shared Function Values(chart As Excel.Chart, seriesName As String) As Double()
        Return Numbers(Series(chart, seriesName).Values)
    End Function

    Private Shared Function Rounded(values As Double()) As Double()
        Return values.Select(Function(v) Math.Round(v, 2)).ToArray()
    End Function

    Private Shared Function Series(chart As Excel.Chart, seriesName As String) As Excel.Series
        Dim all As Excel.SeriesCollection = chart.SeriesCollection
        For i As Integer = 1 To all.Count
            If all.Item(i).Name = seriesName Then Return all.Item(i)
        Next
        Throw New Xunit.Sdk.XunitException("no series " & seriesName)
    End Function

    Private Shared Function Numbers(values As Object) As Double()
        ' A plain loop: LINQ over the 1-based Object[*] crashes the Mono test host.
        Dim result As New List(Of Double)
        For Each v As Object In CType(values, Array)
            result.Add(If(TypeOf v Is Double OrElse TypeOf v Is Integer, CDbl(v), NaN))
        Next
        Return result.ToArray()
    End Function

    ''' <summary>
    ''' A stand-in Excel with a book whose first sheet holds the test data, and the add-in
    ''' connected to it as OfficeHost connects it.
    ''' </summary>
    Private NotInheritable Class ChartTest
        Implements IDisposable

        Public ReadOnly App As New Excel.Application()
        Public ReadOnly Book As Excel.Workbook
        Public ReadOnly Sheet As Excel.Worksheet
        Public ReadOnly Addin As New AddinModule()
        Public ReadOnly Dialogs As New List(Of String)
        Private ReadOnly ui As New UiThreadContext()

        Public Sub New()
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
            Dim watch = Diagnostics.Stopwatch.StartNew()
            While AddinModule.isWorking AndAlso watch.Elapsed.TotalSeconds < 10
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            closer.Dispose()
            GetType(AddinModule).GetMethod("EnableFeatures", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Addin, Nothing)
            AddinModule.isWorking = True
        End Sub

        Public Function Addr(cells As String) As String
            Return "'" & Sheet.Name & "'!" & Sheet.Range(cells).Address()
        End Function

        ''' <summary>
        ''' Clicks the ribbon button; in the wizard it opens, sets each "Control=text", picks each
        ''' "ComboBox#index" (or ticks each "Control"), steps to the last page and presses Create. Returns the chart made, or
        ''' Nothing. Every other window (message boxes) is noted by caption and closed.
        ''' </summary>
        Public Function CreateThrough(buttonId As String, inputs As String()) As Excel.Chart
            Dim before As Integer = Sheet.ChartObjects().Count
            Dim onWindow = Sub(form As Form)
                               If Not form.GetType().Name.StartsWith("FrmChtCreator") Then
                                   ' Mono draws a message box's text itself: it is in a field, not a control.
                                   Dim field = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   Dialogs.Add(form.Text & ": " & If(field IsNot Nothing, CStr(field.GetValue(form)), String.Join(" ", AllTexts(form))))
                                   Return
                               End If
                               For Each entry In inputs
                                   If entry.Contains("#") Then
                                       Dim pick = entry.Split("#"c)
                                       CType(form.Controls.Find(pick(0), True).Single(), ComboBox).SelectedIndex = CInt(pick(1))
                                       Continue For
                                   End If
                                   Dim parts = entry.Split({"="c}, 2)
                                   Dim control = form.Controls.Find(parts(0), True).Single()
                                   If parts.Length = 2 Then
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
                               If form.Visible Then form.Close()
                           End Sub
            Using New ModalCloser(onWindow)
                Assert.True(Addin.ClickControl(buttonId))
            End Using
            Dim charts As Excel.ChartObjects = Sheet.ChartObjects()
            If charts.Count = before Then Return Nothing
            Return CType(charts.Item(charts.Count), Excel.ChartObject).Chart
        End Function

        ''' <summary>Selects the chart, opens the Source data pane from the ribbon and presses its Update.</summary>
        Public Sub UpdateSource(chart As Excel.Chart)
            chart.ChartArea.Select()
            Addin.GetContainer().Components.OfType(Of ObroVik.MSO.ADXExcelAppEvents)().Single().RaiseCommandBarsUpdate()
            Assert.True(Addin.ClickControl(SourceId))
            Dim pane As Form = Nothing, watch = Diagnostics.Stopwatch.StartNew()
            While pane Is Nothing AndAlso watch.Elapsed.TotalSeconds < 10
                Application.DoEvents()
                pane = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "TaskPaneChartChangeSource" AndAlso f.Visible)
            End While
            CType(pane.Controls.Find("BtnUpdate", True).Single(), Button).PerformClick()
        End Sub

        ''' <summary>The values of the cells a workbook name refers to; anything but a number is NaN.</summary>
        Public Function NameValues(name As String) As Double()
            Dim rng As Excel.Range = Book.Names.Item(name).RefersToRange
            Dim result As New List(Of Double)
            For i As Integer = 1 To rng.Count
                Dim v As Object = CType(rng.Item(i), Excel.Range).Value
                result.Add(If(TypeOf v Is Double OrElse TypeOf v Is Integer, Math.Round(CDbl(v), 2), NaN))
            Next
            Return result.ToArray()
        End Function

        Private Shared Function AllTexts(control As Control) As IEnumerable(Of String)
            Return control.Controls.Cast(Of Control)().SelectMany(Function(c) {c.Text}.Concat(AllTexts(c))).Where(Function(x) x <> "")
        End Function

        ''' <summary>
        ''' The chart is an add-in chart of that type (first inner shape PrefixCht_N_TYPE#...) and
        ''' the data names the other jobs read exist. Returns the data-name prefix.
        ''' </summary>
        Public Function AssertAddinChart(chart As Excel.Chart, typeCode As String, ParamArray suffixes As String()) As String
            Assert.True(chart IsNot Nothing, "no chart; dialogs: " & String.Join(" | ", Dialogs))
            Dim shapeName As String = chart.Shapes.Item(1).Name
            Assert.Matches("^" & VELBENO_Language.PrefixCht & "_\d+_" & typeCode & "#\dS$", shapeName)
            Dim prefix As String = shapeName.Substring(0, shapeName.IndexOf("#")).Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
            For Each suffix In suffixes
                Assert.NotNull(Book.Names.Item(prefix & suffix))
            Next
            Return prefix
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
