Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Forms

''' <summary>
''' The football-field, stacked and tornado wizards, opened from the ribbon as
''' OfficeHost opens them (behind the licence, which the test lifts itself), filled in on a sheet
''' the test fills and created through their Create button; then the chart's series and a refresh
''' after the source changed. Also the old single-page line creator.
''' </summary>
Public Class FootballStackedAndTornadoWizardTests

    Private Const FootballHorId As String = "adxRibbonButton_f0a552618e8248b89c02062b93c65c1e"
    Private Const FootballVerId As String = "adxRibbonButton_dfbef6121bc248518281fd813de12303"
    Private Const TornadoId As String = "adxRibbonButton_61e81d8dc90f4f97972000b4d7641e9e"
    Private Const StackedHorId As String = "adxRibbonButton_029ad30163424d72898e2bddee270e75"
    Private Const StackedVer100Id As String = "adxRibbonButton_d6fab6710c6e43d28cfd6f4b4b70fadd"

    <Fact>
    Public Sub FootballHorizontalAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(FootballHorId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=#0", "TxtBack1=" & t.Addr("C2:C4"), "CheckAxis1", "TxtXaxis1=" & t.Addr("A2:A4"), "TxtDest=" & t.Addr("E2")})
            t.AssertAddinChart(chart, "FOOTHOR", "_DATA_DIFF", "_DATA_LOW_INPUT_PT", "_LAB_BACK_VAL", "_DATA_DIFF_HIGHLIGHT_BF_LS", "_DATA_SCALE_MAX_EDIT")
            Assert.Equal({10.0, 20.0, 30.0}, Values(chart, "Low"))
            Assert.Equal({2.0, 0.0, 3.0}, Values(chart, "Range"))
            Assert.Equal({"Jan", "Feb", "Mar"}, Items(Series(chart, "Range").XValues).Select(Function(o) CStr(o)).ToArray())

            t.Sheet.Range("C3").Value = 26
            t.Sheet.Range("B5").Value = 1
            t.Sheet.Range("C5").Value = 5
            VELBENO_DataUpdateRefresh.RefreshChartDataFOOTBALLHORIZONTAL(chart, t.Addr("B2:B5"), Back1:=t.Addr("C2:C5"), Axis1:=t.Addr("A2:A5"))
            Assert.Equal({2.0, 6.0, 3.0, 4.0}, Values(chart, "Range"))
        End Using
    End Sub

    <Fact>
    Public Sub TornadoAndItsRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(TornadoId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=#0", "TxtBack1=" & t.Addr("C2:C4"), "CbxBack1=#1", "CheckAxis1", "TxtXaxis1=" & t.Addr("A2:A4"), "TxtDest=" & t.Addr("E2")})
            t.AssertAddinChart(chart, "TORNADO", "_DATA_FRONT_INPUT_PT", "_DATA_BACK_INPUT", "_DATA_LAB_MNPOS", "_DATA_LAB_PL", "_VL0_B", "_TOP_PIVOT")
            Assert.Equal({-10.0, -20.0, -30.0}, Values(chart, "Left"))
            Assert.Equal({12.0, 18.0, 33.0}, Values(chart, "Right"))

            ' Only the right side is given anew; the left keeps its cells and follows their values.
            t.Sheet.Range("B2").Value = 11
            t.Sheet.Range("C5").Value = 40
            VELBENO_DataUpdateRefresh.RefreshChartDataTORNADO(chart, Back1:=t.Addr("C2:C5"))
            Assert.Equal({-11.0, -20.0, -30.0}, Values(chart, "Left"))
            Assert.Equal({12.0, 18.0, 33.0, 40.0}, Values(chart, "Right"))
        End Using
    End Sub

    <Fact>
    Public Sub StackedColumnsAndTheirRefresh()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(StackedHorId, {"TxtLayer11=" & t.Addr("B2:B4"), "CbxFormatLayer11=#0", "CheckLayer21", "TxtLayer21=" & t.Addr("C2:C4"), "CbxFormatLayer21=#1",
                                                      "CheckAxis1", "TxtXaxis1=" & t.Addr("A2:A4"), "CheckTotalValues", "TxtDest=" & t.Addr("E2")})
            t.AssertAddinChart(chart, "STACKEDHORSTD", "_DATA_FRONT1_INPUT_PT", "_DATA_FRONT2_INPUT", "_VL0_2", "_DATA_LAB_POS2", "_DATA_LAB_VAL1", "_TOPVALS", "_TOPVALSSWITCH", "_LAYLAB_POS", "_LAYLAB_SHOW_SWITCH")
            Assert.Equal({10.0, 20.0, 30.0}, Values(chart, "Layer 1"))
            Assert.Equal({12.0, 18.0, 33.0}, Values(chart, "Layer 2"))
            Assert.Equal({22.0, 38.0, 63.0}, Values(chart, "Totals"))
            ' The Formatting pane moves the layer labels after the last stack.
            chart.ChartArea.Select()
            VELBENO_ChartsMisc.VELBENO_Labels.StackedLayerLabelsShowHideLeftRight("RIGHT")
            Assert.Equal(2.0, CDbl(t.Book.Names.Item(t.Prefix(chart) & "_LAYLAB_SWITCH").RefersToRange.Value))

            t.Sheet.Range("B5").Value = 1
            t.Sheet.Range("C5").Value = 2
            VELBENO_DataUpdateRefresh.RefreshChartDataSTACKEDColumn(chart, True, True, False, False, False, False, False, False, t.Addr("B2:B5"), Layer21:=t.Addr("C2:C5"))
            Assert.Equal({10.0, 20.0, 30.0, 1.0}, Values(chart, "Layer 1"))
            Assert.Equal({22.0, 38.0, 63.0, 3.0}, Values(chart, "Totals"))
        End Using
    End Sub

    <Fact>
    Public Sub Stacked100BarsWithTopLine()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(StackedVer100Id, {"TxtLayer11=" & t.Addr("B2:B3"), "CbxFormatLayer11=#0", "CheckLayer21", "TxtLayer21=" & t.Addr("D2:D3"), "CbxFormatLayer21=#1",
                                                         "CheckTopLine", "TxtDest=" & t.Addr("E2")})
            t.AssertAddinChart(chart, "STACKEDVERSTD", "_TOP100LINESWITCH", "_TOP100LEFTPOSSWITCH", "_TOP100RIGHTPOSSWITCH", "_TOP100LABELSWITCH")
            Assert.EndsWith("#1S", chart.Shapes.Item(1).Name)
            Assert.Equal({10 / 15, 20 / 27}, Values(chart, "Layer 1"))
            Assert.Equal({1.0, 1.0}, Items(Series(chart, "Top line").XValues).Select(Function(v) CDbl(v)).ToArray())
            ' The Formatting pane hides the 100 % line: its points become #N/A.
            chart.ChartArea.Select()
            VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("LINE_HIDE")
            Assert.Equal(0.0, CDbl(t.Book.Names.Item(t.Prefix(chart) & "_TOP100LINESWITCH").RefersToRange.Value))
            Assert.All(Items(Series(chart, "Top line").XValues), Sub(v) Assert.IsNotType(Of Double)(v))
        End Using
    End Sub

    <Fact>
    Public Sub OldLineCreatorPicksARangeAndDraws()
        Using t As New ChartTest()
            ' The range picker is Excel's InputBox(Type:=8); the stand-in answers with B2:B4.
            t.App.InputBoxHandler = Function(prompt, title, dflt, type) t.Sheet.Range("B2:B4")
            Using form As New FrmChtCreatorLine()
                form.Show()
                CType(form.Controls.Find("BtnFrontAdd1", True).Single(), Button).PerformClick()
                Assert.Equal(t.Addr("B2:B4"), form.Controls.Find("TxtFront1", True).Single().Text)
                ChartTest.Fill(form, {"CbxFront1=#0", "TxtDest=" & t.Addr("E2")})
                CType(form.Controls.Find("BtnCreate", True).Single(), Button).PerformClick()
            End Using
            Assert.Equal({10.0, 20.0, 30.0}, Values(t.LastChart(), "Line 1"))
        End Using
    End Sub

    <Fact>
    Public Sub FootballWizardRefusesAMissingHighRange()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(FootballVerId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=#0", "TxtDest=" & t.Addr("E2")})
            Assert.Null(chart)
            Assert.Contains(VELBENO_Language.MsgBoxTITLE, t.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub TornadoWizardReportsAnAddressExcelCannotRead()
        Using t As New ChartTest()
            Dim chart = t.CreateThrough(TornadoId, {"TxtFront1=" & t.Addr("B2:B4"), "CbxFront1=#0", "TxtBack1=no such range", "CbxBack1=#1", "TxtDest=" & t.Addr("E2")})
            Assert.Null(chart)
            Assert.Contains(VELBENO_Language.MsgBoxTITLE, t.Dialogs)
        End Using
    End Sub

    ''' <summary>The values of the series of that name, as numbers.</summary>
    Private Shared Function Values(chart As Excel.Chart, seriesName As String) As Double()
        Return Items(Series(chart, seriesName).Values).Select(Function(v) CDbl(v)).ToArray()
    End Function

    ''' <summary>The items of a 1-based array (LINQ straight over such an array aborts Mono).</summary>
    Private Shared Function Items(values As Object) As List(Of Object)
        Dim list As New List(Of Object)
        For Each v As Object In CType(values, Array)
            list.Add(v)
        Next
        Return list
    End Function

    Private Shared Function Series(chart As Excel.Chart, seriesName As String) As Excel.Series
        Dim all As Excel.SeriesCollection = chart.SeriesCollection
        For i As Integer = 1 To all.Count
            If all.Item(i).Name = seriesName Then Return all.Item(i)
        Next
        Throw New Xunit.Sdk.XunitException("no series " & seriesName)
    End Function

    ''' <summary>
    ''' A stand-in Excel with a book whose first sheet holds categories in A2:A5 and numbers in
    ''' B2:D4, and the add-in connected to it as OfficeHost connects it.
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
            Dim data(,) As Object = {{"Jan", 10, 12, 5}, {"Feb", 20, 18, 7}, {"Mar", 30, 33, 1}}
            For r As Integer = 0 To 2
                For c As Integer = 0 To 3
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
            ' The licence stand-in refuses at startup; once it has, the test lifts the licence as an
            ' accepted licence would (EnableFeatures).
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
        ''' Clicks the ribbon button; in the wizard it opens, sets each "Control=text" (or ticks each
        ''' "Control"), steps to the last page and presses Create. Returns the last chart of the
        ''' sheet, or Nothing. Other windows (message boxes) are noted by caption and closed.
        ''' </summary>
        Public Function CreateThrough(buttonId As String, inputs As String()) As Excel.Chart
            Dim onWindow = Sub(form As Form)
                               If Not form.GetType().Name.StartsWith("FrmChtCreator") Then
                                   Dialogs.Add(form.Text)
                                   Return
                               End If
                               Fill(form, inputs)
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
            Return LastChart()
        End Function

        Public Shared Sub Fill(form As Form, inputs As String())
            For Each entry In inputs
                Dim parts = entry.Split({"="c}, 2)
                Dim control = form.Controls.Find(parts(0), True).Single()
                If parts.Length = 1 Then
                    CType(control, CheckBox).Checked = True
                ElseIf TypeOf control Is ComboBox Then
                    ' "#k" picks the k-th entry (0-based) of the list.
                    CType(control, ComboBox).SelectedIndex = CInt(parts(1).Substring(1))
                Else
                    control.Text = parts(1)
                End If
            Next
        End Sub

        ''' <summary>The data-name prefix (Prefix_N_TYPE) of an add-in chart.</summary>
        Public Function Prefix(chart As Excel.Chart) As String
            Dim shapeName As String = chart.Shapes.Item(1).Name
            Return shapeName.Substring(0, shapeName.IndexOf("#")).Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
        End Function

        Public Function LastChart() As Excel.Chart
            Dim charts As Excel.ChartObjects = Sheet.ChartObjects()
            If charts.Count = 0 Then Return Nothing
            Return CType(charts.Item(charts.Count), Excel.ChartObject).Chart
        End Function

        ''' <summary>
        ''' The chart is an add-in chart of that type whose block and data names exist.
        ''' </summary>
        Public Sub AssertAddinChart(chart As Excel.Chart, typeCode As String, ParamArray suffixes As String())
            Assert.True(chart IsNot Nothing, "no chart; dialogs: " & String.Join(" | ", Dialogs))
            Dim shapeName As String = chart.Shapes.Item(1).Name
            Assert.Matches("^" & VELBENO_Language.PrefixCht & "_\d+_" & typeCode & "#\dS", shapeName)
            Dim blockName As String = shapeName.Substring(0, shapeName.IndexOf("#"))
            Assert.NotNull(Book.Names.Item(blockName))
            Dim prefix As String = blockName.Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
            For Each suffix In suffixes
                Assert.NotNull(Book.Names.Item(prefix & suffix))
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Try
                Addin.BeginShutdown()
            Catch
            End Try
            ui.Dispose()
        End Sub
    End Class

End Class
