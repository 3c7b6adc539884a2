Imports NLog
Imports ObroVik.XL

''' <summary>
''' The chart start pane ("PelreZo.TaskPaneChartStart" in TaskPanesManagerChart). The
''' add-in shows it when an add-in chart gets selected and My.Settings.ChartsShowTaskPaneSTART is
''' on (CheckSel_TP_START_ContextMenu_show); the Back buttons of the other chart panes return to
''' it. Each of its buttons opens one chart pane through VELBENOTaskPaneShow, which hides this one.
''' </summary>
Partial Public Class TaskPaneChartStart
    Inherits ObroVik.XL.ADXExcelTaskPane

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
    End Sub

    ''' <summary>
    ''' Names what is selected and offers what fits it: with several charts selected only the panes
    ''' that format charts in bulk; markers and source data belong to one chart.
    ''' </summary>
    Private Sub TaskPaneChartStart_ADXBeforeTaskPaneShow(sender As Object, e As ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Try
            Dim multi As Boolean = VELBENO_Language.isTaskPaneSTARTmulti
            BtnVarLineAdd.Enabled = Not multi
            BtnVarLineEdit.Enabled = Not multi
            BtnSourceData.Enabled = Not multi
            CheckShowStart.Checked = My.Settings.ChartsShowTaskPaneSTART
            LblSelection.Text = SelectionText(multi)
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChartStart_ADXBeforeTaskPaneShow event")
        End Try
    End Sub

    ''' <summary>"COLUMN chart 3" for one add-in chart (from its shape name, PrefixCht_3_COLUMN#..), "4 charts" for several.</summary>
    Private Shared Function SelectionText(multi As Boolean) As String
        Dim xlApp As Excel.Application = PelreZo.AddinModule.CurrentInstance.ExcelApp
        Dim sel As Object = Nothing
        Try
            If multi Then
                sel = xlApp.Selection
                Return CStr(sel.ShapeRange.Count) & " charts"
            End If
            Dim shapeName As String = xlApp.ActiveChart.Shapes.Item(1).Name
            Dim parts As String() = shapeName.Split("#"c)(0).Split("_"c)
            If parts.Length >= 2 Then Return parts(parts.Length - 1) & " chart " & parts(parts.Length - 2)
            Return shapeName
        Catch ex As Exception
            Log.Trace("Selection not described: " & ex.Message)
            Return ""
        Finally
            VELBENO_COM.Release(sel)
        End Try
    End Function

    Private Sub OpenPane(pane As ADXExcelTaskPanesCollectionItem, varLineEdit As Boolean)
        Try
            PelreZo.AddinModule.CurrentInstance.VELBENOTaskPaneShowWrapper(pane, varLineEdit)
        Catch ex As Exception
            Log.Error(ex, "Error while opening a chart pane from the start pane")
        End Try
    End Sub

    Private Sub BtnFormatting_Click(sender As Object, e As EventArgs) Handles BtnFormatting.Click
        OpenPane(PelreZo.AddinModule.CurrentInstance.TaskPaneGeneral, False)
    End Sub

    Private Sub BtnLabels_Click(sender As Object, e As EventArgs) Handles BtnLabels.Click
        OpenPane(PelreZo.AddinModule.CurrentInstance.TaskPaneDataLabels, False)
    End Sub

    Private Sub BtnVarLineAdd_Click(sender As Object, e As EventArgs) Handles BtnVarLineAdd.Click
        OpenPane(PelreZo.AddinModule.CurrentInstance.TaskPaneVarianceLine, False)
    End Sub

    ''' <summary>The edit pane needs markers on the chart; VELBENOTaskPaneShow says so when there are none.</summary>
    Private Sub BtnVarLineEdit_Click(sender As Object, e As EventArgs) Handles BtnVarLineEdit.Click
        OpenPane(PelreZo.AddinModule.CurrentInstance.TaskPaneVarianceLineEdit, True)
    End Sub

    Private Sub BtnSourceData_Click(sender As Object, e As EventArgs) Handles BtnSourceData.Click
        OpenPane(PelreZo.AddinModule.CurrentInstance.TaskPaneSourceChange, False)
    End Sub

    ''' <summary>Turning the switch off keeps the pane from opening by itself; the Back buttons still lead here.</summary>
    Private Sub CheckShowStart_Click(sender As Object, e As EventArgs) Handles CheckShowStart.Click
        Try
            My.Settings.ChartsShowTaskPaneSTART = CheckShowStart.Checked
            My.Settings.Save()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckShowStart_Click event")
        End Try
    End Sub

End Class
