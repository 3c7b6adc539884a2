' Runs a multi-step chart wizard form inside an Excel add-in. The constructor fixes the starting
' layout first. It shifts checkboxes by a DPI-based offset, rescales all controls, moves every
' step panel and the Create button off-screen, and sets fixed panel and form sizes. It then
' disables every optional series, marker, axis and pivot control except the first of each set,
' loads the same four saved style names into every format combo box, and lists the workbook's
' pivot tables. The Add buttons share ClickEvents, which hides the form while the user picks a
' range in Excel, checks its shape, and writes a sheet-qualified address back into the chosen
' textbox.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo

Partial Public Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scale factor returned by DPI_check for this form's graphics; the code below treats 1.0 as
    ''' standard scaling and derives offsets from how far it departs from that value.
    ''' </summary>
    Dim DPI As Single = DPI_check(Me.CreateGraphics) 'DPI scaling value
    Dim currentStep As Integer = 0
    Dim ptStart As Point = New Point(220, 105)
    ''' <summary>
    ''' Parking spot for controls that must not be visible; since the form is 1000 pixels wide,
    ''' including its border, x = 1000 lies past the right edge of the client area.
    ''' </summary>
    Dim ptRest As Point = New Point(1000, 500)
    ''' <summary>
    ''' Fixed pixel position; it is assigned after LoopDPIThroughControls runs, so it is not
    ''' rescaled by that call.
    ''' </summary>
    Dim ptNextBtnStart As Point = New Point(722, 547) 'Start location of the next button
    ''' <summary>
    ''' Grey used for the Back button's normal, hover and pressed states, so a disabled button gives
    ''' no visual feedback when pointed at or clicked.
    ''' </summary>
    Dim BtnBackColorDisabled As System.Drawing.Color = Color.FromArgb(210, 210, 210)
    ''' <summary>
    ''' Green shades for an enabled button, getting darker from normal to hover to pressed.
    ''' </summary>
    Dim BtnBackColorEnabledMain As System.Drawing.Color = Color.FromArgb(56, 114, 70)
    Dim BtnBackColorEnabledOver As System.Drawing.Color = Color.FromArgb(43, 92, 55)
    Dim BtnBackColorEnabledDown As System.Drawing.Color = Color.FromArgb(33, 74, 47)
    ''' <summary>
    ''' Both fonts are built once per form instance through DPI_SetFont, using the DPI value read
    ''' just above.
    ''' </summary>
    Dim LabelFontDisabled As Font = DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Dim LabelFontActive As Font = DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)
    Dim currentLine As Integer = 1
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Dim diffDpi As Double = (1.0F - DPI) * 10 'Instance to define any difference in the standard DPI value
        ' Checkbox positions
        CheckPosition(CheckLine12)
        ' Each CheckPosition call moves one checkbox from its designer position by the DPI offset;
        ' all of these run before the general rescale at the end of this list.
        CheckPosition(CheckLine13)
        CheckPosition(CheckLine14)

        CheckPosition(CheckLine21)
        CheckPosition(CheckLine22)
        CheckPosition(CheckLine23)
        CheckPosition(CheckLine24)

        CheckPosition(CheckLine31)
        CheckPosition(CheckLine32)
        CheckPosition(CheckLine33)
        CheckPosition(CheckLine34)

        CheckPosition(CheckLine41)
        CheckPosition(CheckLine42)
        CheckPosition(CheckLine43)
        CheckPosition(CheckLine44)

        CheckPosition(CheckLine51)
        CheckPosition(CheckLine52)
        CheckPosition(CheckLine53)
        CheckPosition(CheckLine54)

        CheckPosition(CheckLine61)
        CheckPosition(CheckLine62)
        CheckPosition(CheckLine63)
        CheckPosition(CheckLine64)

        CheckPosition(CheckMarkers11)
        CheckPosition(CheckMarkers12)
        CheckPosition(CheckMarkers13)
        CheckPosition(CheckMarkers14)

        CheckPosition(CheckMarkers21)
        CheckPosition(CheckMarkers22)
        CheckPosition(CheckMarkers23)
        CheckPosition(CheckMarkers24)

        CheckPosition(CheckMarkers31)
        CheckPosition(CheckMarkers32)
        CheckPosition(CheckMarkers33)
        CheckPosition(CheckMarkers34)

        CheckPosition(CheckMarkers41)
        CheckPosition(CheckMarkers42)
        CheckPosition(CheckMarkers43)
        CheckPosition(CheckMarkers44)

        CheckPosition(CheckMarkers51)
        CheckPosition(CheckMarkers52)
        CheckPosition(CheckMarkers53)
        CheckPosition(CheckMarkers54)

        CheckPosition(CheckMarkers61)
        CheckPosition(CheckMarkers62)
        CheckPosition(CheckMarkers63)
        CheckPosition(CheckMarkers64)

        CheckPosition(CheckAxis1)
        CheckPosition(CheckAxis2)
        CheckPosition(CheckAxis3)
        CheckPosition(CheckAxis4)

        ' Pivot section
        CheckPosition(CheckPivotLine2)
        ' Pivot-section checkboxes receive the same offset as the chart-series checkboxes above.
        CheckPosition(CheckPivotLine3)
        CheckPosition(CheckPivotLine4)
        CheckPosition(CheckPivotLine5)
        CheckPosition(CheckPivotLine6)

        CheckPosition(CheckPivotMarkers1)
        CheckPosition(CheckPivotMarkers2)
        CheckPosition(CheckPivotMarkers3)
        CheckPosition(CheckPivotMarkers4)
        CheckPosition(CheckPivotMarkers5)
        CheckPosition(CheckPivotMarkers6)

        CheckPosition(CheckAxisPivot)
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckSmartSort)

        ' Runs after the checkbox offsets, so they are rescaled along with everything else; the
        ' explicit locations and sizes set below come later and so keep their fixed pixel values.
        LoopDPIThroughControls(Me) 'Rescale and reposition layout of controls based on DPI value

        ' Any failure during setup is logged by the Catch below, and the rest of setup is skipped,
        ' but the form is still constructed.
        Try
            ' The wizard starts on its first step, so Back is disabled and greyed in every state
            ' while only Next is shown.
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            ' Create and every step panel are moved to the off-screen parking point; showing a
            ' step means moving its panel back into view.
            BtnCreate.Location = ptRest
            PanelStep1.Location = ptRest
            PanelStep2_1.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep21_2.Location = ptRest
            PanelStep21_3.Location = ptRest
            PanelStep21_4.Location = ptRest
            PanelStep21_5.Location = ptRest
            PanelStep21_6.Location = ptRest
            PanelStep3_1.Location = ptRest
            PanelStep4.Location = ptRest
            ' Each step panel gets the same fixed 740 by 440 size, whatever the DPI.
            PanelStep1.Size = New System.Drawing.Size(740, 440)
            PanelStep2_1.Size = New System.Drawing.Size(740, 440)
            PanelStep2_2.Size = New System.Drawing.Size(740, 440)
            PanelStep21_1.Size = New System.Drawing.Size(740, 440)
            PanelStep21_2.Size = New System.Drawing.Size(740, 440)
            PanelStep21_3.Size = New System.Drawing.Size(740, 440)
            PanelStep21_4.Size = New System.Drawing.Size(740, 440)
            PanelStep21_5.Size = New System.Drawing.Size(740, 440)
            PanelStep21_6.Size = New System.Drawing.Size(740, 440)
            PanelStep3_1.Size = New System.Drawing.Size(740, 440)
            PanelStep4.Size = New System.Drawing.Size(740, 440)
            ' Rescale the userform based on the DPI value
            Dim dpiCalcVal As Double = 1.0
            ' Size of the userform
            If DPI <> 1.0F Then
                ' Height shrinks as DPI grows. For DPI 1.25: 1 + (1 - 1.25) / 10 = 0.975, and
                ' CInt(650 * 0.975) = CInt(633.75) = 634. For DPI 1.5 the factor is 0.95, and
                ' 617.5 rounds to even, giving 618. Width stays 1000.
                dpiCalcVal = 1.0F + (1.0F - DPI) / 10
            End If
            Me.Size = New Drawing.Size(1000, CInt(650 * dpiCalcVal))

            CheckLine12.Checked = False
            CheckLine13.Checked = False
            CheckLine14.Checked = False

            TxtLine12.Enabled = False
            TxtLine13.Enabled = False
            TxtLine14.Enabled = False

            BtnLineAdd12.Enabled = False
            BtnLineAdd13.Enabled = False
            BtnLineAdd14.Enabled = False

            BtnLineCancel12.Enabled = False
            BtnLineCancel13.Enabled = False
            BtnLineCancel14.Enabled = False

            CbxFormatLine12.Enabled = False
            CbxFormatLine13.Enabled = False
            CbxFormatLine14.Enabled = False

            CheckMarkers11.Checked = True
            CbxFormatMarkers12.Enabled = False
            CbxFormatMarkers13.Enabled = False
            CbxFormatMarkers14.Enabled = False

            ' Groups 2 to 6 start fully inactive: all four lines are unchecked and every related
            ' textbox, button and combo is disabled.
            CheckLine21.Checked = False
            CheckLine22.Checked = False
            CheckLine23.Checked = False
            CheckLine24.Checked = False

            TxtLine21.Enabled = False
            TxtLine22.Enabled = False
            TxtLine23.Enabled = False
            TxtLine24.Enabled = False

            BtnLineAdd21.Enabled = False
            BtnLineAdd22.Enabled = False
            BtnLineAdd23.Enabled = False
            BtnLineAdd24.Enabled = False

            BtnLineCancel21.Enabled = False
            BtnLineCancel22.Enabled = False
            BtnLineCancel23.Enabled = False
            BtnLineCancel24.Enabled = False

            CbxFormatLine21.Enabled = False
            CbxFormatLine22.Enabled = False
            CbxFormatLine23.Enabled = False
            CbxFormatLine24.Enabled = False

            CbxFormatMarkers21.Enabled = False
            CbxFormatMarkers22.Enabled = False
            CbxFormatMarkers23.Enabled = False
            CbxFormatMarkers24.Enabled = False

            CheckLine31.Checked = False
            CheckLine32.Checked = False
            CheckLine33.Checked = False
            CheckLine34.Checked = False

            TxtLine31.Enabled = False
            TxtLine32.Enabled = False
            TxtLine33.Enabled = False
            TxtLine34.Enabled = False

            BtnLineAdd31.Enabled = False
            BtnLineAdd32.Enabled = False
            BtnLineAdd33.Enabled = False
            BtnLineAdd34.Enabled = False

            BtnLineCancel31.Enabled = False
            BtnLineCancel32.Enabled = False
            BtnLineCancel33.Enabled = False
            BtnLineCancel34.Enabled = False

            CbxFormatLine31.Enabled = False
            CbxFormatLine32.Enabled = False
            CbxFormatLine33.Enabled = False
            CbxFormatLine34.Enabled = False

            CbxFormatMarkers31.Enabled = False
            CbxFormatMarkers32.Enabled = False
            CbxFormatMarkers33.Enabled = False
            CbxFormatMarkers34.Enabled = False

            CheckLine41.Checked = False
            CheckLine42.Checked = False
            CheckLine43.Checked = False
            CheckLine44.Checked = False

            TxtLine41.Enabled = False
            TxtLine42.Enabled = False
            TxtLine43.Enabled = False
            TxtLine44.Enabled = False

            BtnLineAdd41.Enabled = False
            BtnLineAdd42.Enabled = False
            BtnLineAdd43.Enabled = False
            BtnLineAdd44.Enabled = False

            BtnLineCancel41.Enabled = False
            BtnLineCancel42.Enabled = False
            BtnLineCancel43.Enabled = False
            BtnLineCancel44.Enabled = False

            CbxFormatLine41.Enabled = False
            CbxFormatLine42.Enabled = False
            CbxFormatLine43.Enabled = False
            CbxFormatLine44.Enabled = False

            CbxFormatMarkers41.Enabled = False
            CbxFormatMarkers42.Enabled = False
            CbxFormatMarkers43.Enabled = False
            CbxFormatMarkers44.Enabled = False

            CheckLine51.Checked = False
            CheckLine52.Checked = False
            CheckLine53.Checked = False
            CheckLine54.Checked = False

            TxtLine51.Enabled = False
            TxtLine52.Enabled = False
            TxtLine53.Enabled = False
            TxtLine54.Enabled = False

            BtnLineAdd51.Enabled = False
            BtnLineAdd52.Enabled = False
            BtnLineAdd53.Enabled = False
            BtnLineAdd54.Enabled = False

            BtnLineCancel51.Enabled = False
            BtnLineCancel52.Enabled = False
            BtnLineCancel53.Enabled = False
            BtnLineCancel54.Enabled = False

            CbxFormatLine51.Enabled = False
            CbxFormatLine52.Enabled = False
            CbxFormatLine53.Enabled = False
            CbxFormatLine54.Enabled = False

            CbxFormatMarkers51.Enabled = False
            CbxFormatMarkers52.Enabled = False
            CbxFormatMarkers53.Enabled = False
            CbxFormatMarkers54.Enabled = False

            CheckLine61.Checked = False
            CheckLine62.Checked = False
            CheckLine63.Checked = False
            CheckLine64.Checked = False

            TxtLine61.Enabled = False
            TxtLine62.Enabled = False
            TxtLine63.Enabled = False
            TxtLine64.Enabled = False

            BtnLineAdd61.Enabled = False
            BtnLineAdd62.Enabled = False
            BtnLineAdd63.Enabled = False
            BtnLineAdd64.Enabled = False

            BtnLineCancel61.Enabled = False
            BtnLineCancel62.Enabled = False
            BtnLineCancel63.Enabled = False
            BtnLineCancel64.Enabled = False

            CbxFormatLine61.Enabled = False
            CbxFormatLine62.Enabled = False
            CbxFormatLine63.Enabled = False
            CbxFormatLine64.Enabled = False

            CbxFormatMarkers61.Enabled = False
            CbxFormatMarkers62.Enabled = False
            CbxFormatMarkers63.Enabled = False
            CbxFormatMarkers64.Enabled = False

            ' Every marker checkbox except CheckMarkers11 starts disabled.
            CheckMarkers12.Enabled = False
            CheckMarkers13.Enabled = False
            CheckMarkers14.Enabled = False

            CheckMarkers21.Enabled = False
            CheckMarkers22.Enabled = False
            CheckMarkers23.Enabled = False
            CheckMarkers24.Enabled = False

            CheckMarkers31.Enabled = False
            CheckMarkers32.Enabled = False
            CheckMarkers33.Enabled = False
            CheckMarkers34.Enabled = False

            CheckMarkers41.Enabled = False
            CheckMarkers42.Enabled = False
            CheckMarkers43.Enabled = False
            CheckMarkers44.Enabled = False

            CheckMarkers51.Enabled = False
            CheckMarkers52.Enabled = False
            CheckMarkers53.Enabled = False
            CheckMarkers54.Enabled = False

            CheckMarkers61.Enabled = False
            CheckMarkers62.Enabled = False
            CheckMarkers63.Enabled = False
            CheckMarkers64.Enabled = False

            ' All four X-axis range inputs and their buttons start disabled; the CheckAxis
            ' checkboxes themselves stay enabled.
            TxtXaxis1.Enabled = False
            TxtXaxis2.Enabled = False
            TxtXaxis3.Enabled = False
            TxtXaxis4.Enabled = False

            BtnAxisAdd1.Enabled = False
            BtnAxisAdd2.Enabled = False
            BtnAxisAdd3.Enabled = False
            BtnAxisAdd4.Enabled = False

            BtnAxisCancel1.Enabled = False
            BtnAxisCancel2.Enabled = False
            BtnAxisCancel3.Enabled = False
            BtnAxisCancel4.Enabled = False

            ' Only the first pivot data row is usable at start; rows 2 to 6 have their name and
            ' format combos disabled.
            CbxDataPivotName2.Enabled = False
            CbxDataPivotName3.Enabled = False
            CbxDataPivotName4.Enabled = False
            CbxDataPivotName5.Enabled = False
            CbxDataPivotName6.Enabled = False

            CbxDataPivotFormat2.Enabled = False
            CbxDataPivotFormat3.Enabled = False
            CbxDataPivotFormat4.Enabled = False
            CbxDataPivotFormat5.Enabled = False
            CbxDataPivotFormat6.Enabled = False

            CheckPivotMarkers1.Enabled = True
            CheckPivotMarkers1.Checked = True
            CbxPivotMarkersFormat1.Enabled = True
            CheckPivotMarkers2.Enabled = False
            CheckPivotMarkers3.Enabled = False
            CheckPivotMarkers4.Enabled = False
            CheckPivotMarkers5.Enabled = False
            CheckPivotMarkers6.Enabled = False

            CbxPivotMarkersFormat2.Enabled = False
            CbxPivotMarkersFormat3.Enabled = False
            CbxPivotMarkersFormat4.Enabled = False
            CbxPivotMarkersFormat5.Enabled = False
            CbxPivotMarkersFormat6.Enabled = False

            ' The three pivot option checkboxes start disabled.
            CheckAxisPivot.Enabled = False
            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False

            ' Add styles to formats
            CbxFormats(CbxFormatLine11)
            ' Every format combo receives the same four entries in the same order. Because nothing
            ' clears the list first, running CbxFormats twice on one combo would duplicate its
            ' items.
            CbxFormats(CbxFormatLine12)
            CbxFormats(CbxFormatLine13)
            CbxFormats(CbxFormatLine14)
            CbxFormats(CbxFormatLine21)
            CbxFormats(CbxFormatLine22)
            CbxFormats(CbxFormatLine23)
            CbxFormats(CbxFormatLine24)
            CbxFormats(CbxFormatLine31)
            CbxFormats(CbxFormatLine32)
            CbxFormats(CbxFormatLine33)
            CbxFormats(CbxFormatLine34)
            CbxFormats(CbxFormatLine41)
            CbxFormats(CbxFormatLine42)
            CbxFormats(CbxFormatLine43)
            CbxFormats(CbxFormatLine44)
            CbxFormats(CbxFormatLine51)
            CbxFormats(CbxFormatLine52)
            CbxFormats(CbxFormatLine53)
            CbxFormats(CbxFormatLine54)
            CbxFormats(CbxFormatLine61)
            CbxFormats(CbxFormatLine62)
            CbxFormats(CbxFormatLine63)
            CbxFormats(CbxFormatLine64)
            CbxFormats(CbxFormatMarkers11)
            CbxFormats(CbxFormatMarkers12)
            CbxFormats(CbxFormatMarkers13)
            CbxFormats(CbxFormatMarkers14)
            CbxFormats(CbxFormatMarkers21)
            CbxFormats(CbxFormatMarkers22)
            CbxFormats(CbxFormatMarkers23)
            CbxFormats(CbxFormatMarkers24)
            CbxFormats(CbxFormatMarkers31)
            CbxFormats(CbxFormatMarkers32)
            CbxFormats(CbxFormatMarkers33)
            CbxFormats(CbxFormatMarkers34)
            CbxFormats(CbxFormatMarkers41)
            CbxFormats(CbxFormatMarkers42)
            CbxFormats(CbxFormatMarkers43)
            CbxFormats(CbxFormatMarkers44)
            CbxFormats(CbxFormatMarkers51)
            CbxFormats(CbxFormatMarkers52)
            CbxFormats(CbxFormatMarkers53)
            CbxFormats(CbxFormatMarkers54)
            CbxFormats(CbxFormatMarkers61)
            CbxFormats(CbxFormatMarkers62)
            CbxFormats(CbxFormatMarkers63)
            CbxFormats(CbxFormatMarkers64)
            CbxFormats(CbxDataPivotFormat1)
            CbxFormats(CbxDataPivotFormat2)
            CbxFormats(CbxDataPivotFormat3)
            CbxFormats(CbxDataPivotFormat4)
            CbxFormats(CbxDataPivotFormat5)
            CbxFormats(CbxDataPivotFormat6)
            CbxFormats(CbxPivotMarkersFormat1)
            CbxFormats(CbxPivotMarkersFormat2)
            CbxFormats(CbxPivotMarkersFormat3)
            CbxFormats(CbxPivotMarkersFormat4)
            CbxFormats(CbxPivotMarkersFormat5)
            CbxFormats(CbxPivotMarkersFormat6)

            ' Add pivottable objects
            Dim itemspivot As New List(Of String)
            ' The list created just above is replaced by the one returned here; if that value were
            ' Nothing, Count would throw and the Catch would log it.
            itemspivot = GetPivotTableNames()
            Dim pivotCount As Integer = itemspivot.Count
            ' The 1-based loop reads index i2 - 1, so items are added in list order; an empty list
            ' adds nothing and leaves the combo empty.
            For i2 As Integer = 1 To pivotCount
                CbxDataPivotName.Items.Add(itemspivot(i2 - 1))
            Next
        Catch ex As Exception
            ' The error is logged and not rethrown, so the form opens in whatever state setup
            ' reached.
            Log.Error(ex, "Error in userform initialization event")
        End Try

    End Sub

    ''' <summary>
    ''' Offsets a checkbox by (1 - DPI) * 10 horizontally and half that vertically. At DPI 1.25,
    ''' diffDpi = -2.5, so Left 100 becomes 102.5, stored as 102 by round-half-to-even, and Top 100
    ''' becomes 101.25, stored as 101. DPI 1.0 leaves it in place, and DPI below 1 moves it left and
    ''' up.
    ''' </summary>
    Private Sub CheckPosition(ByVal check As CheckBox)
        ' Position calculation for the checkbox
        Dim diffDpi As Double = (1.0F - DPI) * 10 ' Calculate any difference in DPI
        check.Left = check.Left - diffDpi
        check.Top = check.Top - diffDpi / 2
    End Sub

    ''' <summary>
    ''' Adds the four style names saved in My.Settings in scenario order, so item indexes 0 to 3
    ''' match scenarios 1 to 4.
    ''' </summary>
    Private Sub CbxFormats(ByVal cbx As ComboBox)
        ' Fill combobox with the custom styles
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)
    End Sub

    ''' <summary>
    ''' Lets the user pick a range in Excel and stores its address in textbox. Passing destination =
    ''' True requires a single cell; passing False allows one row or one column. It returns True
    ''' only when a selection was rejected with a message. It returns False after success, after a
    ''' cancelled input box, or after any error, and the callers shown here ignore the result.
    ''' </summary>
    Private Function ClickEvents(ByVal textbox As TextBox, ByVal destination As Boolean) As Boolean
        ' Reusable function to call from all range dialog box buttons
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        ' Each COM reference starts as Nothing, so the Finally block can pass every one of them to
        ' Release whether or not it was ever assigned.
        Dim xlWorkbook As Excel.Workbook = Nothing
        Dim xlWorksheet As Excel.Worksheet = Nothing
        Dim rngRange As Excel.Range = Nothing
        Dim rngAreas As Excel.Areas = Nothing
        Dim rngColumns As Excel.Range = Nothing
        Dim rngRows As Excel.Range = Nothing
        Try
            ' Focus to Excel application
            xlWorkbook = xlApp.ActiveWorkbook
            ' With no workbook open, ActiveWorkbook gives Nothing and .Name throws; the empty
            ' Catch swallows it, and Finally still makes the form visible again.
            Dim activeWorkbookName As String = xlWorkbook.Name
            Dim FoundProcess() As Process = Process.GetProcessesByName("excel")
            For Each P As Process In FoundProcess
                ' Brings to the front any Excel process whose main window title contains the
                ' workbook name. For "Report.xlsx", LastIndexOf("/") is -1, so Substring(0) keeps
                ' the whole name; only text after a final slash would be trimmed.
                If P.MainWindowTitle.Contains(activeWorkbookName.Substring(activeWorkbookName.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(P.MainWindowHandle)
                End If
            Next P

            ' The form is hidden so the user can click in the sheet; Finally always shows it
            ' again.
            Me.Visible = False 'Hide userform during user input selection
            ' Select different popup dialog box if the input is for a destination cell
            ' Otherwise it is a regular range/named range with multiple cells
            If destination Then
                ' Type:=8 makes Excel's InputBox return a Range, with the current textbox text
                ' filled in as the default. If the user cancels, it returns False, so assigning it
                ' to a Range throws and control goes to the empty Catch, leaving the textbox
                ' unchanged.
                rngRange = xlApp.InputBox(Prompt:=msgColumnInputBoxDest, Title:=msgBoxTITLE, Default:=textbox.Text, Type:=8)
            Else
                rngRange = xlApp.InputBox(Prompt:=msgColumnInputBox, Title:=msgBoxTITLE, Default:=textbox.Text, Type:=8)
            End If
            xlWorksheet = rngRange.Worksheet
            rngAreas = rngRange.Areas
            ' If the user selection contains more than one area, bring up a message box
            If rngAreas.Count > 1 Then
                MsgBox(msgTextBoxArea, MsgBoxStyle.Information, msgBoxTITLE)
                ' Finally still runs after this Return, so these objects are passed to Release
                ' again and the form is shown again.
                Release(rngAreas)
                Release(rngRange)
                Release(xlWorksheet)
                Release(xlWorkbook)
                Return True
            End If
            rngColumns = rngRange.Columns
            rngRows = rngRange.Rows
            ' If destination is selected and if the count of cells in columns or rows is more than 1, bring up messagebox
            ' Unless both the columns and rows are selected, it should never allow more than 1 row and more than 1 column
            If destination Then
                ' A destination must be a single cell. B2 has 1 column and 1 row and passes, while
                ' B2:C2 has 2 columns and is rejected.
                If rngColumns.Count > 1 Or rngRows.Count > 1 Then
                    MsgBox(msgDestBox, MsgBoxStyle.Information, msgBoxTITLE)
                    Release(rngRows)
                    Release(rngColumns)
                    Release(rngAreas)
                    Release(rngRange)
                    Release(xlWorksheet)
                    Release(xlWorkbook)
                    Return True
                End If
            Else
                ' Otherwise the range must be one row or one column. A1:A10 (1 column, 10 rows)
                ' and the whole column A:A pass, while A1:B10 fails both tests and is rejected.
                If rngColumns.Count > 1 And rngRows.Count > 1 Then
                    MsgBox(msgTextBoxColRow, MsgBoxStyle.Information, msgBoxTITLE)
                    Release(rngRows)
                    Release(rngColumns)
                    Release(rngAreas)
                    Release(rngRange)
                    Release(xlWorksheet)
                    Release(xlWorkbook)
                    Return True
                End If
            End If

            ' Builds a sheet-qualified reference, quoting the sheet name and doubling any
            ' apostrophes in it. A sheet named Team's Data with A1:A10 selected gives 'Team''s
            ' Data'!$A$1:$A$10, because Address returns absolute references by default. The
            ' workbook name is not included.
            textbox.Text = "'" & xlWorksheet.Name.Replace("'", "''") & "'!" & rngRange.Address
        Catch
        Finally
            ' This block runs on every path (success, rejection or exception), releasing the COM
            ' objects, showing the form again and moving focus to Create.
            Release(rngRows)
            Release(rngColumns)
            Release(rngAreas)
            Release(rngRange)
            Release(xlWorksheet)
            Release(xlWorkbook)
            Me.Visible = True 'Show the userform again
            BtnCreate.Focus()
        End Try
        ' Reached after a successful pick and after any exception caught above.
        Return False
    End Function

    ''' <summary>
    ''' Each series-line Add button sends its own textbox to ClickEvents as a non-destination range,
    ''' so the selection must be a single row or column.
    ''' </summary>
    Private Sub BtnLineAdd11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLineAdd11.Click
        Try
            ClickEvents(TxtLine11, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd11_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLineAdd12.Click
        Try
            ClickEvents(TxtLine12, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd12_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLineAdd13.Click
        Try
            ClickEvents(TxtLine13, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd13_Click event")
        End Try
    End Sub

    Private Sub BtnLineAdd14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLineAdd14.Click
        Try
            ClickEvents(TxtLine14, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd14_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis Add buttons use the same non-destination rule as the series lines, so an axis range
    ''' must also lie in a single row or column.
    ''' </summary>
    Private Sub BtnAxisAdd1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAxisAdd1.Click
        Try
            ClickEvents(TxtXaxis1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAxisAdd2.Click
        Try
            ClickEvents(TxtXaxis2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAxisAdd3.Click
        Try
            ClickEvents(TxtXaxis3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd3_Click event")
        End Try
    End Sub

End Class
