' Validates the tornado chart wizard's inputs and, when they pass, hands them to
' VELBENO_Charts.Tornado to build the chart. BtnCreate_Click drives the flow. It rejects protected
' workbooks and compares the axis length with the longer data side. It then calls PivotCheck and
' DataCheck in pivot mode, or DataCheck for each relevant range in plain mode, and stops at the
' first failure. DataCheck and PivotCheck show their own message box and set the shared Chk flag
' when they reject input; BtnCreate_Click clears that flag in its Finally. The pivot name combo's
' change handler refills both column lists, and the load and close handlers keep
' VELBENO_Language.IsFormLoadedVELBENO in step with the form's lifetime.
Imports NLog
Imports System.Text.RegularExpressions

Imports Microsoft.Office.Interop


Partial Public Class FrmChtCreatorTornadoWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all instances of the form. It is set to True whenever a check rejects input or a
    ''' pivot is found in the destination, and reset to False at the end of every BtnCreate_Click
    ''' run.
    ''' </summary>
    Private Shared Chk As Boolean

    ''' <summary>
    ''' Checks one address typed by the user. The combobox argument works as a mode rather than a
    ''' plain value: "DEST" demands a single cell, "X" allows an empty address and skips the text
    ''' test, and "TOP" rejects empty input but skips the text test. Any other value is treated as a
    ''' chosen data format, with "" meaning none was chosen. On the first broken rule it shows a
    ''' message and returns False; otherwise it returns True.
    ''' </summary>
    Private Function DataCheck(textbox As String, combobox As String) As Boolean

        Dim ThisApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' These objects start as Nothing so the Finally block can pass each one to
        ' VELBENO_COM.Release, whether or not the path reached the line that fetched it.
        Dim TestRange As Excel.Range = Nothing
        Dim TestCells As Excel.Range = Nothing
        Dim wsFunction As Excel.WorksheetFunction = ThisApp.WorksheetFunction
        Dim TestAreas As Excel.Areas = Nothing
        Dim TestColumns As Excel.Range = Nothing
        Dim TestRows As Excel.Range = Nothing

        ' Stays True through every rule check; only an exception sets it to False, because each
        ' broken rule returns False by itself.
        Dim IsValid As Boolean = True

        Try

            ' An empty destination gets its own message. This test must come before the general
            ' empty test below, which would otherwise catch it too.
            If textbox = "" And combobox = "DEST" Then
                MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                'Release COM Objects
                VELBENO_COM.Release(TestCells)
                VELBENO_COM.Release(TestRows)
                VELBENO_COM.Release(TestColumns)
                VELBENO_COM.Release(TestAreas)
                VELBENO_COM.Release(TestRange)
                VELBENO_COM.Release(wsFunction)
                Chk = True
                Return False
            End If

            ' Empty input is allowed only for "X"; for "TOP" or a format name the check stops
            ' here. With textbox "" and combobox "X", every later block is skipped and the
            ' function returns True.
            If textbox = "" And combobox <> "X" Then
                MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                'Release COM Objects
                VELBENO_COM.Release(TestCells)
                VELBENO_COM.Release(TestRows)
                VELBENO_COM.Release(TestColumns)
                VELBENO_COM.Release(TestAreas)
                VELBENO_COM.Release(TestRange)
                VELBENO_COM.Release(wsFunction)
                Chk = True
                Return False
            End If

            If textbox <> "" Then
                ' An address Excel cannot parse raises an exception here. The Catch logs it and
                ' turns it into a False result, with no message box.
                TestRange = ThisApp.Range(textbox)
                If TypeName(TestRange) <> "Range" Then
                    MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    'Release COM Objects
                    VELBENO_COM.Release(TestCells)
                    VELBENO_COM.Release(TestRows)
                    VELBENO_COM.Release(TestColumns)
                    VELBENO_COM.Release(TestAreas)
                    VELBENO_COM.Release(TestRange)
                    VELBENO_COM.Release(wsFunction)
                    Chk = True
                    Return False
                End If
            End If

            'Check for text in range
            If combobox <> "DEST" And combobox <> "X" And combobox <> "TOP" Then

                ' TestRange is set by this point, because an empty textbox with a format name has
                ' already returned above. Cells are walked by 1-based index, and the first cell
                ' whose value IsText reports as text rejects the whole range. For example, a
                ' header cell at the top of "A1:A10" fails it even if A2:A10 hold numbers.
                TestCells = TestRange.Cells
                For Res = 1 To TestCells.Count
                    Dim TestDataFormat As Excel.Range = TestRange.Item(Res)

                    If wsFunction.IsText(TestDataFormat.Value) Then
                        MsgBox(VELBENO_Language.MsgTextCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        'Release COM Objects
                        VELBENO_COM.Release(TestDataFormat)
                        VELBENO_COM.Release(TestCells)
                        VELBENO_COM.Release(TestRows)
                        VELBENO_COM.Release(TestColumns)
                        VELBENO_COM.Release(TestAreas)
                        VELBENO_COM.Release(TestRange)
                        VELBENO_COM.Release(wsFunction)
                        Chk = True
                        Return False
                    End If
                    'Release COM Objects
                    VELBENO_COM.Release(TestDataFormat)
                Next
            End If

            If textbox <> "" Then
                'Check for selected areas
                TestAreas = TestRange.Areas
                ' Rejects multi-area addresses such as "A1:A3,C1:C3", whose Areas.Count is 2.
                If TestAreas.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    'Release COM Objects
                    VELBENO_COM.Release(TestCells)
                    VELBENO_COM.Release(TestRows)
                    VELBENO_COM.Release(TestColumns)
                    VELBENO_COM.Release(TestAreas)
                    VELBENO_COM.Release(TestRange)
                    VELBENO_COM.Release(wsFunction)
                    Chk = True
                    Return False
                End If
            End If

            'Create selection validation when destination range was selected
            If textbox <> "" Then
                'Check for selected Columns and Rows
                If combobox = "DEST" Then
                    ' For "DEST" the range must be exactly one cell: "B2" passes, while "B2:C2"
                    ' has 2 columns and is rejected.
                    TestColumns = TestRange.Columns
                    TestRows = TestRange.Rows
                    If TestColumns.Count > 1 Or TestRows.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        'Release COM objects
                        VELBENO_COM.Release(TestCells)
                        VELBENO_COM.Release(TestRows)
                        VELBENO_COM.Release(TestColumns)
                        VELBENO_COM.Release(TestAreas)
                        VELBENO_COM.Release(TestRange)
                        VELBENO_COM.Release(wsFunction)
                        Chk = True
                        Return False
                    End If
                Else
                    'Find when only one cell is combined
                    TestColumns = TestRange.Columns
                    TestRows = TestRange.Rows
                    ' Other inputs must lie in one row or one column: "A1:A10" passes with 1
                    ' column, while "A1:B10" has 2 columns and 10 rows and is rejected.
                    If TestColumns.Count > 1 And TestRows.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        VELBENO_COM.Release(TestCells)
                        VELBENO_COM.Release(TestRows)
                        VELBENO_COM.Release(TestColumns)
                        VELBENO_COM.Release(TestAreas)
                        VELBENO_COM.Release(TestRange)
                        VELBENO_COM.Release(wsFunction)
                        Chk = True
                        Return False
                    End If
                End If
            End If

            If combobox <> "DEST" Then

                ' This check comes last, so a range with no format chosen still goes through the
                ' text, area and shape checks before the missing format is reported.
                If combobox = "" Then
                    MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    'Release COM Objects
                    VELBENO_COM.Release(TestCells)
                    VELBENO_COM.Release(TestRows)
                    VELBENO_COM.Release(TestColumns)
                    VELBENO_COM.Release(TestAreas)
                    VELBENO_COM.Release(TestRange)
                    VELBENO_COM.Release(wsFunction)
                    Chk = True
                    Return False
                End If
            End If

        Catch ex As Exception
            ' Exceptions, including an unparseable address, are logged here and yield False.
            ' Finally then releases whatever COM objects were obtained.
            Log.Error(ex, "Error during creation of column chart - after create button")
            IsValid = False
        Finally
            'Release COM objects
            VELBENO_COM.Release(TestCells)
            VELBENO_COM.Release(TestRows)
            VELBENO_COM.Release(TestColumns)
            VELBENO_COM.Release(TestAreas)
            VELBENO_COM.Release(TestRange)
            VELBENO_COM.Release(wsFunction)

        End Try

        Return IsValid
    End Function

    ''' <summary>
    ''' Validates the pivot-mode fields in this order: pivot name, front column, front format, back
    ''' column, back format. The first empty one is reported and Chk is set. Returns False when the
    ''' pivot radio button is not checked, although BtnCreate_Click only calls it in pivot mode.
    ''' </summary>
    Private Function PivotCheck() As Boolean
        Dim Result = True
        Try
            'If user choosed selected data to create chart
            If Not RadioPivot.Checked Then
                Result = False
            End If

            If RadioPivot.Checked Then
                If CbxDataPivotName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Result = False : Chk = True
                    Return Result
                End If

                If CbxDataFrontColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Result = False : Chk = True
                    Return Result
                End If

                If CbxDataFrontPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Result = False : Chk = True
                    Return Result
                End If

                If CbxDataBackColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Result = False : Chk = True
                    Return Result
                End If

                If CbxDataBackPivotFormat.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Result = False : Chk = True
                    Return Result
                End If

            End If

        Catch ex As Exception
            ' An exception is only logged, and the function returns whatever Result held at that
            ' point.
            Log.Error(ex, "Error in PivotCheck function")
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Handles the Create button. Each rejection leaves via Exit Try, which still runs the Finally
    ''' block. That block restores screen updating, clears isSpecialProcedureOn and Chk, and
    ''' releases the workbook and sheet objects.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")
        Dim ThisApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim ThisBook As Excel.Workbook = ThisApp.ActiveWorkbook
        Dim ThisSheet As Excel.Worksheet = ThisApp.ActiveSheet
        Dim TestRange As Excel.Range = Nothing

        Try
            ' Held True for the whole chart creation and cleared in Finally on every exit path.
            VELBENO_Language.isSpecialProcedureOn = True

            ' Any one of these workbook or sheet protection flags stops creation before any range
            ' is read.
            If ThisBook.ProtectWindows Or ThisBook.ProtectStructure Or ThisSheet.ProtectContents Or ThisSheet.ProtectDrawingObjects Or ThisSheet.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            ' The length comparison runs only for plain ranges; pivot mode skips it.
            If Not RadioPivot.Checked Then
                Dim LeftCounter As Integer = 0
                Dim RightCounter As Integer = 0
                Dim RightMaxCounter As Integer = 0
                Dim AxisCounter As Integer = 0

                ' Counting reads every filled text box, ticked or not, and runs before DataCheck.
                ' A bad address throws here and lands in the Catch, which shows a message.
                If Not TxtFront1.Text = "" Then
                    TestRange = ThisApp.Range(TxtFront1.Text)
                    ' Count is the number of cells, so "A1:B3" adds 6.
                    LeftCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtFront2.Text = "" Then
                    TestRange = ThisApp.Range(TxtFront2.Text)
                    LeftCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtFront3.Text = "" Then
                    TestRange = ThisApp.Range(TxtFront3.Text)
                    LeftCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtFront4.Text = "" Then
                    TestRange = ThisApp.Range(TxtFront4.Text)
                    LeftCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtBack1.Text = "" Then
                    TestRange = ThisApp.Range(TxtBack1.Text)
                    RightCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtBack2.Text = "" Then
                    TestRange = ThisApp.Range(TxtBack2.Text)
                    RightCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtBack3.Text = "" Then
                    TestRange = ThisApp.Range(TxtBack3.Text)
                    RightCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtBack4.Text = "" Then
                    TestRange = ThisApp.Range(TxtBack4.Text)
                    RightCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                ' Axis labels are compared with the longer of the two data sides. Front ranges
                ' with 5 cells and back ranges with 4 give 5, so axis ranges totalling 6 cells are
                ' rejected, while 5 pass.
                RightMaxCounter = Math.Max(LeftCounter, RightCounter)

                If Not TxtXaxis1.Text = "" Then
                    TestRange = ThisApp.Range(TxtXaxis1.Text)
                    AxisCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtXaxis2.Text = "" Then
                    TestRange = ThisApp.Range(TxtXaxis2.Text)
                    AxisCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtXaxis3.Text = "" Then
                    TestRange = ThisApp.Range(TxtXaxis3.Text)
                    AxisCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If

                If Not TxtXaxis4.Text = "" Then
                    TestRange = ThisApp.Range(TxtXaxis4.Text)
                    AxisCounter += TestRange.Count   'Add Number of Counts to the counter 
                    VELBENO_COM.Release(TestRange)
                    TestRange = Nothing
                End If


                If AxisCounter > RightMaxCounter Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' When VELBENO_Charts.isPivotInSelection reports True for the destination, creation
            ' stops with Chk set; this method shows no message for that case.
            If VELBENO_Charts.isPivotInSelection(TxtDest.Text) Then
                Chk = True
                Exit Try
            End If

            'Check if calc sheet exist, and create if do not exist.
            VELBENO_CalculationSheet.Create()
            ' Screen updating is switched off only after the pre-checks and switched back on in
            ' Finally, so every later exit restores it.
            ThisApp.ScreenUpdating = False

            'Check for the data
            If RadioPivot.Checked Then

                ' PivotCheck runs first, so the field selections are confirmed before any range is
                ' checked.
                If Not PivotCheck() Then Exit Try
                'Check the Destination Reference
                If Not DataCheck(TxtDest.Text, "DEST") Then Exit Try

                'Check the Label if user checked that option
                If CheckTopLabel.Checked AndAlso Not CheckPivotLabels.Checked Then
                    ' Labels use "TOP" here: they may not be empty, must be a single row or
                    ' column, and skip the text test. When CheckPivotLabels is ticked, the column
                    ' names serve as labels instead, so these boxes are not checked.
                    If Not DataCheck(TxtLabelLeft.Text, "TOP") Then Exit Try
                    If Not DataCheck(TxtLabelRight.Text, "TOP") Then Exit Try
                End If


                'Define Pivot Table name
                Dim MyPattern As String = "\[(.*?)\]"
                ' The lazy pattern captures the text inside each pair of square brackets, so a
                ' name such as "[A] x [B]" yields PivotTable "A" and DataSet "B". A name with
                ' fewer than two bracketed parts makes mc(1) throw, and the Catch reports that as
                ' a creation error.
                Dim mc As MatchCollection = Regex.Matches(CbxDataPivotName.Text, MyPattern)

                Dim PivotTable As String = mc(0).Groups(1).Value
                Dim DataSet As String = mc(1).Groups(1).Value

                Dim FrontValue As String = CbxDataFrontColumnName.Text
                Dim BackValue As String = CbxDataBackColumnName.Text
                Dim TopLabelLeft As String
                Dim TopLabelRight As String

                ' With pivot labels ticked, the chosen column names become the top labels and the
                ' label text boxes are ignored.
                If CheckPivotLabels.Checked Then
                    TopLabelLeft = FrontValue
                Else
                    TopLabelLeft = TxtLabelLeft.Text
                End If

                If CheckPivotLabels.Checked Then
                    TopLabelRight = BackValue
                Else
                    TopLabelRight = TxtLabelRight.Text
                End If

                ' In pivot mode, the front format index is passed for every front slot and the
                ' back format index for all four back slots. The True flag, together with the
                ' pivot table, data set and column names, gives Tornado its pivot input.
                VELBENO_Charts.Tornado(TxtDest.Text, TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, CheckTopLabel.Checked, TopLabelLeft, TopLabelRight, CheckPivotLabels.Checked, CheckPlotGap.Checked, CheckPlotInside.Checked, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataFrontPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, CbxDataBackPivotFormat.SelectedIndex, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, True, PivotTable, DataSet, FrontValue, BackValue, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
            Else
                ' Plain mode checks in a fixed order (front, back, axis, destination, labels), and
                ' the first failing DataCheck ends the click. Front 1 and Back 1 are checked
                ' unconditionally; slots 2 to 4 only when ticked, so an unticked box with text is
                ' counted above but not validated.
                If Not DataCheck(TxtFront1.Text, CbxFront1.Text) Then Exit Try
                If CheckFront2.Checked Then
                    If Not DataCheck(TxtFront2.Text, CbxFront2.Text) Then Exit Try
                End If
                If CheckFront3.Checked Then
                    If Not DataCheck(TxtFront3.Text, CbxFront3.Text) Then Exit Try
                End If
                If CheckFront4.Checked Then
                    If Not DataCheck(TxtFront4.Text, CbxFront4.Text) Then Exit Try
                End If

                If Not DataCheck(TxtBack1.Text, CbxBack1.Text) Then Exit Try
                If CheckBack2.Checked Then
                    If Not DataCheck(TxtBack2.Text, CbxBack2.Text) Then Exit Try
                End If
                If CheckBack3.Checked Then
                    If Not DataCheck(TxtBack3.Text, CbxBack3.Text) Then Exit Try
                End If
                If CheckBack4.Checked Then
                    If Not DataCheck(TxtBack4.Text, CbxBack4.Text) Then Exit Try
                End If

                If CheckAxis1.Checked Then
                    ' Axis ranges use "X", so an empty ticked axis box passes and cells holding
                    ' text are accepted.
                    If Not DataCheck(TxtXaxis1.Text, "X") Then Exit Try
                End If
                If CheckAxis2.Checked Then
                    If Not DataCheck(TxtXaxis2.Text, "X") Then Exit Try
                End If
                If CheckAxis3.Checked Then
                    If Not DataCheck(TxtXaxis3.Text, "X") Then Exit Try
                End If
                If CheckAxis4.Checked Then
                    If Not DataCheck(TxtXaxis4.Text, "X") Then Exit Try
                End If

                If Not DataCheck(TxtDest.Text, "DEST") Then Exit Try
                'Check the Label if user checked that option
                If CheckTopLabel.Checked Then
                    ' Here labels use "DEST", so each label must be a single cell; the pivot
                    ' branch uses "TOP" for the same boxes instead.
                    If Not DataCheck(TxtLabelLeft.Text, "DEST") Then Exit Try
                End If

                'Check the Label if user checked that option
                If CheckTopLabel.Checked Then
                    If Not DataCheck(TxtLabelRight.Text, "DEST") Then Exit Try
                End If

                ' Passes False and empty strings for the pivot arguments, so Tornado receives the
                ' data ranges with their own per-slot format indexes.
                VELBENO_Charts.Tornado(TxtDest.Text, TxtFront1.Text, CbxFront1.SelectedIndex, CheckTopLabel.Checked, TxtLabelLeft.Text, TxtLabelRight.Text, False, CheckPlotGap.Checked, CheckPlotInside.Checked, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, CbxBack1.SelectedIndex, CbxBack2.SelectedIndex, CbxBack3.SelectedIndex, CbxBack4.SelectedIndex, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False, "", "", "", "", False, False, False)
            End If

        Catch ex As Exception
            ' Catches any failure in the steps above, including a bad address during counting or a
            ' missing regex match, and shows a generic creation message.
            Log.Error(ex, "Exception during column chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            VELBENO_Language.isSpecialProcedureOn = False
            ThisApp.ScreenUpdating = True

            VELBENO_COM.Release(TestRange)
            VELBENO_COM.Release(ThisSheet)
            VELBENO_COM.Release(ThisBook)

            ' Resetting Chk here keeps a rejection in one click from carrying over to the next.
            Chk = False

        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Rebuilds both column lists from the fields of the newly chosen pivot. Items and text are
    ''' cleared first, so a column from the previous pivot cannot stay selected.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim FieldList As New List(Of String)
            FieldList = VELBENO_DataConnector.GetPivotDataFields(CStr(CbxDataPivotName.SelectedItem))
            'Delete All Items From ComboBoxes
            CbxDataFrontColumnName.Items.Clear()
            CbxDataFrontColumnName.Text = ""
            CbxDataBackColumnName.Items.Clear()
            CbxDataBackColumnName.Text = ""

            Dim MaxRes As Integer = FieldList.Count

            ' Both combos receive the same fields in the same order; an empty field list leaves
            ' them empty.
            For Res = 1 To MaxRes
                CbxDataFrontColumnName.Items.Add(FieldList.Item(Res - 1))
                CbxDataBackColumnName.Items.Add(FieldList.Item(Res - 1))
            Next

            ' The pivot option checkboxes are enabled only while a pivot name is selected.
            If CbxDataPivotName.SelectedItem <> "" Then
                CheckAxisPivot.Enabled = True
                CheckGrandTotal.Enabled = True
                CheckSmartSort.Enabled = True
            Else
                CheckAxisPivot.Enabled = False
                CheckGrandTotal.Enabled = False
                CheckSmartSort.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try

    End Sub

    Private Sub FrmChtCreatorTornadoWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the form without creating anything.
            If e.KeyCode = Keys.Escape Then
                Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorColumnWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorTornadoWIZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' IsFormLoadedVELBENO stays True from load until the FormClosed handler below resets it,
        ' and initial focus goes to the Create button.
        VELBENO_Language.IsFormLoadedVELBENO = True
        BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorTornadoWIZ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

End Class
