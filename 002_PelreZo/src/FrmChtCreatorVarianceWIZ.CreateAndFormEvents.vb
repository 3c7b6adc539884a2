' Handles the variance chart wizard's create button and its other form events, reading range
' addresses, checkboxes and combo boxes from the form and passing them to one of four
' VELBENO_Charts variance routines. A click first rejects protected workbooks or sheets and checks
' cell counts. It then follows either a pivot path, which splits the pivot name into workbook and
' sheet, or a range path, which validates each enabled box and requires equal front and back cell
' totals. The shared flags VELBENO_Language.isSpecialProcedureOn and IsFormLoadedVELBENO are each
' raised and lowered in pairs, the first around a click and the second around the form's life.
Option Explicit On
Option Infer Off


Imports NLog
Imports NLog.Targets

Imports ObroVik.XL
Imports ObroVik.MSO

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel


Imports Wpf.Ui.Controls

Partial Class FrmChtCreatorVarianceWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One logger shared by every instance of the form; it records the start and end of each click
    ''' and any exception caught in these handlers.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Shared flag set to True when a pivot is found in the destination or when front and back cell
    ''' totals differ. The Finally block of BtnCreate_Click resets it to False, so a value set
    ''' during a click does not outlast that click.
    ''' </summary>
    Private Shared Chk As Boolean

#Region "Form Events"

    ''' <summary>
    ''' Runs the checks in a fixed order, and the first one that fails leaves through Exit Try:
    ''' protection, the axis length limit (range mode only), pivot in the destination, then per-mode
    ''' validation. Only after all of these does it call the chart routine chosen by ChartTypeName.
    ''' Every exit, including an exception, passes through the Finally block.
    ''' </summary>
    Private Sub BtnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreate.Click

        Log.InfoExtended("BEG", "BtnCreate_Click")

        Dim appExcel As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim CurrentBook As Excel.Workbook = appExcel.ActiveWorkbook
        Dim currentActiveSheet As Excel.Worksheet = CType(appExcel.ActiveSheet, Excel.Worksheet)

        Dim TmpRange As Excel.Range = Nothing
        Dim TmpCells As Excel.Range = Nothing

        Try
            ' Stays True for the whole click; the Finally block sets it back to False on every
            ' exit path, including early Exit Try and exceptions.
            VELBENO_Language.isSpecialProcedureOn = True

            ' Uses Or rather than OrElse, so all five protection properties are read every time;
            ' any single True value blocks creation with a message.
            If CurrentBook.ProtectWindows Or CurrentBook.ProtectStructure Or currentActiveSheet.ProtectContents Or currentActiveSheet.ProtectDrawingObjects Or currentActiveSheet.ProtectScenarios Then
                MsgBox(VELBENO_Language.MsgCreateWbProt, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            'Check for limit (binding contexts)
            If Me.RadioPivot.Checked = False Then
                ' These counters are filled only from boxes that are not empty, whether or not
                ' their checkboxes are ticked.
                Dim frontCellCount As Int32 = 0
                Dim backCellCount As Int32 = 0
                Dim iVa As Int32 = 0
                Dim axisCellCount As Int32 = 0

                If Me.TxtFront1.Text <> "" Then
                    ' An address Excel cannot parse makes Range throw. That lands in the Catch, so
                    ' the click ends with a log entry and a message.
                    TmpRange = appExcel.Range(Me.TxtFront1.Text)
                    frontCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtFront2.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtFront2.Text)
                    frontCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtFront3.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtFront3.Text)
                    frontCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtFront4.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtFront4.Text)
                    frontCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If

                If Me.TxtBack1.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtBack1.Text)
                    backCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtBack2.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtBack2.Text)
                    backCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtBack3.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtBack3.Text)
                    backCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtBack4.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtBack4.Text)
                    backCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If

                ' The axis may be as long as the larger of the two value groups. For example,
                ' front 12 cells and back 10 cells give 12, so an axis of 12 cells passes and one
                ' of 13 is rejected.
                Dim maxValueCellCount As Int32 = Math.Max(frontCellCount, backCellCount)

                If Me.TxtXaxis1.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtXaxis1.Text)
                    axisCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtXaxis2.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtXaxis2.Text)
                    axisCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtXaxis3.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtXaxis3.Text)
                    axisCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If
                If Me.TxtXaxis4.Text <> "" Then
                    TmpRange = appExcel.Range(Me.TxtXaxis4.Text)
                    axisCellCount += TmpRange.Count
                    TmpRange = Nothing
                End If

                If axisCellCount > maxValueCellCount Then
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            'Pivot Selection
            If VELBENO_Charts.isPivotInSelection(Me.TxtDest.Text) Then
                ' No message is shown on this path here; the click simply ends, and Finally resets
                ' Chk to False.
                Chk = True
                Exit Try
            End If

            ' Runs before the mode-specific validation, so the calculation sheet is created even
            ' when a later DataCheck fails and no chart is drawn.
            VELBENO_CalculationSheet.Create()

            ' Turned off just before the chart step; the Finally block turns it back on for every
            ' click, including clicks that ended before this line.
            appExcel.ScreenUpdating = False

            Dim VariancesType As String

            ' When neither the positive nor the negative radio button is checked, the variance
            ' type falls back to "Neutral".
            If Me.RadioVarPositive.Checked Then
                VariancesType = "Good"
            ElseIf Me.RadioVarNegative.Checked Then
                VariancesType = "Bad"
            Else
                VariancesType = "Neutral"
            End If

            If Me.RadioPivot.Checked Then

                ' PivotCheck and DataCheck report failure by returning False, and either one ends
                ' the click without drawing a chart.
                If PivotCheck() = False Then Exit Try
                If DataCheck(Me.TxtDest.Text, "DEST") = False Then Exit Try

                ' Each "[...]" group is captured lazily, so a match stops at the first closing
                ' bracket. The first group is the workbook name and the second is the sheet name.
                ' For example, "[Book1.xlsx][Sheet1]Pivot" gives "Book1.xlsx" and "Sheet1". With
                ' fewer than two bracketed groups, RegMatches(1) throws, and the Catch below logs
                ' it and shows a message.
                Dim RegExVar As String = "\[(.*?)\]"
                Dim RegMatches As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(Me.CbxDataPivotName.Text, RegExVar)
                Dim PivotWBName As String = RegMatches(0).Groups(1).Value
                Dim PivotSheetName As String = RegMatches(1).Groups(1).Value
                ' In pivot mode the front and back series are named by the pivot data field chosen
                ' in each combo box, not by cell addresses.
                Dim FrontColumnName As String = Me.CbxDataFrontColumnName.Text
                Dim BackColumnName As String = Me.CbxDataBackColumnName.Text

                ' No Case Else: a ChartTypeName other than these four values draws nothing and the
                ' click ends normally.
                Select Case ChartTypeName
                    Case "VARHORABS"
                        ' The pivot calls pass True, the pivot workbook, sheet and column names,
                        ' and the three checkbox states. The front pivot format index fills the
                        ' first four format slots and the back pivot format index fills the next
                        ' four, where the range path uses each row's own combo box.
                        VELBENO_Charts.VarianceHorizontalAbsolute(Me.TxtDest.Text, Me.TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, True, PivotWBName, PivotSheetName, FrontColumnName, BackColumnName, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                    Case "VARHORREL"
                        VELBENO_Charts.VarianceHorizontalRelative(Me.TxtDest.Text, Me.TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, True, PivotWBName, PivotSheetName, FrontColumnName, BackColumnName, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                    Case "VARVERABS"
                        VELBENO_Charts.VarianceVerticalAbsolute(Me.TxtDest.Text, Me.TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, True, PivotWBName, PivotSheetName, FrontColumnName, BackColumnName, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                    Case "VARVERREL"
                        VELBENO_Charts.VarianceVerticalRelative(Me.TxtDest.Text, Me.TxtFront1.Text, CbxDataFrontPivotFormat.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataFrontPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.CbxDataBackPivotFormat.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, True, PivotWBName, PivotSheetName, FrontColumnName, BackColumnName, CheckGrandTotal.Checked, CheckSmartSort.Checked, CheckAxisPivot.Checked)
                End Select

            Else

                ' Front1, Back1 and the destination are always validated; rows 2 to 4 and each
                ' axis box are checked only when their checkbox is ticked. The first failure ends
                ' the click.
                If DataCheck(Me.TxtFront1.Text, Me.CbxFront1.Text) = False Then Exit Try
                If Me.CheckFront2.Checked Then
                    If DataCheck(Me.TxtFront2.Text, Me.CbxFront2.Text) = False Then Exit Try
                End If
                If Me.CheckFront3.Checked Then
                    If DataCheck(Me.TxtFront3.Text, Me.CbxFront3.Text) = False Then Exit Try
                End If
                If Me.CheckFront4.Checked Then
                    If DataCheck(Me.TxtFront4.Text, Me.CbxFront4.Text) = False Then Exit Try
                End If
                If DataCheck(Me.TxtBack1.Text, Me.CbxBack1.Text) = False Then Exit Try
                If Me.CheckBack2.Checked Then
                    If DataCheck(Me.TxtBack2.Text, Me.CbxBack2.Text) = False Then Exit Try
                End If
                If Me.CheckBack3.Checked Then
                    If DataCheck(Me.TxtBack3.Text, Me.CbxBack3.Text) = False Then Exit Try
                End If
                If Me.CheckBack4.Checked Then
                    If DataCheck(Me.TxtBack4.Text, Me.CbxBack4.Text) = False Then Exit Try
                End If
                If Me.CheckAxis1.Checked Then
                    If DataCheck(Me.TxtXaxis1.Text, "X") = False Then Exit Try
                End If
                If Me.CheckAxis2.Checked Then
                    If DataCheck(Me.TxtXaxis2.Text, "X") = False Then Exit Try
                End If
                If Me.CheckAxis3.Checked Then
                    If DataCheck(Me.TxtXaxis3.Text, "X") = False Then Exit Try
                End If
                If Me.CheckAxis4.Checked Then
                    If DataCheck(Me.TxtXaxis4.Text, "X") = False Then Exit Try
                End If
                If DataCheck(Me.TxtDest.Text, "DEST") = False Then Exit Try

                ' Verifiche che l'intervallo Y sia uguale ad X (NEW FEATURE INSERITA NELLA 2.2 PRO) -------------------

                TmpRange = appExcel.Range(Me.TxtFront1.Text)
                TmpCells = TmpRange.Cells
                Dim frontCellTotal As Int32 = TmpCells.Count
                TmpCells = Nothing
                TmpRange = Nothing

                If Me.CheckFront2.Checked Then
                    TmpRange = appExcel.Range(Me.TxtFront2.Text)
                    TmpCells = TmpRange.Cells
                    frontCellTotal += TmpCells.Count
                    TmpCells = Nothing
                    TmpRange = Nothing
                End If

                If Me.CheckFront3.Checked Then
                    TmpRange = appExcel.Range(Me.TxtFront3.Text)
                    TmpCells = TmpRange.Cells
                    frontCellTotal += TmpCells.Count
                    TmpCells = Nothing
                    TmpRange = Nothing
                End If

                If Me.CheckFront4.Checked Then
                    TmpRange = appExcel.Range(Me.TxtFront4.Text)
                    TmpCells = TmpRange.Cells
                    frontCellTotal += TmpCells.Count
                    TmpCells = Nothing
                    TmpRange = Nothing
                End If

                TmpRange = appExcel.Range(Me.TxtBack1.Text)
                TmpCells = TmpRange.Cells
                Dim backCellTotal As Int32 = TmpCells.Count
                TmpCells = Nothing
                TmpRange = Nothing

                If Me.CheckBack2.Checked Then
                    TmpRange = appExcel.Range(Me.TxtBack2.Text)
                    TmpCells = TmpRange.Cells
                    backCellTotal += TmpCells.Count
                    TmpCells = Nothing
                    TmpRange = Nothing
                End If

                If Me.CheckBack3.Checked Then
                    TmpRange = appExcel.Range(Me.TxtBack3.Text)
                    TmpCells = TmpRange.Cells
                    backCellTotal += TmpCells.Count
                    TmpCells = Nothing
                    TmpRange = Nothing
                End If

                If Me.CheckBack4.Checked Then
                    TmpRange = appExcel.Range(Me.TxtBack4.Text)
                    TmpCells = TmpRange.Cells
                    backCellTotal += TmpCells.Count
                    TmpCells = Nothing
                    TmpRange = Nothing
                End If

                ' For example, front A1:A6 plus B1:B6 gives 12 cells while back C1:C10 gives 10,
                ' so the message is shown and no chart is made.
                If frontCellTotal <> backCellTotal Then
                    MsgBox(VELBENO_Language.MsgTextBoxNotEqualVarCellsNumber, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Chk = True
                    Exit Try
                End If

                '---------------------------------------------------

                Select Case ChartTypeName
                    Case "VARHORABS"
                        ' The range calls pass False, empty pivot workbook, sheet and column
                        ' names, and False for the three pivot options. Each row's format comes
                        ' from its own combo box SelectedIndex.
                        VELBENO_Charts.VarianceHorizontalAbsolute(Me.TxtDest.Text, Me.TxtFront1.Text, CbxFront1.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, CbxBack1.SelectedIndex, CbxBack2.SelectedIndex, CbxBack3.SelectedIndex, CbxBack4.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, False, "", "", "", "", False, False, False)
                    Case "VARHORREL"
                        VELBENO_Charts.VarianceHorizontalRelative(Me.TxtDest.Text, Me.TxtFront1.Text, CbxFront1.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, CbxBack1.SelectedIndex, CbxBack2.SelectedIndex, CbxBack3.SelectedIndex, CbxBack4.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, False, "", "", "", "", False, False, False)
                    Case "VARVERABS"
                        VELBENO_Charts.VarianceVerticalAbsolute(Me.TxtDest.Text, Me.TxtFront1.Text, CbxFront1.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, CbxBack1.SelectedIndex, CbxBack2.SelectedIndex, CbxBack3.SelectedIndex, CbxBack4.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, False, "", "", "", "", False, False, False)
                    Case "VARVERREL"
                        VELBENO_Charts.VarianceVerticalRelative(Me.TxtDest.Text, Me.TxtFront1.Text, CbxFront1.SelectedIndex, VariancesType, Me.TxtFront2.Text, Me.TxtFront3.Text, Me.TxtFront4.Text, Me.TxtBack1.Text, Me.TxtBack2.Text, Me.TxtBack3.Text, Me.TxtBack4.Text, CbxFront2.SelectedIndex, CbxFront3.SelectedIndex, CbxFront4.SelectedIndex, CbxBack1.SelectedIndex, CbxBack2.SelectedIndex, CbxBack3.SelectedIndex, CbxBack4.SelectedIndex, Me.TxtXaxis1.Text, Me.TxtXaxis2.Text, Me.TxtXaxis3.Text, Me.TxtXaxis4.Text, False, "", "", "", "", False, False, False)
                End Select
            End If
        Catch ex As Exception
            ' Catches any failure from range parsing, the regex indexing or the chart routines;
            ' the user sees one generic message and the exception goes to the log.
            Log.Error(ex, "Exception during column chart creation.")
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Finally
            VELBENO_Language.isSpecialProcedureOn = False

            appExcel.ScreenUpdating = True

            ' TmpRange and TmpCells still point at a COM object here only when an exception
            ' interrupted a count. The sheet and workbook taken at the top are released on every
            ' exit.
            VELBENO_COM.Release(TmpRange)
            VELBENO_COM.Release(TmpCells)
            VELBENO_COM.Release(currentActiveSheet)
            VELBENO_COM.Release(CurrentBook)

            'Init control taken from isPivotInSelection function
            Chk = False

        End Try

        Log.InfoExtended("END", "BtnCreate_Click")
    End Sub

    ''' <summary>
    ''' Rebuilds both column combo boxes from the data fields of the newly selected pivot, so the
    ''' front and back lists always hold the same names. It then enables the three pivot option
    ''' checkboxes only while a pivot is selected.
    ''' </summary>
    Private Sub CbxDataPivotName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxDataPivotName.SelectedIndexChanged
        Try
            Dim ColNames As New List(Of String)
            ColNames = VELBENO_DataConnector.GetPivotDataFields(CStr(CbxDataPivotName.SelectedItem))

            ' Items and typed text are both cleared, so a column chosen for the previous pivot
            ' cannot carry over to the new one.
            Me.CbxDataFrontColumnName.Items.Clear()
            Me.CbxDataFrontColumnName.Text = ""
            Me.CbxDataBackColumnName.Items.Clear()
            Me.CbxDataBackColumnName.Text = ""

            ' The loop runs from 1 to Count and reads item i - 1; an empty field list adds nothing
            ' and leaves both combo boxes empty.
            For i As Integer = 1 To ColNames.Count '(e.g A B C D)
                Me.CbxDataFrontColumnName.Items.Add(ColNames.Item(i - 1))
                Me.CbxDataBackColumnName.Items.Add(ColNames.Item(i - 1))
            Next i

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
            ' Errors are only logged, with no message to the user, so the column boxes may be left
            ' cleared.
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Escape closes the wizard without creating a chart.
    ''' </summary>
    Private Sub FrmChtCreatorVarianceWIZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorColumnWIZ_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorVarianceWIZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set to True here and back to False in FormClosed, so the flag is raised for as long as
        ' this form is open.
        VELBENO_Language.IsFormLoadedVELBENO = True
        BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorVarianceWIZ_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs however the form is closed, including through Escape in the KeyDown handler.
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

#End Region

End Class
