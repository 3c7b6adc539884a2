' Runs a table-building wizard form for Excel. ShowStep moves between steps 0 to 4, and on step 3
' it fills the variance list with pairs of the scenarios that have columns. The Create button
' turns every wizard setting into one call to VELBENO_Tables.CreateTable. Before that call,
' BtnCreate_Click works out the table's size from the row sections, scenario columns, gaps, totals
' and variance options. It refuses protected workbooks or sheets and asks IsRangeEmpty whether the
' target block already holds text or formulas. Both list boxes can be reordered by dragging, and
' that order is the order of scenarios and variances passed to the table builder.
Imports System.Windows.Forms
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports ObroVik.MSO
Imports System.Drawing
Imports System.Linq

Partial Public Class FrmTableCreatorWIZ
    Inherits Form

    ''' <summary>
    ''' Collects the wizard settings, sizes the table, checks protection and the target range, and
    ''' only then calls CreateTable. The outer Try logs failures in the setup code; the inner Try
    ''' owns the workbook and sheet references and releases them in its Finally.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Log.InfoExtended("BEG")
        Try

            ' Stays True for the run and is reset in the inner Finally once the protection check
            ' has started, whether creation succeeds, is refused or throws.
            isSpecialProcedureOn = True

            'row blocks shared data to all cases
            Dim rowSections As Integer = 0

            ' Counts non-empty row sections, not rows: sections of 4, 0 and 2 rows give
            ' rowSections = 2. This count later adds one gap row and one total row per section.
            If UpDownRowsSection1.Value > 0 Then rowSections += 1
            If UpDownRowsSection2.Value > 0 Then rowSections += 1
            If UpDownRowsSection3.Value > 0 Then rowSections += 1
            If UpDownRowsSection4.Value > 0 Then rowSections += 1
            If UpDownRowsSection5.Value > 0 Then rowSections += 1
            If UpDownRowsSection6.Value > 0 Then rowSections += 1
            If UpDownRowsSection7.Value > 0 Then rowSections += 1
            If UpDownRowsSection8.Value > 0 Then rowSections += 1
            If UpDownRowsSection9.Value > 0 Then rowSections += 1
            If UpDownRowsSection10.Value > 0 Then rowSections += 1

            'get scenario list from LBox
            Dim lstScenarios As List(Of String) = New List(Of String)
            Dim lstVariances As List(Of String) = New List(Of String)

            ' Scenarios are taken in the list's current order, including any whose column count is
            ' zero, so drag reordering on LBoxScenarios sets the order CreateTable receives.
            For Each item In LBoxScenarios.Items
                lstScenarios.Add(item)
            Next

            ' Only ticked variances are passed, in the order shown, which the drag handlers of
            ' CheckedListBoxVariances let the user change.
            For Each itemVar In CheckedListBoxVariances.CheckedItems
                lstVariances.Add(itemVar)
            Next

            Dim catLabels As Boolean
            ' True selects category labels on the left; any other choice in the radio group is
            ' passed as False.
            If RadioCategoryLabelsLeft.Checked = True Then
                catLabels = True
            Else
                catLabels = False
            End If

            Dim excelApp As Microsoft.Office.Interop.Excel.Application
            Dim excelWB As Microsoft.Office.Interop.Excel.Workbook
            Dim excelWS As Microsoft.Office.Interop.Excel.Worksheet

            ' The application object comes from the add-in's current instance and is not released
            ' here; only the workbook and sheet are released in the Finally.
            excelApp = AddinModule.CurrentInstance.ExcelApp
            excelWB = excelApp.ActiveWorkbook
            excelWS = excelApp.ActiveSheet

            Try
                ' Any one of the workbook or sheet protection flags blocks creation. Exit Try
                ' jumps to the Finally, so nothing is written and the COM references are still
                ' released.
                If excelWB.ProtectWindows _
                    Or excelWB.ProtectStructure _
                    Or excelWS.ProtectContents _
                    Or excelWS.ProtectDrawingObjects _
                    Or excelWS.ProtectScenarios = True Then

                    MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Try

                End If

#Region "Row/Col Management"

                ' Worked example: sections of 4 and 2 rows with header gap, section gaps and
                ' section totals give 6 + 1 + 2 + 2 = 11 rows. These counters feed only the
                ' emptiness check, since CreateTable receives the raw settings.
                Dim counterCols As Integer = 0
                Dim counterRows As Integer = 0

                counterRows += UpDownRowsSection1.Value
                counterRows += UpDownRowsSection2.Value
                counterRows += UpDownRowsSection3.Value
                counterRows += UpDownRowsSection4.Value
                counterRows += UpDownRowsSection5.Value
                counterRows += UpDownRowsSection6.Value
                counterRows += UpDownRowsSection7.Value
                counterRows += UpDownRowsSection8.Value
                counterRows += UpDownRowsSection9.Value
                counterRows += UpDownRowsSection10.Value

                If CheckHeadersGap.Checked = True Then counterRows += 1

                If CheckSectionGap.Checked = True Then counterRows += rowSections

                If CheckSectionTotals.Checked = True Then counterRows += rowSections

                If CheckGrandTotal.Checked = True Then counterRows += 1

                If CheckGrandTotalGap.Checked = True Then counterRows += 1

                counterCols += UpDownColsScenario1.Value
                counterCols += UpDownColsScenario2.Value
                counterCols += UpDownColsScenario3.Value
                counterCols += UpDownColsScenario4.Value


                ' Adds one gap between each pair of neighbouring data columns: scenario columns of
                ' 2 and 2 give 4, which becomes 4 + 3 = 7.
                If CheckColsGap.Checked = True Then counterCols += counterCols - 1

                If CheckCategoryLabels.Checked = True Then counterCols += 1

                If CheckCategoryColGap.Checked = True Then counterCols += 1

                ' Each ticked variance adds one column for absolute values and one for relative
                ' values, so 2 variances with both kinds add 4.
                If CheckAddVarianceAbsolute.Checked = True Then counterCols += lstVariances.Count

                If CheckAddVarianceRelative.Checked = True Then counterCols += lstVariances.Count

                If CheckVarianceGapData.Checked = True Then counterCols += 1

                ' Inner and outer variance gaps each add one column between neighbouring
                ' variances, so 3 ticked variances add 2 apiece.
                If CheckVarianceGapInner.Checked = True Then counterCols += lstVariances.Count - 1

                If CheckVarianceGapOuter.Checked = True Then counterCols += lstVariances.Count - 1

                ' A second data set doubles the column count before the single gap column between
                ' the two sets is added; 9 columns with the gap become 19.
                If CheckSecondDataSet.Checked = True Then counterCols = counterCols * 2

                If CheckSecondDataSetGap.Checked = True Then counterCols += 1

#End Region

                ' An empty destination is refused with a message; Exit Try still runs the Finally.
                If TxtDest.Text = "" Then
                    MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

                Dim runCreateTable As Boolean = True

                'check if rawData is empty before deploying data
                If IsRangeEmpty(TxtDest.Text, counterCols, counterRows) = False Then

                    ' The button flags add up to 3, which MsgBox shows as Yes, No and Cancel with
                    ' a question icon. A reply of 7 (No) or 2 (Cancel) stops creation, so only Yes
                    ' goes on to write over the used range.
                    Dim userReply As String = MsgBox(VELBENO_Language.MsgTableCreatorRangeUsed, vbOKCancel + _
                                                                   MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE)

                    'No 7, Cancel 2
                    If userReply = 7 Or userReply = 2 Then
                        runCreateTable = False
                    End If

                End If
                '/ check if rawData is empty before deploying data

                '#Section A: Unpack values from UpDownCtrls

                'row blocks
                Dim rowsBlock1 As Double = 0
                Dim rowsBlock2 As Double = 0
                Dim rowsBlock3 As Double = 0
                Dim rowsBlock4 As Double = 0
                Dim rowsBlock5 As Double = 0
                Dim rowsBlock6 As Double = 0
                Dim rowsBlock7 As Double = 0
                Dim rowsBlock8 As Double = 0
                Dim rowsBlock9 As Double = 0
                Dim rowsBlock10 As Double = 0


                'updown row blocks controls are temporarely stored in List(Of Double)
                Dim lstSections As List(Of Double) = New List(Of Double)

                'cycle through all Section UpDown values (stepBack containers to 1 based index)
                If UpDownRowsSection1.Value > 0 Then lstSections.Add(UpDownRowsSection1.Value)
                If UpDownRowsSection2.Value > 0 Then lstSections.Add(UpDownRowsSection2.Value)
                If UpDownRowsSection3.Value > 0 Then lstSections.Add(UpDownRowsSection3.Value)
                If UpDownRowsSection4.Value > 0 Then lstSections.Add(UpDownRowsSection4.Value)
                If UpDownRowsSection5.Value > 0 Then lstSections.Add(UpDownRowsSection5.Value)
                If UpDownRowsSection6.Value > 0 Then lstSections.Add(UpDownRowsSection6.Value)
                If UpDownRowsSection7.Value > 0 Then lstSections.Add(UpDownRowsSection7.Value)
                If UpDownRowsSection8.Value > 0 Then lstSections.Add(UpDownRowsSection8.Value)
                If UpDownRowsSection9.Value > 0 Then lstSections.Add(UpDownRowsSection9.Value)
                If UpDownRowsSection10.Value > 0 Then lstSections.Add(UpDownRowsSection10.Value)

                ' Packs the non-empty sections into rowsBlock1 onward in their original order.
                ' Sections 3, 0 and 2 give rowsBlock1 = 3 and rowsBlock2 = 2 and leave the rest at
                ' 0. lstSections never holds more than ten entries, so Case Else is not reached.
                For x = 1 To lstSections.Count
                    Select Case x
                        Case 1
                            rowsBlock1 = lstSections(x - 1)
                        Case 2
                            rowsBlock2 = lstSections(x - 1)
                        Case 3
                            rowsBlock3 = lstSections(x - 1)
                        Case 4
                            rowsBlock4 = lstSections(x - 1)
                        Case 5
                            rowsBlock5 = lstSections(x - 1)
                        Case 6
                            rowsBlock6 = lstSections(x - 1)
                        Case 7
                            rowsBlock7 = lstSections(x - 1)
                        Case 8
                            rowsBlock8 = lstSections(x - 1)
                        Case 9
                            rowsBlock9 = lstSections(x - 1)
                        Case 10
                            rowsBlock10 = lstSections(x - 1)
                        Case Else
                    End Select
                Next

                '#Section B: RUN THE MACRO
                If runCreateTable = True Then

                    ' Skipped when the user declined to overwrite. Arguments are positional and
                    ' most are Booleans, so they must follow CreateTable's parameter order
                    ' exactly; the compiler would not catch two swapped flags.
                    Call VELBENO_Tables.CreateTable(TxtDest.Text, lstScenarios, lstVariances, CheckHeadersGap.Checked,
                                                CType(UpDownColsScenario1.Value, Double), CType(UpDownColsScenario2.Value, Double),
                                                CType(UpDownColsScenario3.Value, Double), CType(UpDownColsScenario4.Value, Double),
                                                rowsBlock1, rowsBlock2, rowsBlock3, rowsBlock4, rowsBlock5, rowsBlock6, rowsBlock7, rowsBlock8, rowsBlock9, rowsBlock10,
                                                CheckColsGap.Checked, CheckCategoryColGap.Checked, CheckCategoryLabels.Checked, catLabels,
                                                rowSections, CheckSectionGap.Checked, CheckSectionTotals.Checked, CheckGrandTotal.Checked, CheckGrandTotalGap.Checked,
                                                CheckAddVarianceAbsolute.Checked, RadioVarianceAbsoluteNumerical.Checked, RadioVarianceAbsolutePlaceholder.Checked,
                                                CheckAddVarianceRelative.Checked, RadioVarianceRelativeNumerical.Checked, RadioVarianceRelativePlaceholder.Checked,
                                                CheckVarianceGapInner.Checked, CheckVarianceGapOuter.Checked, CheckVarianceGapData.Checked,
                                                CheckSecondDataSet.Checked, CheckSecondDataSetGap.Checked, CheckSampleCategory.Checked, CheckSampleHeader.Checked, CheckSampleNumerical.Checked, CheckSampleHeaderVar.Checked)


                End If

            Catch ex As Exception
                ' Errors from the Excel checks or from CreateTable are logged here and do not
                ' reach the outer handler.
                Log.Error(ex, "Error while creating the table")
            Finally
                ' Runs on every exit from the inner Try, including both early Exit Try paths.
                isSpecialProcedureOn = False
                VELBENO_COM.Release(excelWS)
                VELBENO_COM.Release(excelWB)
            End Try
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCreate_Click event")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Returns True when no cell in the block starting at destCell holds text or a formula, and
    ''' False when one does. The local rangeIsEmpty flag is set when a filled cell is found, so it
    ''' means the opposite of the return value.
    ''' </summary>
    Private Function IsRangeEmpty(ByVal destCell As String, ByVal ctrCol As Integer, ByVal ctrRow As Integer) As Boolean

        Dim rangeIsEmpty As Boolean
        Dim excelApp As Microsoft.Office.Interop.Excel.Application
        excelApp = AddinModule.CurrentInstance.ExcelApp

        Dim excelWB As Excel.Workbook = Nothing
        Dim startCell As Excel.Range = Nothing
        Dim excelWS As Excel.Worksheet = Nothing
        Dim endCell As Excel.Range = Nothing
        Dim wholeTableRange As Excel.Range = Nothing
        Dim singleTableCell As Excel.Range = Nothing

        ' If any step throws, for example when destCell is not a valid address, the error is
        ' logged and the flag stays False. The range is then reported empty, and creation goes
        ' ahead without asking.
        Try
            excelWB = excelApp.ActiveWorkbook
            startCell = excelApp.Range(destCell)
            excelWS = startCell.Worksheet
            ' The scanned block is ctrCol columns wide and one row taller than ctrRow, for the
            ' header row the caller's count leaves out; from B2 with 5 rows and 3 columns it runs
            ' over B2:D7.
            endCell = startCell.Offset(ctrRow, ctrCol - 1)
            wholeTableRange = excelApp.Range(startCell, endCell)


            'Iterate through every cell on the table range
            For i As Integer = startCell.Row To startCell.Row + ctrRow
                For j As Integer = startCell.Column To startCell.Column + ctrCol - 1
                    ' Each cell is a separate COM object; releasing the previous one before
                    ' fetching the next keeps at most one cell reference alive during the scan.
                    VELBENO_COM.Release(singleTableCell)
                    singleTableCell = excelWS.Cells(i, j)
                    ' A cell counts as used if its displayed Text is non-empty or it holds a
                    ' formula, so a formula that displays an empty string still counts.
                    If Not String.IsNullOrEmpty(singleTableCell.Text) _
                        Or singleTableCell.HasFormula Then

                        rangeIsEmpty = True

                        Exit For
                    End If
                    VELBENO_COM.Release(singleTableCell)
                    singleTableCell = Nothing
                Next
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in IsRangeEmpty checking if range for table is empty or not")
        Finally

            ' Releases in roughly reverse order of acquisition; a cell left over after Exit For or
            ' an exception is released here too.
            VELBENO_COM.Release(singleTableCell)
            VELBENO_COM.Release(wholeTableRange)
            VELBENO_COM.Release(endCell)
            VELBENO_COM.Release(excelWS)
            VELBENO_COM.Release(startCell)
            VELBENO_COM.Release(excelWB)
        End Try

        If rangeIsEmpty = True Then Return False Else Return True

    End Function

    ''' <summary>
    ''' Starts a move drag with the currently selected scenario as soon as the button goes down;
    ''' with nothing selected no drag begins.
    ''' </summary>
    Private Sub LBoxScenarios_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LBoxScenarios.MouseDown

        Try
            If LBoxScenarios.SelectedItem Is Nothing Then Exit Sub
            LBoxScenarios.DoDragDrop(LBoxScenarios.SelectedItem, DragDropEffects.Move)

        Catch ex As Exception
            Log.Error(ex, "Error in LBoxScenarios_MouseDown event")
        End Try

    End Sub

    Private Sub LBoxScenarios_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles LBoxScenarios.DragOver

        Try
            ' Accepts every drag over the list as a move, without checking the data format.
            e.Effect = DragDropEffects.Move
        Catch ex As Exception
            Log.Error(ex, "Error in LBoxScenarios_DragOver event")
        End Try

    End Sub

    Private Sub LBoxScenarios_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles LBoxScenarios.DragDrop

        Try
            ' Drop coordinates arrive in screen space and must be converted to client space before
            ' IndexFromPoint. A drop below the last item finds no index and leaves the list
            ' unchanged.
            Dim point = LBoxScenarios.PointToClient(New Point(e.X, e.Y))
            Dim index = LBoxScenarios.IndexFromPoint(point)
            If Not index = ListBox.NoMatches Then
                ' The item is removed by value and reinserted at the index found before removal,
                ' so the scenario ends up at that position in the updated list.
                Dim data = e.Data.GetData(GetType(String))
                LBoxScenarios.Items.Remove(data)
                LBoxScenarios.Items.Insert(index, data)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in LBoxScenarios_DragDrop event")
        End Try

    End Sub

    ''' <summary>
    ''' Builds every ordered pair of scenarios whose column count is non-zero. List positions 0 to 3
    ''' are matched to the four column controls by position, whatever their current order. Three
    ''' active scenarios A, B and C give six entries, from A vs B to C vs B.
    ''' </summary>
    Private Function PopulateCheckedListBox()
        Dim listVariances As List(Of String) = New List(Of String)

        Try

            Dim listScenarios As List(Of String) = New List(Of String)

            If UpDownColsScenario1.Value <> 0 Then
                listScenarios.Add(LBoxScenarios.Items(0))
            End If
            If UpDownColsScenario2.Value <> 0 Then
                listScenarios.Add(LBoxScenarios.Items(1))
            End If
            If UpDownColsScenario3.Value <> 0 Then
                listScenarios.Add(LBoxScenarios.Items(2))
            End If
            If UpDownColsScenario4.Value <> 0 Then
                listScenarios.Add(LBoxScenarios.Items(3))
            End If

            Try
                ' Clearing here drops earlier entries and their ticks, so re-entering step 3
                ' rebuilds the list instead of appending duplicates.
                CheckedListBoxVariances.Items.Clear()

                For i As Integer = 0 To listScenarios.Count - 1
                    For j As Integer = 0 To listScenarios.Count - 1
                        If i <> j Then
                            listVariances.Add($"{listScenarios(i)} vs {listScenarios(j)}")
                        End If
                    Next
                Next

            Catch ex As Exception
                Log.Error(ex, "Error in var listbox init")
            End Try


        Catch ex As Exception
            Log.Error(ex, "Error while populating CheckedListBox")
        End Try

        ' The list is returned even if building it failed part way; it then holds the pairs made
        ' before the error.
        Return listVariances

    End Function

    ''' <summary>
    ''' MouseMove uses both values, and DragDrop later relies on draggedIndex to find the item to
    ''' move.
    ''' </summary>
    Private Sub CheckedListBoxVariances_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBoxVariances.MouseDown


        Try
            ' Capture the initial mouse-down position and the index of the item being dragged
            mouseDownPoint = e.Location
            draggedIndex = CheckedListBoxVariances.IndexFromPoint(e.Location)

        Catch ex As Exception
            Log.Error(ex, "Error in CheckedListBoxVariances_MouseDown event")
        End Try

    End Sub

    Private Sub CheckedListBoxVariances_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBoxVariances.MouseMove


        Try
            ' Check if the left mouse button is pressed and an item is being dragged
            If e.Button = MouseButtons.Left AndAlso draggedIndex <> ListBox.NoMatches Then
                ' Calculate the distance between the initial mouse-down position and the current mouse position
                Dim distanceX As Integer = Math.Abs(e.X - mouseDownPoint.X)
                Dim distanceY As Integer = Math.Abs(e.Y - mouseDownPoint.Y)
                ' Adds horizontal and vertical movement and compares the sum with the system drag
                ' width, so a click without movement is left to the list's normal handling.
                Dim dragDistance As Integer = distanceX + distanceY

                ' If the drag distance is greater than a threshold, perform the drag-and-drop operation
                If dragDistance > SystemInformation.DragSize.Width Then
                    ' DoDragDrop blocks until the drop finishes, so draggedIndex still names the
                    ' source item when the DragDrop handler runs.
                    CheckedListBoxVariances.DoDragDrop(CheckedListBoxVariances.Items(draggedIndex), DragDropEffects.Move)
                End If
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in CheckedListBoxVariances_MouseMove event")
        End Try

    End Sub

    Private Sub CheckedListBoxVariances_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles CheckedListBoxVariances.DragOver

        Try
            ' Any drag over the list is shown as a move.
            e.Effect = DragDropEffects.Move
        Catch ex As Exception
            Log.Error(ex, "Error in CheckedListBoxVariances_DragOver event")
        End Try

    End Sub

    Private Sub CheckedListBoxVariances_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles CheckedListBoxVariances.DragDrop

        Try
            Dim point = CheckedListBoxVariances.PointToClient(New Point(e.X, e.Y))
            Dim index = CheckedListBoxVariances.IndexFromPoint(point)
            ' Drops on empty space, or back onto the source item, are ignored.
            If index = ListBox.NoMatches OrElse index = draggedIndex Then Exit Sub


            ' RemoveAt discards the item's check state, so it is read first and reapplied at the
            ' new index. Without this, moving a ticked variance would untick it and drop it from
            ' the variances passed to CreateTable.
            Dim wasChecked As Boolean = CheckedListBoxVariances.GetItemChecked(draggedIndex)
            Dim draggedItem = CheckedListBoxVariances.Items(draggedIndex)

            ' The target index is computed before removal, so the item lands at that position in
            ' the updated list: dragging item 0 onto item 2 of A, B, C, D gives B, C, A, D.
            CheckedListBoxVariances.Items.RemoveAt(draggedIndex)
            CheckedListBoxVariances.Items.Insert(index, draggedItem)

            CheckedListBoxVariances.SetItemChecked(index, wasChecked)

        Catch ex As Exception
            Log.Error(ex, "Error in CheckedListBoxVariances_DragDrop event")
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the wizard the same way as the Cancel button.
    ''' </summary>
    Private Sub FrmTableCreatorWIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try
            If e.KeyCode = Keys.Escape Then Me.Close()

        Catch ex As Exception
            Log.Error(ex, "Error in FrmTableCreatorWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmTableCreatorWIZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load sets this flag on VELBENO_Language and FormClosed clears it, so it tracks whether
        ' the wizard is open.
        VELBENO_Language.IsFormLoadedVELBENO = True
    End Sub

    Private Sub FrmTableCreatorWIZ_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

    ''' <summary>
    ''' Shows one wizard step. For steps 1 to 4 it parks the other step panels at ptRest and brings
    ''' the chosen one to ptStart; step 0 parks all four. It also highlights the matching label,
    ''' sets Back, Next and Create, and moves the arrow. currentStep is updated last so the next
    ''' call can tell the direction.
    ''' </summary>
    Private Sub ShowStep(ByVal stepID As Integer)

        Dim direction As Integer

        Try
            direction = 1
            ' Going back gives -1; any other case, including showing the current step again, gives
            ' 1.
            If stepID < currentStep Then direction = -1 Else direction = 1

            Select Case stepID

                Case 0

                    ' Back is disabled on the first step, and its hover and press colours are set
                    ' to the disabled colour so it gives no visual feedback.
                    BtnBack.Enabled = False
                    BtnBack.BackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart

                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    ' The arrow moves 50 pixels down when advancing and up when going back,
                    ' relative to where it is now. Its position therefore depends on the sequence
                    ' of calls.
                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)

                    PanelStep1.Location = ptRest
                    PanelStep2.Location = ptRest
                    PanelStep3.Location = ptRest
                    PanelStep4.Location = ptRest

                    LblStep0.Font = LabelFontActive
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled

                Case 1
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart

                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)

                    PanelStep1.Location = ptStart
                    PanelStep1.BringToFront()

                    PanelStep2.Location = ptRest
                    PanelStep3.Location = ptRest
                    PanelStep4.Location = ptRest

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontActive
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled

                Case 2
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart

                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    PanelStep1.Location = ptRest

                    PanelStep2.Location = ptStart
                    PanelStep2.BringToFront()

                    PanelStep3.Location = ptRest
                    PanelStep4.Location = ptRest

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontActive
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontDisabled

                Case 3

                    ' PopulateCheckedListBox() returns a collection of strings
                    Dim itemsToAdd = PopulateCheckedListBox()

                    ' Add items to the CheckedListBoxVariances
                    For Each item As String In itemsToAdd
                        ' Entries follow the scenario order and column counts chosen in the
                        ' earlier steps, so they are rebuilt each time this step is shown.
                        CheckedListBoxVariances.Items.Add(item)
                    Next

                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    BtnNext.Visible = True
                    BtnNext.Location = ptNextBtnStart

                    BtnCreate.Visible = False
                    BtnCreate.Location = ptRest

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)

                    PanelStep1.Location = ptRest
                    PanelStep2.Location = ptRest

                    PanelStep3.Location = ptStart
                    PanelStep3.BringToFront()

                    PanelStep4.Location = ptRest

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontActive
                    LblStep4.Font = LabelFontDisabled

                Case 4
                    BtnBack.Enabled = True
                    BtnBack.BackColor = BtnBackColorEnabledMain
                    BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorEnabledOver
                    BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorEnabledDown

                    ' On the last step Next is hidden and parked, and Create takes its place,
                    ' offset 12 pixels right and down from Next's start point.
                    BtnNext.Visible = False
                    BtnNext.Location = ptRest

                    BtnCreate.Visible = True
                    BtnCreate.Location = New Point(ptNextBtnStart.X + 12, ptNextBtnStart.Y + 12)

                    PboxArrow.Location = New Point(PboxArrow.Left, PboxArrow.Top + 50 * direction)

                    PanelStep1.Location = ptRest
                    PanelStep2.Location = ptRest
                    PanelStep3.Location = ptRest

                    PanelStep4.Location = ptStart
                    PanelStep4.BringToFront()

                    LblStep0.Font = LabelFontDisabled
                    LblStep1.Font = LabelFontDisabled
                    LblStep2.Font = LabelFontDisabled
                    LblStep3.Font = LabelFontDisabled
                    LblStep4.Font = LabelFontActive

            End Select

            ' Not reached if a step throws, so currentStep keeps its previous value in that case.
            currentStep = stepID

        Catch ex As Exception
            Log.Error(ex, "Error in Show Step procedure")
        End Try

    End Sub

    ''' <summary>
    ''' Closes the wizard without creating a table.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click

        Me.Close()

    End Sub

End Class
