' Runs a four-page wizard that gathers the layout of a table (scenario lists, row sections,
' columns, variances, totals, gaps and sample data) and passes it to VELBENO_Tables.CreateTable
' for the active Excel sheet. The Next and Previous buttons swap which panel is shown and keep
' SelectedPanelID, which feeds the title, in step. Checkbox handlers resize and move panels, and
' VariancePanelsMove reads the panel heights they set as its state. On Create, the table's rows
' and columns are counted from the same options, IsRangeEmpty scans that area from the destination
' cell, and the user confirms before an occupied area is overwritten.
Imports System.Windows.Forms
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class FrmTableCreator
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Escape closes the form; any error is logged, not raised.
    ''' </summary>
    Private Sub FrmTableCreator_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmTableCreator_KeyDown event")
        End Try
    End Sub

    ''' <summary>
    ''' IsFormLoadedVELBENO lives outside this class and is true from Load until FormClosed, so
    ''' other code can tell whether this form is open.
    ''' </summary>
    Private Sub FrmTableCreator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsFormLoadedVELBENO = True
    End Sub

    Private Sub FrmTableCreator_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        IsFormLoadedVELBENO = False
    End Sub

    ''' <summary>
    ''' Builds every argument from the controls, sizes the table to check that the destination is
    ''' free, then calls CreateTable. The outer Try logs errors from reading the controls; the inner
    ''' Try covers the Excel work so Finally can hand the sheet and workbook to Release.
    ''' </summary>
    Private Sub BtnCreate_Click(sender As Object, e As EventArgs) Handles BtnCreate.Click
        Try
            'COUNT ENABLED SECTIONS
            Dim ctrSections As Integer = 0
            ' A section counts only when its row count is above zero. ctrSections later adds one
            ' gap row and one total row per section, and it equals the number of entries in
            ' lstRow.
            If UpDownRowsSection1.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection2.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection3.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection4.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection5.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection6.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection7.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection8.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection9.Value > 0 Then ctrSections = ctrSections + 1
            If UpDownRowsSection10.Value > 0 Then ctrSections = ctrSections + 1

            'CREATE SCENARIOS LIST
            Dim lstSce As New List(Of String)
            ' Every scenario in the list box is passed, not only the selected ones.
            For Each item In LBoxScenarios.Items
                lstSce.Add(item)
            Next

            'CREATE VARIANCES LIST
            Dim lstVar As New List(Of String)
            ' Only the checked variances are taken, and their count sets how many variance columns
            ' are counted below.
            For Each item In CheckedListBoxVariances.CheckedItems
                lstVar.Add(item)
            Next

            'CREATE NEW VARIABLES
            Dim isCat As Boolean
            ' isCat is true only when category labels are set to sit on the left.
            If RadioCategoryLabelsLeft.Checked Then isCat = True Else isCat = False

            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim activeWb As Workbook = xlApp.ActiveWorkbook
            Dim activeWs As Worksheet = xlApp.ActiveSheet
            Try
                ' Any protection on the active workbook or sheet stops creation with a message,
                ' because the table cannot be written there.
                If activeWb.ProtectWindows Or activeWb.ProtectStructure Or activeWs.ProtectContents Or activeWs.ProtectDrawingObjects Or activeWs.ProtectScenarios Then
                    MsgBox(MsgCreateWbProt, vbInformation, MsgBoxTITLE)
                    ' Exit Try jumps to Finally, so the sheet and workbook are still released.
                    Exit Try
                End If

                'CHECK CORRECT RANGE
                Dim ctrCol As Integer = 0
                Dim ctrRow As Integer = 0

                'CREATE ACTUAL RANGE
                'ROWS
                ctrRow += UpDownRowsSection1.Value
                ctrRow += UpDownRowsSection2.Value
                ctrRow += UpDownRowsSection3.Value
                ctrRow += UpDownRowsSection4.Value
                ctrRow += UpDownRowsSection5.Value
                ctrRow += UpDownRowsSection6.Value
                ctrRow += UpDownRowsSection7.Value
                ctrRow += UpDownRowsSection8.Value
                ctrRow += UpDownRowsSection9.Value
                ctrRow += UpDownRowsSection10.Value

                ' Rows are the sum of all section rows plus the optional extras. For example,
                ' sections of 5 and 3 rows (ctrSections 2) with section gaps, section totals and a
                ' grand total give 8 + 2 + 2 + 1 = 13.
                If CheckHeadersGap.Checked Then
                    ctrRow += 1
                End If

                If CheckSectionGap.Checked Then
                    ctrRow += ctrSections
                End If

                If CheckSectionTotals.Checked Then
                    ctrRow += ctrSections
                End If

                If CheckGrandTotal.Checked Then
                    ctrRow += 1
                End If

                If CheckGrandTotalGap.Checked Then
                    ctrRow += 1
                End If

                'COL
                ctrCol += UpDownColsScenario1.Value
                ctrCol += UpDownColsScenario2.Value
                ctrCol += UpDownColsScenario3.Value
                ctrCol += UpDownColsScenario4.Value

                ' The column gap adds one empty column between each pair of data columns. For
                ' example, scenarios of 3 and 2 columns give 5, and the gaps raise this to 9.
                If CheckColsGap.Checked Then
                    ctrCol += (ctrCol - 1)
                End If

                If CheckCategoryLabels.Checked Then
                    ctrCol += 1
                End If

                If CheckCategoryColGap.Checked Then
                    ctrCol += 1
                End If

                ' Each variance type adds one column per checked variance. The inner and outer
                ' gaps each add one fewer than the variance count, so 2 variances with both types
                ' and both gaps give 2 + 2 + 1 + 1 = 6.
                If CheckAddVarianceAbsolute.Checked Then
                    ctrCol += lstVar.Count
                End If

                If CheckAddVarianceRelative.Checked Then
                    ctrCol += lstVar.Count
                End If

                If CheckVarianceGapData.Checked Then
                    ctrCol += 1
                End If

                If CheckVarianceGapInner.Checked Then
                    ctrCol += (lstVar.Count - 1)
                End If

                If CheckVarianceGapOuter.Checked Then
                    ctrCol += (lstVar.Count - 1)
                End If

                'SECOND DATASET
                If CheckSecondDataSet.Checked Then
                    ' The doubling covers everything counted so far, and the second dataset gap
                    ' adds one more column. For example, 11 columns become 22, then 23.
                    ctrCol *= 2
                End If

                If CheckSecondDataSetGap.Checked Then
                    ctrCol += 1
                End If

                'CHECK RANGE
                Dim doNext As Boolean = True
                ' IsRangeEmpty returns False when any cell in the area has text or a formula. The
                ' user is asked before writing over it. Yes goes on, while No and Cancel stop.
                If IsRangeEmpty(TxtDest.Text, ctrCol, ctrRow) = False Then
                    Dim Response As String = MsgBox(MsgTableCreatorRangeUsed, vbYesNoCancel + vbQuestion, MsgBoxTITLE)
                    If Response = vbNo Or Response = vbCancel Then
                        doNext = False
                    End If
                End If

                'RUN COMMAND
                Dim scenRow1 As Double = 0
                Dim scenRow2 As Double = 0
                Dim scenRow3 As Double = 0
                Dim scenRow4 As Double = 0
                Dim scenRow5 As Double = 0
                Dim scenRow6 As Double = 0
                Dim scenRow7 As Double = 0
                Dim scenRow8 As Double = 0
                Dim scenRow9 As Double = 0
                Dim scenRow10 As Double = 0

                ' Only sections with rows are kept, in order, so empty sections are squeezed out.
                ' For example, sections of 0, 4 and 6 rows give scenRow1 = 4, scenRow2 = 6, and
                ' the rest stay 0.
                Dim lstRow As New List(Of Double)
                If UpDownRowsSection1.Value > 0 Then
                    lstRow.Add(UpDownRowsSection1.Value)
                End If
                If UpDownRowsSection2.Value > 0 Then
                    lstRow.Add(UpDownRowsSection2.Value)
                End If
                If UpDownRowsSection3.Value > 0 Then
                    lstRow.Add(UpDownRowsSection3.Value)
                End If
                If UpDownRowsSection4.Value > 0 Then
                    lstRow.Add(UpDownRowsSection4.Value)
                End If
                If UpDownRowsSection5.Value > 0 Then
                    lstRow.Add(UpDownRowsSection5.Value)
                End If
                If UpDownRowsSection6.Value > 0 Then
                    lstRow.Add(UpDownRowsSection6.Value)
                End If
                If UpDownRowsSection7.Value > 0 Then
                    lstRow.Add(UpDownRowsSection7.Value)
                End If
                If UpDownRowsSection8.Value > 0 Then
                    lstRow.Add(UpDownRowsSection8.Value)
                End If
                If UpDownRowsSection9.Value > 0 Then
                    lstRow.Add(UpDownRowsSection9.Value)
                End If
                If UpDownRowsSection10.Value > 0 Then
                    lstRow.Add(UpDownRowsSection10.Value)
                End If
                ' Copies the packed list into the ten fixed scenRow arguments. At most ten entries
                ' exist, one per section control.
                For i = 1 To lstRow.Count
                    Select Case i
                        Case 1
                            scenRow1 = lstRow(i - 1)
                        Case 2
                            scenRow2 = lstRow(i - 1)
                        Case 3
                            scenRow3 = lstRow(i - 1)
                        Case 4
                            scenRow4 = lstRow(i - 1)
                        Case 5
                            scenRow5 = lstRow(i - 1)
                        Case 6
                            scenRow6 = lstRow(i - 1)
                        Case 7
                            scenRow7 = lstRow(i - 1)
                        Case 8
                            scenRow8 = lstRow(i - 1)
                        Case 9
                            scenRow9 = lstRow(i - 1)
                        Case 10
                            scenRow10 = lstRow(i - 1)
                    End Select
                Next

                ' doNext is false only when the user declined to write over an occupied area. The
                ' scenRow values are still filled before this check.
                If doNext = True Then
                    VELBENO_Tables.CreateTable(TxtDest.Text, lstSce, lstVar, CheckHeadersGap.Checked, UpDownColsScenario1.Value, UpDownColsScenario2.Value, UpDownColsScenario3.Value, UpDownColsScenario4.Value, scenRow1, scenRow2, scenRow3, scenRow4, scenRow5, scenRow6, scenRow7, scenRow8, scenRow9, scenRow10, CheckColsGap.Checked, CheckCategoryColGap.Checked, CheckCategoryLabels.Checked, isCat, ctrSections, CheckSectionGap.Checked, CheckSectionTotals.Checked, CheckGrandTotal.Checked, CheckGrandTotalGap.Checked, CheckAddVarianceAbsolute.Checked, RadioVarianceAbsoluteNumerical.Checked, RadioVarianceAbsolutePlaceholder.Checked, CheckAddVarianceRelative.Checked, RadioVarianceRelativeNumerical.Checked, RadioVarianceRelativePlaceholder.Checked, CheckVarianceGapInner.Checked, CheckVarianceGapOuter.Checked, CheckVarianceGapData.Checked, CheckSecondDataSet.Checked, CheckSecondDataSetGap.Checked, CheckSampleCategory.Checked, CheckSampleHeader.Checked, CheckSampleNumerical.Checked, CheckSampleHeaderVar.Checked)
                End If
            Catch ex As Exception
                Log.Error(ex, "Error while creating the table")
            Finally
                ' Finally runs on every exit path, including the protection Exit Try and errors
                ' from CreateTable.
                Release(activeWs)
                Release(activeWb)
            End Try
        Catch ex As Exception
            Log.Error(ex, "Error in BtnCreate_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when no cell in the table area holds text or a formula. The local isEmpty flag
    ''' is set when an occupied cell is found, which is the reverse of its name. If an error is
    ''' raised before any cell is found, the flag stays unset and the area is reported as empty.
    ''' </summary>
    Private Function IsRangeEmpty(ByVal destCell As String, ByVal ctrCol As Integer, ByVal ctrRow As Integer) As Boolean
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim activeWb As Workbook = Nothing
        Dim rgSource As Excel.Range = Nothing
        Dim activeWs As Excel.Worksheet = Nothing
        Dim rgOff As Excel.Range = Nothing
        Dim rgDest As Excel.Range = Nothing
        Dim cellDest As Excel.Range = Nothing
        Dim isEmpty As Boolean

        Try
            activeWb = xlApp.ActiveWorkbook
            ' destCell is an address typed by the user and is resolved by Excel's Range. The sheet
            ' to scan is taken from that range rather than from the active sheet.
            rgSource = xlApp.Range(destCell)
            activeWs = rgSource.Worksheet
            ' Offset moves ctrRow rows down and ctrCol - 1 columns across from the destination
            ' cell, marking the far corner.
            rgOff = rgSource.Offset(ctrRow, ctrCol - 1)
            rgDest = xlApp.Range(rgSource, rgOff)

            ' The scan is ctrCol columns wide and one row taller than ctrRow, for the header row
            ' the count leaves out. For example, from B2 with ctrRow 3 and ctrCol 2 it checks rows
            ' 2 to 5 and columns B to C.
            For i = rgSource.Row To rgSource.Row + ctrRow
                For y = rgSource.Column To rgSource.Column + ctrCol - 1
                    ' Releases the previous cell before the reference is replaced. Exit For leaves
                    ' only the inner loop, so the scan goes on with the next row, and the last
                    ' cell found is released in Finally.
                    Release(cellDest)
                    cellDest = activeWs.Cells(i, y)
                    ' A cell counts as used if its displayed text is non-empty or it holds a
                    ' formula, so a formula that shows nothing still counts.
                    If (String.IsNullOrEmpty(cellDest.Text) = False) Or (cellDest.HasFormula) Then
                        isEmpty = True
                        Exit For
                    End If
                    Release(cellDest)
                    cellDest = Nothing
                Next
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in IsRangeEmpty checking if range for table is empty or not")
        Finally
            Release(cellDest)
            Release(rgOff)
            Release(rgSource)
            Release(activeWs)
            Release(rgDest)
            Release(activeWb)
        End Try

        ' Turns the "found a used cell" flag into the function's answer: found means not empty.
        If isEmpty = True Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Each Next or Previous handler hides the current panel, shows and raises the target panel,
    ''' sets SelectedPanelID to its number, and then refreshes the title. The panel and the ID must
    ''' change together, because the title shows the ID.
    ''' </summary>
    Private Sub BtnNext1_Click(sender As Object, e As EventArgs) Handles BtnNext1.Click
        Try
            PanelTab1.Visible = False
            PanelTab2.Visible = True
            PanelTab2.BringToFront()
            SelectedPanelID = 2

            UpdateFormTitle()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext1_Click event")
        End Try
    End Sub

    Private Sub BtnNext2_Click(sender As Object, e As EventArgs) Handles BtnNext2.Click
        Try
            PanelTab2.Visible = False
            PanelTab3.Visible = True
            PanelTab3.BringToFront()
            SelectedPanelID = 3

            UpdateFormTitle()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext2_Click event")
        End Try
    End Sub

    Private Sub BtnNext3_Click(sender As Object, e As EventArgs) Handles BtnNext3.Click
        Try
            PanelTab3.Visible = False
            PanelTab4.Visible = True
            PanelTab4.BringToFront()
            SelectedPanelID = 4

            UpdateFormTitle()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnNext3_Click event")
        End Try
    End Sub

    Private Sub BtnPrevious2_Click(sender As Object, e As EventArgs) Handles BtnPrevious2.Click
        Try
            PanelTab2.Visible = False
            PanelTab1.Visible = True
            PanelTab1.BringToFront()
            SelectedPanelID = 1

            UpdateFormTitle()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnPrevious2_Click event")
        End Try
    End Sub

    Private Sub BtnPrevious3_Click(sender As Object, e As EventArgs) Handles BtnPrevious3.Click
        Try
            PanelTab3.Visible = False
            PanelTab2.Visible = True
            PanelTab2.BringToFront()
            SelectedPanelID = 2

            UpdateFormTitle()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnPrevious3_Click event")
        End Try
    End Sub

    Private Sub BtnPrevious4_Click(sender As Object, e As EventArgs) Handles BtnPrevious4.Click
        Try
            PanelTab4.Visible = False
            PanelTab3.Visible = True
            PanelTab3.BringToFront()
            SelectedPanelID = 3

            UpdateFormTitle()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnPrevious4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The title is the begin text, the page number and the end text joined together. On page 3,
    ''' for example, that is TableCreatorTitleBeg &amp; 3 &amp; TableCreatorTitleEnd.
    ''' </summary>
    Private Sub UpdateFormTitle()
        Try
            Me.Text = TableCreatorTitleBeg & SelectedPanelID & TableCreatorTitleEnd
        Catch ex As Exception
            Log.Error(ex, "Error while updating form title")
        End Try
    End Sub

    ''' <summary>
    ''' Checking this expands the label options and moves the second dataset panel down by 80
    ''' pixels, from 311 to 391, with left labels and a category gap turned on by default.
    ''' Unchecking clears both again, so the column count in BtnCreate_Click gets neither extra
    ''' column.
    ''' </summary>
    Private Sub CheckCategoryLabels_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCategoryLabels.CheckedChanged
        Try
            If CheckCategoryLabels.Checked Then
                PanelCategoryLabels.Size = New System.Drawing.Size(300, 110)
                RadioCategoryLabelsLeft.Checked = True
                CheckCategoryColGap.Checked = True
                PanelSecondDataset.Location = New System.Drawing.Point(17, 391)
            Else
                PanelCategoryLabels.Size = New System.Drawing.Size(300, 30)
                RadioCategoryLabelsLeft.Checked = False
                CheckCategoryColGap.Checked = False
                PanelSecondDataset.Location = New System.Drawing.Point(17, 311)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckCategoryLabels_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The second dataset gap is switched on and off with the dataset itself, so on its own it is
    ''' cleared whenever the dataset is off.
    ''' </summary>
    Private Sub CheckSecondDataSet_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSecondDataSet.CheckedChanged
        Try
            If CheckSecondDataSet.Checked Then
                PanelSecondDataset.Size = New System.Drawing.Size(300, 60)
                CheckSecondDataSetGap.Checked = True
            Else
                PanelSecondDataset.Size = New System.Drawing.Size(300, 30)
                CheckSecondDataSetGap.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckSecondDataSet_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' PanelABS is 90 high when the option is on and 25 when off. VariancePanelsMove compares
    ''' against exactly these heights, so they must stay in step. PanelREL moves by the same 65
    ''' pixels, between 48 and 113.
    ''' </summary>
    Private Sub CheckAddVarianceAbsolute_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAddVarianceAbsolute.CheckedChanged
        Try
            If CheckAddVarianceAbsolute.Checked Then
                PanelABS.Size = New System.Drawing.Size(240, 90)
                PanelREL.Location = New System.Drawing.Point(6, 113)
            Else
                PanelABS.Size = New System.Drawing.Size(240, 25)
                PanelREL.Location = New System.Drawing.Point(6, 48)
            End If
            ' The numerical option is set on every toggle, so each new use of the option starts
            ' from numerical.
            RadioVarianceAbsoluteNumerical.Checked = True

            VariancePanelsMove()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAddVarianceAbsolute_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAddVarianceRelative_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAddVarianceRelative.CheckedChanged
        Try
            If CheckAddVarianceRelative.Checked Then
                PanelREL.Size = New System.Drawing.Size(240, 90)
            Else
                PanelREL.Size = New System.Drawing.Size(240, 25)
            End If
            RadioVarianceRelativeNumerical.Checked = True

            VariancePanelsMove()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAddVarianceRelative_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the heights of PanelABS and PanelREL (90 open, 25 closed) to place the gap options and
    ''' decide which gaps are allowed. Any other height matches no branch and leaves the layout
    ''' unchanged.
    ''' </summary>
    Private Sub VariancePanelsMove()
        Try
            ' With both variance types open, all three gaps are enabled and the gap panel sits
            ' lowest, at 213. Each closed panel moves it up by 65.
            If PanelABS.Height = 90 And PanelREL.Height = 90 Then
                PanelVarGaps.Location = New System.Drawing.Point(6, 213)
                PanelVarList.Visible = True
                CheckVarianceGapData.Enabled = True
                CheckVarianceGapInner.Enabled = True
                CheckVarianceGapOuter.Enabled = True
            ElseIf PanelABS.Height = 90 And PanelREL.Height = 25 Then
                PanelVarGaps.Location = New System.Drawing.Point(6, 148)
                PanelVarList.Visible = True
                CheckVarianceGapData.Enabled = True
                CheckVarianceGapInner.Enabled = False
                CheckVarianceGapOuter.Enabled = True
                CheckVarianceGapInner.Checked = False
            ElseIf PanelABS.Height = 25 And PanelREL.Height = 90 Then
                PanelVarGaps.Location = New System.Drawing.Point(6, 148)
                PanelVarList.Visible = True
                CheckVarianceGapData.Enabled = True
                CheckVarianceGapInner.Enabled = False
                CheckVarianceGapOuter.Enabled = True
                CheckVarianceGapInner.Checked = False
            ElseIf PanelABS.Height = 25 And PanelREL.Height = 25 Then
                PanelVarGaps.Location = New System.Drawing.Point(6, 83)
                PanelVarList.Visible = False
                CheckVarianceGapData.Enabled = False
                CheckVarianceGapInner.Enabled = False
                CheckVarianceGapOuter.Enabled = False
                CheckVarianceGapData.Checked = False
                CheckVarianceGapInner.Checked = False
                CheckVarianceGapOuter.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in VariancePanelsMove procedure")
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draws each scenario item. Index is -1 when there is nothing to draw, for example when
    ''' the list is empty, so it returns early.
    ''' </summary>
    Private Sub LBoxScenarios_DrawItem(sender As Object, e As DrawItemEventArgs) Handles LBoxScenarios.DrawItem
        Try
            If e.Index < 0 Then
                Exit Sub
            End If

            e.DrawBackground()
            e.DrawFocusRectangle()

            Dim brush As New System.Drawing.SolidBrush(e.ForeColor)
            ' Draws the item text at 11 points in the list's own font family, inside the item's
            ' bounds, in the state's fore colour.
            e.Graphics.DrawString(LBoxScenarios.Items(e.Index).ToString(), New System.Drawing.Font(LBoxScenarios.Font.FontFamily, 11), brush, e.Bounds)
            brush.Dispose()

        Catch ex As Exception
            Log.Error(ex, "Error in LBoxScenarios_DrawItem event")
        End Try
    End Sub

    ''' <summary>
    ''' The grand total gap follows the grand total, so together they add two rows, or none, to
    ''' ctrRow.
    ''' </summary>
    Private Sub CheckGrandTotal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckGrandTotal.CheckedChanged
        Try
            If CheckGrandTotal.Checked Then
                PanelGrandTotal.Size = New System.Drawing.Size(260, 60)
                CheckGrandTotalGap.Checked = True
            Else
                PanelGrandTotal.Size = New System.Drawing.Size(260, 30)
                CheckGrandTotalGap.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckGrandTotal_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Checking turns on all three sample options, and unchecking clears them. Each of these
    ''' changes fires that checkbox's own CheckedChanged, so CheckSampleHeader_CheckedChanged also
    ''' changes PanelSampleData and PanelCreate.
    ''' </summary>
    Private Sub CheckSampleData_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSampleData.CheckedChanged
        Try
            If CheckSampleData.Checked Then
                PanelSampleData.Size = New System.Drawing.Size(240, 110)
                PanelCreate.Location = New System.Drawing.Point(18, 130)
                CheckSampleCategory.Checked = True
                CheckSampleHeader.Checked = True
                CheckSampleNumerical.Checked = True
            Else
                PanelSampleData.Size = New System.Drawing.Size(240, 30)
                PanelCreate.Location = New System.Drawing.Point(18, 50)
                CheckSampleCategory.Checked = False
                CheckSampleHeader.Checked = False
                CheckSampleNumerical.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckSampleData_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Showing the header sample opens the sample variance row and pushes the numerical option and
    ''' the Create panel down by 25 pixels.
    ''' </summary>
    Private Sub CheckSampleHeader_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSampleHeader.CheckedChanged
        Try
            If CheckSampleHeader.Checked Then
                PanelSampleVar.Size = New System.Drawing.Size(290, 50)
                PanelSampleData.Size = New System.Drawing.Size(290, 135)
                CheckSampleNumerical.Location = New System.Drawing.Point(17, 110)
                PanelCreate.Location = New System.Drawing.Point(18, 155)
            Else
                PanelSampleVar.Size = New System.Drawing.Size(290, 25)
                PanelSampleData.Size = New System.Drawing.Size(290, 110)
                CheckSampleNumerical.Location = New System.Drawing.Point(17, 85)
                PanelCreate.Location = New System.Drawing.Point(18, 130)
                ' Hiding the header sample also clears the header-variance sample, so it is never
                ' passed on when the header sample is off.
                CheckSampleHeaderVar.Checked = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckSampleHeader_CheckedChanged event")
        End Try
    End Sub

#End Region

End Class
