' Lets the user pick worksheet ranges for a chart's source from a task pane. The constructor sizes
' the pane for the screen DPI, and each showing resets every panel to hidden, refills the pivot
' table list, calls ExtractData and then sizes the main panel. The show and hide handlers and the
' back button keep the shared VELBENO_Language flags FrmLoaded and TaskPaneVisibility in step. The
' range buttons all go through ClickEvents, which brings Excel forward, asks for a range, checks
' its shape and writes a sheet-qualified address into the matching textbox. The cancel buttons
' clear their textbox.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel.XlRangeValueDataType
Imports System.Linq
Imports System.IO.Compression
Imports System.Drawing.Printing
Imports QlmLicenseLib
Imports System.Runtime.CompilerServices

Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    Private isPivot As Boolean = False
    Private TopLabCheckInt As Integer = 2
    Private StartPt As New System.Drawing.Point(12, 12)
    Private LineList As New List(Of Integer)
    Private LayerList As New List(Of Integer)
    Private LineIndex As Integer = 1
    ''' <summary>
    ''' VB runs field initializers right after the base constructor call, so this scale factor is
    ''' ready before InitializeComponent. CheckPosition and the width scaling in New both read it.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics)

    ''' <summary>
    ''' Shifts a checkbox by an offset derived from DPI. At DPI 1.25, temp is -2.5, so the box moves
    ''' 2.5 right and 1.25 down, and the Integer Left and Top round the result. At DPI 1 nothing
    ''' moves.
    ''' </summary>
    Private Sub CheckPosition(ByVal check As System.Windows.Forms.CheckBox)
        Dim temp As Double = (1 - DPI) * 10
        check.Left -= temp
        check.Top -= temp / 2
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        Try
            ' Fixed design size. Only the width is scaled for DPI below, and the height stays 700.
            Me.Size = New Size(328, 700)
        Catch ex As Exception
            Log.Error(ex, "Error in New event of TPSourceChange")
        End Try

        ' These three checkboxes are offset before the general DPI pass over all controls.
        CheckPosition(CheckAxisPivot)
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckSmartSort)

        VELBENO_DPI.LoopDPIThroughControls(Me)
        ' The width left after the control loop is multiplied by DPI. If it is still 328 at DPI
        ' 1.5, it becomes 492.
        Me.Size = New Size((Me.Width * DPI), Me.Height)

    End Sub

    Private Sub TaskPaneChartChangeSource_ADXBeforeTaskPaneShow(ByVal sender As Object, ByVal e As ObroVik.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        ' The pane is reset only when the shared flag allows it to be visible. BtnBack clears the
        ' flag and the after-show handler sets it again.
        Me.Visible = VELBENO_Language.TaskPaneVisibility
        If Me.Visible = True Then
            Try
                ' Every panel and the update button are hidden on each showing, so no layout left
                ' from an earlier showing carries over.
                PanelPivotMain.Visible = False
                PanelPivotLine1.Visible = False
                PanelPivotLine2.Visible = False
                PanelPivotLine3.Visible = False
                PanelPivotLine4.Visible = False
                PanelPivotLine5.Visible = False
                PanelPivotLine6.Visible = False
                PanelPivotLayer1.Visible = False
                PanelPivotLayer2.Visible = False
                PanelPivotLayer3.Visible = False
                PanelPivotLayer4.Visible = False
                PanelPivotLayer5.Visible = False
                PanelPivotLayer6.Visible = False
                PanelPivotLayer7.Visible = False
                PanelPivotLayer8.Visible = False
                PanelPivotColumnsFront.Visible = False
                PanelPivotColumnsBack.Visible = False
                PanelPivotSettings.Visible = False
                PanelStandardColumnsFront.Visible = False
                PanelStandardColumnsBack.Visible = False
                PanelStandardCategory.Visible = False
                PanelTornadoLabels.Visible = False
                PanelStandardLine.Visible = False
                PanelStandardLine1.Visible = False
                PanelStandardLine2.Visible = False
                PanelStandardLine3.Visible = False
                PanelStandardLine4.Visible = False
                PanelStandardLine5.Visible = False
                PanelStandardLine6.Visible = False
                PanelStandardLayer.Visible = False
                PanelStandardLayer1.Visible = False
                PanelStandardLayer2.Visible = False
                PanelStandardLayer3.Visible = False
                PanelStandardLayer4.Visible = False
                PanelStandardLayer5.Visible = False
                PanelStandardLayer6.Visible = False
                PanelStandardLayer7.Visible = False
                PanelStandardLayer8.Visible = False
                BtnUpdate.Visible = False

                ' These two panels are put back to fixed sizes on every showing.
                PanelStandardLine.Size = New Size(240, 195)
                PanelStandardLayer.Size = New Size(240, 250)

                ' The new empty list is replaced by the list returned from GetPivotTableNames. The
                ' loop runs 1 to Count and reads index i-1, so an empty list adds no items.
                Dim DPTName As New List(Of String)
                DPTName = VELBENO_DataConnector.GetPivotTableNames
                CbxDataPivotName.Items.Clear()
                For i As Integer = 1 To DPTName.Count
                    CbxDataPivotName.Items.Add(DPTName(i - 1))
                Next

                ExtractData()
                ' Runs after ExtractData, so the height follows wherever BtnUpdate ends up. A
                ' button at Y 400 gives a 276 x 450 panel.
                PanelMain.Size = New Size(276, (BtnUpdate.Location.Y + 50))

            Catch ex As Exception
                Log.Error(ex, "Error in TaskPaneChartChangeSource_ADXBeforeTaskPaneShow event")
            End Try

        End If
    End Sub

    Private Sub TaskPaneChangeSource_ADXAfterTaskPaneShow(ByVal sender As Object, ByVal e As ObroVik.XL.ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        Try
            ' After showing, both flags are set. Hiding clears only FrmLoaded, so
            ' TaskPaneVisibility stays true until BtnBack clears it.
            VELBENO_Language.FrmLoaded = True
            VELBENO_Language.TaskPaneVisibility = True
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChangeSource_ADXAfterTaskPaneShow event")
        End Try
    End Sub

    Private Sub TaskPaneChangeSource_ADXAfterTaskPaneHide(ByVal sender As Object, ByVal e As ObroVik.XL.ADXAfterTaskPaneHideEventArgs) Handles Me.ADXAfterTaskPaneHide
        Try
            VELBENO_Language.FrmLoaded = False
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChangeSource_ADXAfterTaskPaneHide event")
        End Try
    End Sub

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        ' The pane is hidden and its visibility flag cleared before the start pane is shown
        ' through the add-in wrapper.
        Me.Hide()
        VELBENO_Language.TaskPaneVisibility = False
        Global.PelreZo.AddinModule.CurrentInstance.VELBENOTaskPaneShowWrapperSTART(Global.PelreZo.AddinModule.CurrentInstance.TaskPaneChartStart)
    End Sub

    ''' <summary>
    ''' Returns True only when a chosen range is rejected and a message is shown. A cancelled input
    ''' box, any exception and a successful pick all return False. With destination or boolLabel
    ''' set, only a single cell is accepted. Otherwise a range is rejected only if it spans more
    ''' than one row and more than one column. For example, A1:A10 and A1:C1 pass, but A1:B2 fails.
    ''' </summary>
    Private Function ClickEvents(ByVal textbox As System.Windows.Forms.TextBox, ByVal destination As Boolean, Optional ByVal boolLabel As Boolean = False) As Boolean
        Dim objXLA As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim objXLW As Excel.Workbook = Nothing
        Dim objXLS As Excel.Worksheet = Nothing
        Dim objInRange As Excel.Range = Nothing
        Dim objInRangeAreas As Excel.Areas = Nothing
        Dim objInRangeColumns As Excel.Range = Nothing
        Dim objInRangeRows As Excel.Range = Nothing

        Try
            ' Shared flag held true for the whole pick. Finally clears it on every path.
            VELBENO_Language.TPSourceChangeHOLD = True
            objXLW = objXLA.ActiveWorkbook 'sets focus to the correct window
            Dim name As String = objXLW.Name
            ' Raises each Excel process window whose title contains the workbook name, taking the
            ' part after the last "/". With no "/", LastIndexOf gives -1 and the whole name is
            ' used. Each Process object is disposed in the loop.
            For Each proc As Process In Process.GetProcessesByName("excel")
                If proc.MainWindowTitle.Contains(name.Substring(name.LastIndexOf("/") + 1)) Then
                    WinAPI.SetForegroundWindow(proc.MainWindowHandle)
                End If
                proc.Dispose()
            Next

            If destination Then
                ' Type 8 makes Excel's InputBox return a Range, and the textbox's current text is
                ' offered as the default. On Cancel, Excel returns False, the assignment to a
                ' Range fails, and the empty Catch below leaves the textbox unchanged.
                objInRange = objXLA.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8)
            Else
                objInRange = objXLA.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8)
            End If

            objXLS = objInRange.Worksheet
            objInRangeAreas = objInRange.Areas
            ' A multi-area selection such as A1:A5,C1:C5 is refused before any row or column
            ' check.
            If objInRangeAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, vbInformation, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(objInRangeAreas)
                VELBENO_COM.Release(objInRange)
                VELBENO_COM.Release(objXLS)
                VELBENO_COM.Release(objXLW)
                VELBENO_Language.TPSourceChangeHOLD = False
                Return True
            End If

            objInRangeColumns = objInRange.Columns
            objInRangeRows = objInRange.Rows
            ' Destination and label inputs must be exactly one cell.
            If destination Or boolLabel Then
                If objInRangeColumns.Count > 1 Or objInRangeRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(objInRangeRows)
                    VELBENO_COM.Release(objInRangeColumns)
                    VELBENO_COM.Release(objInRangeAreas)
                    VELBENO_COM.Release(objInRange)
                    VELBENO_COM.Release(objXLS)
                    VELBENO_COM.Release(objXLW)
                    VELBENO_Language.TPSourceChangeHOLD = False
                    Return True
                End If
            Else
                ' Uses And, so a single row or a single column of any length is allowed here.
                If objInRangeColumns.Count > 1 And objInRangeRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(objInRangeRows)
                    VELBENO_COM.Release(objInRangeColumns)
                    VELBENO_COM.Release(objInRangeAreas)
                    VELBENO_COM.Release(objInRange)
                    VELBENO_COM.Release(objXLS)
                    VELBENO_COM.Release(objXLW)
                    VELBENO_Language.TPSourceChangeHOLD = False
                    Return True
                End If
            End If

            ' The sheet name is wrapped in single quotes with inner quotes doubled. Sheet Q1's
            ' Data with range $A$1:$A$10 becomes 'Q1''s Data'!$A$1:$A$10.
            textbox.Text = "'" & objXLS.Name.Replace("'", "''") & "'" & "!" & objInRange.Address
        Catch
        Finally
            VELBENO_COM.Release(objInRangeRows)
            VELBENO_COM.Release(objInRangeColumns)
            VELBENO_COM.Release(objInRangeAreas)
            VELBENO_COM.Release(objInRange)
            VELBENO_COM.Release(objXLS)
            VELBENO_COM.Release(objXLW)
            ' Focus moves to the update button after every pick, whether it succeeded or not.
            BtnUpdate.Focus()
            VELBENO_Language.TPSourceChangeHOLD = False
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Each add button passes its own textbox with destination False and no label flag, so one row
    ''' or one column is accepted. The returned flag is not used.
    ''' </summary>
    Private Sub BtnFrontAdd1_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd1.Click
        Try
            ClickEvents(TxtFront1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd2_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd2.Click
        Try
            ClickEvents(TxtFront2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd3_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd3.Click
        Try
            ClickEvents(TxtFront3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd4_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd4.Click
        Try
            ClickEvents(TxtFront4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the front buttons, filling the matching axis textbox.
    ''' </summary>
    Private Sub BtnAxisAdd1_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd1.Click
        Try
            ClickEvents(TxtXaxis1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd2_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd2.Click
        Try
            ClickEvents(TxtXaxis2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd3_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd3.Click
        Try
            ClickEvents(TxtXaxis3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd4_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd4.Click
        Try
            ClickEvents(TxtXaxis4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow, filling the matching back textbox.
    ''' </summary>
    Private Sub BtnBackAdd1_Click(sender As Object, e As EventArgs) Handles BtnBackAdd1.Click
        Try
            ClickEvents(TxtBack1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd2_Click(sender As Object, e As EventArgs) Handles BtnBackAdd2.Click
        Try
            ClickEvents(TxtBack2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd3_Click(sender As Object, e As EventArgs) Handles BtnBackAdd3.Click
        Try
            ClickEvents(TxtBack3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd4_Click(sender As Object, e As EventArgs) Handles BtnBackAdd4.Click
        Try
            ClickEvents(TxtBack4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the textbox only empties the field. Nothing in Excel changes.
    ''' </summary>
    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        Try
            TxtFront1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel2_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel2.Click
        Try
            TxtFront2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel2_Click event")
        End Try
    End Sub

End Class
