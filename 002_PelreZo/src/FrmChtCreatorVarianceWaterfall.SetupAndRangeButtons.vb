' Runs the variance waterfall chart dialog. The constructor scales fonts and checkbox positions by
' the screen's DPI factor, folds the panels, disables the optional second to fourth rows and fills
' the style comboboxes. The help button shows a tooltip that contains only a picture. Each Add
' button passes its textbox to ClickEvents, which hides the form, brings the workbook's Excel
' window forward, asks for a range through Excel's InputBox, checks its shape and writes a
' sheet-qualified address back. Only the front-row buttons then pass all four front textboxes to
' ListBoxFill, and only when ClickEvents did not return True for a refused selection.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FrmChtCreatorVarianceWaterfall
    Inherits Form

    ''' <summary>
    ''' Hor picks the horizontal or vertical variant; it is stored in the shared HorBool and also
    ''' decides the window title.
    ''' </summary>
    Public Sub New(Hor As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Dim FontFactor As Single
        ' DPI_check supplies the scale used for every font below and, through correct and Factor,
        ' for checkbox positions and form height; a value of 1 leaves all of them unchanged.
        FontFactor = DPI_check()

        ' Pixel offset for the checkboxes: a factor of 0.8 gives (1 - 0.8) * 10 = 2, so each
        ' checkbox moves 2 left and 1 up; a factor above 1 makes it negative and moves them right
        ' and down.
        Dim correct As Double = (1 - FontFactor) * 10

        ' Only the checkboxes of rows 2 to 4 are moved; no CheckFront1 or CheckBack1 is touched.
        CheckFront2.Left -= correct
        CheckFront2.Top -= correct / 2

        CheckFront3.Left -= correct
        CheckFront3.Top -= correct / 2

        CheckFront4.Left -= correct
        CheckFront4.Top -= correct / 2

        CheckBack2.Left -= correct
        CheckBack2.Top -= correct / 2

        CheckBack3.Left -= correct
        CheckBack3.Top -= correct / 2

        CheckBack4.Left -= correct
        CheckBack4.Top -= correct / 2

        ' Each control's font is rebuilt from its own name, size and style, with the size
        ' multiplied by FontFactor, so 9 pt at 0.8 becomes 7.2 pt; the unit is always points and
        ' the character-set argument is the same for every control. These lines sit outside the
        ' Try, so a failure here ends the constructor with an exception rather than a log entry.
        TxtFront1.Font = New Font(TxtFront1.Font.Name, TxtFront1.Font.Size * FontFactor, TxtFront1.Font.Style, GraphicsUnit.Point, 238)
        TxtFront2.Font = New Font(TxtFront2.Font.Name, TxtFront2.Font.Size * FontFactor, TxtFront2.Font.Style, GraphicsUnit.Point, 238)
        TxtFront3.Font = New Font(TxtFront3.Font.Name, TxtFront3.Font.Size * FontFactor, TxtFront3.Font.Style, GraphicsUnit.Point, 238)
        TxtFront4.Font = New Font(TxtFront4.Font.Name, TxtFront4.Font.Size * FontFactor, TxtFront4.Font.Style, GraphicsUnit.Point, 238)


        TxtBack1.Font = New Font(TxtBack1.Font.Name, TxtBack1.Font.Size * FontFactor, TxtBack1.Font.Style, GraphicsUnit.Point, 238)
        TxtBack2.Font = New Font(TxtBack2.Font.Name, TxtBack2.Font.Size * FontFactor, TxtBack2.Font.Style, GraphicsUnit.Point, 238)
        TxtBack3.Font = New Font(TxtBack3.Font.Name, TxtBack3.Font.Size * FontFactor, TxtBack3.Font.Style, GraphicsUnit.Point, 238)
        TxtBack4.Font = New Font(TxtBack4.Font.Name, TxtBack4.Font.Size * FontFactor, TxtBack4.Font.Style, GraphicsUnit.Point, 238)


        TxtXaxis1.Font = New Font(TxtXaxis1.Font.Name, TxtXaxis1.Font.Size * FontFactor, TxtXaxis1.Font.Style, GraphicsUnit.Point, 238)
        TxtXaxis2.Font = New Font(TxtXaxis2.Font.Name, TxtXaxis2.Font.Size * FontFactor, TxtXaxis2.Font.Style, GraphicsUnit.Point, 238)
        TxtXaxis3.Font = New Font(TxtXaxis3.Font.Name, TxtXaxis3.Font.Size * FontFactor, TxtXaxis3.Font.Style, GraphicsUnit.Point, 238)
        TxtXaxis4.Font = New Font(TxtXaxis4.Font.Name, TxtXaxis4.Font.Size * FontFactor, TxtXaxis4.Font.Style, GraphicsUnit.Point, 238)

        CbxFront1.Font = New Font(CbxFront1.Font.Name, CbxFront1.Font.Size * FontFactor, CbxFront1.Font.Style, GraphicsUnit.Point, 238)
        CbxFront2.Font = New Font(CbxFront2.Font.Name, CbxFront2.Font.Size * FontFactor, CbxFront2.Font.Style, GraphicsUnit.Point, 238)
        CbxFront3.Font = New Font(CbxFront3.Font.Name, CbxFront3.Font.Size * FontFactor, CbxFront3.Font.Style, GraphicsUnit.Point, 238)
        CbxFront4.Font = New Font(CbxFront4.Font.Name, CbxFront4.Font.Size * FontFactor, CbxFront4.Font.Style, GraphicsUnit.Point, 238)

        CbxBack1.Font = New Font(CbxBack1.Font.Name, CbxBack1.Font.Size * FontFactor, CbxBack1.Font.Style, GraphicsUnit.Point, 238)
        CbxBack2.Font = New Font(CbxBack2.Font.Name, CbxBack2.Font.Size * FontFactor, CbxBack2.Font.Style, GraphicsUnit.Point, 238)
        CbxBack3.Font = New Font(CbxBack3.Font.Name, CbxBack3.Font.Size * FontFactor, CbxBack3.Font.Style, GraphicsUnit.Point, 238)
        CbxBack4.Font = New Font(CbxBack4.Font.Name, CbxBack4.Font.Size * FontFactor, CbxBack4.Font.Style, GraphicsUnit.Point, 238)

        LblScenariosFront.Font = New Font(LblScenariosFront.Font.Name, LblScenariosFront.Font.Size * FontFactor, LblScenariosFront.Font.Style, GraphicsUnit.Point, 238)
        LblScenariosBack.Font = New Font(LblScenariosBack.Font.Name, LblScenariosBack.Font.Size * FontFactor, LblScenariosBack.Font.Style, GraphicsUnit.Point, 238)
        LblChartDataFront.Font = New Font(LblChartDataFront.Font.Name, LblChartDataFront.Font.Size * FontFactor, LblChartDataFront.Font.Style, GraphicsUnit.Point, 238)
        LblChartDataBack.Font = New Font(LblChartDataBack.Font.Name, LblChartDataBack.Font.Size * FontFactor, LblChartDataBack.Font.Style, GraphicsUnit.Point, 238)
        LblXlabelsFront.Font = New Font(LblXlabelsFront.Font.Name, LblXlabelsFront.Font.Size * FontFactor, LblXlabelsFront.Font.Style, GraphicsUnit.Point, 238)
        LblFront.Font = New Font(LblFront.Font.Name, LblFront.Font.Size * FontFactor, LblFront.Font.Style, GraphicsUnit.Point, 238)
        LblBack.Font = New Font(LblBack.Font.Name, LblBack.Font.Size * FontFactor, LblBack.Font.Style, GraphicsUnit.Point, 238)

        LblChartSettings.Font = New Font(LblChartSettings.Font.Name, LblChartSettings.Font.Size * FontFactor, LblChartSettings.Font.Style, GraphicsUnit.Point, 238)
        CheckCumulativeTotals.Font = New Font(CheckCumulativeTotals.Font.Name, CheckCumulativeTotals.Font.Size * FontFactor, CheckCumulativeTotals.Font.Style, GraphicsUnit.Point, 238)


        LblDescription.Font = New Font(LblDescription.Font.Name, LblDescription.Font.Size * FontFactor, LblDescription.Font.Style, GraphicsUnit.Point, 238)
        ListBoxLeft.Font = New Font(ListBoxLeft.Font.Name, ListBoxLeft.Font.Size * FontFactor, ListBoxLeft.Font.Style, GraphicsUnit.Point, 238)
        ListBoxRight.Font = New Font(ListBoxRight.Font.Name, ListBoxRight.Font.Size * FontFactor, ListBoxRight.Font.Style, GraphicsUnit.Point, 238)
        BtnToLeft.Font = New Font(BtnToLeft.Font.Name, BtnToLeft.Font.Size * FontFactor, BtnToLeft.Font.Style, GraphicsUnit.Point, 238)
        BtnToRight.Font = New Font(BtnToRight.Font.Name, BtnToRight.Font.Size * FontFactor, BtnToRight.Font.Style, GraphicsUnit.Point, 238)

        LblVarianceSettings.Font = New Font(LblVarianceSettings.Font.Name, LblVarianceSettings.Font.Size * FontFactor, LblVarianceSettings.Font.Style, GraphicsUnit.Point, 238)
        RadioIncreaseBad.Font = New Font(RadioIncreaseBad.Font.Name, RadioIncreaseBad.Font.Size * FontFactor, RadioIncreaseBad.Font.Style, GraphicsUnit.Point, 238)
        RadioIncreaseGood.Font = New Font(RadioIncreaseGood.Font.Name, RadioIncreaseGood.Font.Size * FontFactor, RadioIncreaseGood.Font.Style, GraphicsUnit.Point, 238)

        LblDest.Font = New Font(LblDest.Font.Name, LblDest.Font.Size * FontFactor, LblDest.Font.Style, GraphicsUnit.Point, 238)
        BtnCreate.Font = New Font(BtnCreate.Font.Name, BtnCreate.Font.Size * FontFactor, BtnCreate.Font.Style, GraphicsUnit.Point, 238)
        TxtDest.Font = New Font(TxtDest.Font.Name, TxtDest.Font.Size * FontFactor, TxtDest.Font.Style, GraphicsUnit.Point, 238)

        ' From here on an exception is only logged, so the constructor still completes with the
        ' remaining steps skipped.
        Try

            'global boolean Value for Vertical or Horizontal Chart
            HorBool = Hor

            If HorBool = True Then

                Me.Text = VELBENO_Language.UserformNameVarianceWaterfallHor
            Else
                Me.Text = VELBENO_Language.UserformNameVarianceWaterfallVer
            End If


            'ADJUST PANEL SIZE SO IT APPEARS COMPLETELY
            PanelFront.Size = New Size(PanelFront.Width, PanelFolded)
            PanelBack.Size = New Size(PanelBack.Width, PanelFolded)
            ' Together with the two panel lines above, both scenario panels and the
            ' cumulative-totals panel start at the heights held in PanelFolded and CumTotFolded;
            ' only their heights change, widths stay as designed.
            PanelCumTot.Size = New Size(PanelCumTot.Width, CumTotFolded)

            'adjust userform height
            Dim Factor As Double = 1
            If FontFactor <> 1 Then
                Factor = 1 + (1 - FontFactor) / 10
            End If
            ' The height grows by a tenth of the DPI shortfall: a factor of 0.8 gives 1 + 0.2 / 10
            ' = 1.02 and 405 * 1.02 = 413.1, which becomes 413 when converted to the Integer that
            ' Size expects; a factor above 1 makes the form shorter.
            Me.Size = New Size(Me.Width, 405 * Factor)


            'radio not checked
            CheckFront2.Checked = False
            ' Only the first front row and the first x-axis row stay enabled; rows 2 to 4 are
            ' unchecked, and their textboxes, comboboxes, x-axis textboxes and Add and Cancel
            ' buttons are disabled.
            CheckFront3.Checked = False
            CheckFront4.Checked = False
            'turn textboxes off
            TxtFront2.Enabled = False
            TxtFront3.Enabled = False
            TxtFront4.Enabled = False

            CbxFront2.Enabled = False
            CbxFront3.Enabled = False
            CbxFront4.Enabled = False

            TxtXaxis2.Enabled = False
            TxtXaxis3.Enabled = False
            TxtXaxis4.Enabled = False

            'turn buttons off
            BtnFrontAdd2.Enabled = False
            BtnFrontAdd3.Enabled = False
            BtnFrontAdd4.Enabled = False
            'cancel
            BtnFrontCancel2.Enabled = False
            BtnFrontCancel3.Enabled = False
            BtnFrontCancel4.Enabled = False

            BtnAxisAdd2.Enabled = False
            BtnAxisAdd3.Enabled = False
            BtnAxisAdd4.Enabled = False
            'cancel
            BtnAxisCancel2.Enabled = False
            BtnAxisCancel3.Enabled = False
            BtnAxisCancel4.Enabled = False

            'radio not checked
            CheckBack2.Checked = False
            ' The back rows 2 to 4 get the same treatment, but back rows have no x-axis controls.
            CheckBack3.Checked = False
            CheckBack4.Checked = False
            'turn textboxes off
            TxtBack2.Enabled = False
            TxtBack3.Enabled = False
            TxtBack4.Enabled = False

            CbxBack2.Enabled = False
            CbxBack3.Enabled = False
            CbxBack4.Enabled = False

            'turn buttons off
            BtnBackAdd2.Enabled = False
            BtnBackAdd3.Enabled = False
            BtnBackAdd4.Enabled = False
            'cancel
            BtnBackCancel2.Enabled = False
            BtnBackCancel3.Enabled = False
            BtnBackCancel4.Enabled = False

            'Radiobutton increasebad or increasegood
            RadioIncreaseGood.Checked = True

            ' Together with RadioIncreaseGood above, this sets the default variance setup: an
            ' increase counts as good and cumulative totals are off.
            CheckCumulativeTotals.Checked = False

            'add styles of workbook to comboboxes:
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario1)
            ' The four scenario style names from My.Settings are added in the same order to each
            ' of the eight comboboxes, so index 0 to 3 means the same style in every box; items
            ' are appended, not replaced, and none is selected here.
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario4)

            CbxFront2.Items.Add(My.Settings.StyleActiveScenario1)
            CbxFront2.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront2.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront2.Items.Add(My.Settings.StyleActiveScenario4)

            CbxFront3.Items.Add(My.Settings.StyleActiveScenario1)
            CbxFront3.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront3.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront3.Items.Add(My.Settings.StyleActiveScenario4)

            CbxFront4.Items.Add(My.Settings.StyleActiveScenario1)
            CbxFront4.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront4.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront4.Items.Add(My.Settings.StyleActiveScenario4)


            CbxBack1.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack1.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack1.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack1.Items.Add(My.Settings.StyleActiveScenario4)

            CbxBack2.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack2.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack2.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack2.Items.Add(My.Settings.StyleActiveScenario4)

            CbxBack3.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack3.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack3.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack3.Items.Add(My.Settings.StyleActiveScenario4)

            CbxBack4.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack4.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack4.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack4.Items.Add(My.Settings.StyleActiveScenario4)
        Catch ex As Exception
            ' The exception is logged but not rethrown, so a failure partway through leaves the
            ' later defaults, such as the combobox items, unset.
            log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub

    'Handles the click event of the helpbutton. Disables the
    'helpbutton and shows a tooltip pic.
    Private Sub FrmChtCreatorVarianceWaterfall_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles MyBase.HelpButtonClicked
        Try
            ' Shows the tooltip on LblTooltip for 50000 ms. The text "1" is never drawn, because
            ' ToolTip1_Draw paints only background, border and picture, and a tooltip with empty
            ' text would not appear at all.
            ToolTip1.Show("1", LblTooltip, 50000)
            ' Cancelling the event stops WinForms from entering its default help mode after the
            ' click.
            e.Cancel = True
        Catch ex As Exception
            log.Error(ex, "Error in FrmChtCreatorVarianceWaterfall_HelpButtonClicked event")
        End Try
    End Sub
    ''' <summary>
    ''' Sizes the tooltip before it is shown: picture width and height plus 2 each, one pixel per
    ''' side for the border, so a 300 x 200 picture gives a 302 x 202 tooltip; picString holds the
    ''' width.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        Try
            ' The bitmap is disposed at the end of the Using block, since only its dimensions are
            ' needed.
            Using pic As Bitmap = My.Resources.ColumnTp1
                Dim picString, picHeight As Integer
                picString = pic.Width
                picHeight = pic.Height
                e.ToolTipSize = New Size(picString + 2, picHeight + 2)
            End Using
        Catch ex As Exception
            log.Error(ex, "Error in ToolTip1_Popup event")
        End Try
    End Sub

    Private Sub ToolTip1_Draw(sender As Object, e As DrawToolTipEventArgs) Handles ToolTip1.Draw
        ' Paints the background, then the border, then the picture at offset 1,1, so the picture
        ' sits inside the border and fills the size set in ToolTip1_Popup.
        Try
            'load pic from reesources
            Using pic As Image = My.Resources.ColumnTp1
                'draw the background of tooltip
                e.DrawBackground()
                'draw the border
                e.DrawBorder()
                'fill tooltip with picture
                e.Graphics.DrawImage(pic, 1, 1)
            End Using
        Catch ex As Exception
            log.Error(ex, "tooltip draw error")
        End Try
    End Sub

    ' This function Is called by pressing the buttonAdd of each row explicitly talking to a textbox to change its content 
    ' after inputting the range by the inputbox. In this function is also a test for valid input (one range below the data?),
    Private Function ClickEvents(textbox As TextBox, destination As Boolean) As Boolean

        ' Returns True only when the selection was refused and a message was shown. It returns
        ' False when the address was written, and also when anything threw, because the Catch is
        ' empty. Callers use True to skip their follow-up step.
        Dim xlApp As Excel.Application
        Dim xlWb As Excel.Workbook
        Dim xlWs As Excel.Worksheet
        Dim KeyCells As Excel.Range
        Dim myAreas As Excel.Areas = Nothing
        Dim MyColumns As Excel.Range = Nothing
        Dim MyRows As Excel.Range = Nothing
        ' The Excel objects start as Nothing, so the Finally block can release whatever was
        ' actually obtained when an early step throws.
        xlApp = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        xlWb = Nothing
        xlWs = Nothing
        KeyCells = Nothing
        Try
            xlWb = xlApp.ActiveWorkbook

            Dim Name = xlWb.Name

            ' Brings forward every Excel process whose main window title contains the workbook
            ' name after its last "/", so the input box opens over that window; a name without "/"
            ' is matched whole, because LastIndexOf returns -1 and Substring starts at 0.
            Dim procs() As Process = Process.GetProcessesByName("excel")
            For Each pro As Process In procs
                If pro.MainWindowTitle.Contains(Name.Substring(Name.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(pro.MainWindowHandle)
                End If
            Next

            ' The form is hidden during the selection so the user can click cells; the Finally
            ' block shows it again and moves focus to BtnCreate.
            Me.Visible = False

            ' Type:=8 makes Excel's InputBox return a Range, and the current textbox content is
            ' offered as the default. On cancel Excel returns False instead, the assignment to
            ' KeyCells fails, and the empty Catch leaves the textbox unchanged.
            If destination Then
                KeyCells = xlApp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE,
                                              textbox.Text, Type:=8)
            Else
                KeyCells = xlApp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE,
                                     textbox.Text, Type:=8)
            End If

            'Get the column number of the first cell of KeyCells
            'Even, if a range from the second or third column is selected completely

            xlWs = KeyCells.Worksheet
            ' xlWs comes from the picked range itself, so the address is qualified with the sheet
            ' the user selected, even if it is not the active sheet.
            myAreas = KeyCells.Areas
            ' Multi-area selections such as A1:A3,C1:C3 are refused for every caller before
            ' columns and rows are checked.
            If myAreas.Count > 1 Then
                ' This statement only gets executed if multiple ranges are selected or inputted
                MsgBox(VELBENO_Language.MsgTextBoxArea, vbInformation, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(myAreas)
                VELBENO_COM.Release(KeyCells)
                VELBENO_COM.Release(xlWs)
                VELBENO_COM.Release(xlWb)
                ' True tells the caller the range was refused; the Finally block still runs and
                ' restores the form.
                Return True
            End If
            MyColumns = KeyCells.Columns
            MyRows = KeyCells.Rows


            If destination Then
                ' The destination must be a single cell: more than one column or more than one row
                ' is refused, so B2:B5 with 4 rows fails.
                If MyColumns.Count > 1 Or MyRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(MyRows)
                    VELBENO_COM.Release(MyColumns)
                    VELBENO_COM.Release(myAreas)
                    VELBENO_COM.Release(KeyCells)
                    VELBENO_COM.Release(xlWs)
                    VELBENO_COM.Release(xlWb)
                    Return True
                End If

            Else
                ' A data range may be one row or one column of any length; it is refused only when
                ' both counts exceed 1. B2:B5 and B2:F2 pass, but B2:D5 with 3 columns and 4 rows
                ' fails.
                If MyColumns.Count > 1 And MyRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(MyRows)
                    VELBENO_COM.Release(MyColumns)
                    VELBENO_COM.Release(myAreas)
                    VELBENO_COM.Release(KeyCells)
                    VELBENO_COM.Release(xlWs)
                    VELBENO_COM.Release(xlWb)
                    Return True
                End If
            End If


            ' Writes an absolute A1 address qualified by the quoted sheet name, with any
            ' apostrophe in the name doubled: sheet Q1's Plan and B2:B5 give 'Q1''s
            ' Plan'!$B$2:$B$5. This is the only path that changes the textbox.
            textbox.Text = "'" & xlWs.Name.Replace("'", "''") & "'!" & KeyCells.Address(ReferenceStyle:=Excel.XlReferenceStyle.xlA1)
        Catch ex As Exception

        Finally
            ' Releases rows and columns before the range they came from, and the sheet and
            ' workbook last.
            VELBENO_COM.Release(MyRows)
            VELBENO_COM.Release(MyColumns)
            VELBENO_COM.Release(myAreas)
            VELBENO_COM.Release(KeyCells)
            VELBENO_COM.Release(xlWs)
            VELBENO_COM.Release(xlWb)
            ' Runs after success, after every refusal and after any exception, so the form never
            ' stays hidden after an input box.
            Me.Visible = True
            BtnCreate.Focus()
        End Try
        ' Reached after success or after a swallowed exception, such as a cancelled input box; the
        ' Return True paths leave earlier.
        Return False
    End Function


    Private Sub BtnFrontAdd1_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd1.Click
        Try
            ' True means the range was refused, so the lists are not refilled. Otherwise
            ' ListBoxFill gets all four front textboxes, including untouched or disabled rows, and
            ' it runs even after a cancelled input box with the text unchanged. The other three
            ' front buttons follow the same pattern.
            If ClickEvents(TxtFront1, False) = True Then Exit Sub
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            log.Error(ex, "Error in BtnFrontAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd2_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd2.Click
        Try
            If ClickEvents(TxtFront2, False) = True Then Exit Sub
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            log.Error(ex, "Error in BtnFrontAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd3_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd3.Click
        Try
            If ClickEvents(TxtFront3, False) = True Then Exit Sub
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            log.Error(ex, "Error in BtnFrontAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd4_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd4.Click
        Try
            If ClickEvents(TxtFront4, False) = True Then Exit Sub
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            log.Error(ex, "Error in BtnFrontAdd4_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd1_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd1.Click
        Try
            ' X-axis, back and destination buttons only write the address. They ignore the return
            ' value of ClickEvents, so no list is refilled and a refused range leaves the textbox
            ' as it was.
            ClickEvents(TxtXaxis1, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnAxisAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd2_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd2.Click
        Try
            ClickEvents(TxtXaxis2, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnAxisAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd3_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd3.Click
        Try
            ClickEvents(TxtXaxis3, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnAxisAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd4_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd4.Click
        Try
            ClickEvents(TxtXaxis4, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd1_Click(sender As Object, e As EventArgs) Handles BtnBackAdd1.Click
        Try
            ' Back-row ranges pass the same data-range checks as front rows but never trigger
            ' ListBoxFill.
            ClickEvents(TxtBack1, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnBackAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd2_Click(sender As Object, e As EventArgs) Handles BtnBackAdd2.Click
        Try
            ClickEvents(TxtBack2, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnBackAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd3_Click(sender As Object, e As EventArgs) Handles BtnBackAdd3.Click
        Try
            ClickEvents(TxtBack3, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnBackAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd4_Click(sender As Object, e As EventArgs) Handles BtnBackAdd4.Click
        Try
            ClickEvents(TxtBack4, False)
        Catch ex As Exception
            log.Error(ex, "Error in BtnBackAdd4_Click event")
        End Try
    End Sub

    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ' Only the destination passes True, which switches ClickEvents to its destination
            ' prompt and its single-cell rule.
            ClickEvents(TxtDest, True)
        Catch ex As Exception
            log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

End Class
