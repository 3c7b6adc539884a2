' Sets up a wizard form and gives it one shared way to pick a cell range in Excel. Field
' initializers run first, so the DPI factor, parking points, colors and fonts exist when the
' constructor starts. The constructor shifts check boxes by that factor, parks the step panels
' off-screen, disables most line, axis and pivot inputs, fills format combo boxes with four saved
' styles and lists pivot table names. Each Add button handler hands its text box to ClickEvents,
' which hides the form, takes a range from Excel's input box, checks its shape and writes a
' sheet-qualified address back.
Imports System.Data.SQLite
Imports System.Threading.Thread
Imports Excel = Microsoft.Office.Interop.Excel

' This code is shared with other files, therefore it creates a namespace
Partial Public Class FrmChtCreatorLineWIZ
    Inherits System.Windows.Forms.Form

    'global variables
    Dim DPI As Single = DPI_check(Me.CreateGraphics)
    '
    Dim currentStep As Integer = 0                          'keep track of the current step in the UserForm
    Dim ptStart As Point = New Point(220, 105)              'starting point of the panels
    ''' <summary>
    ''' With the form set to 1000 pixels wide in the constructor, x = 1000 puts a parked control's
    ''' left edge at or past the form's right side, so it is out of view; every control moved here
    ''' shares this one point.
    ''' </summary>
    Dim ptRest As Point = New Point(1000, 500)              'location to park unused panels outside of the visible area of the UserForm
    Dim ptNextBtnStart As Point = New Point(722, 547)       'starting point of the BtnNext button
    'color definitions for the buttons
    Dim BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    ''' <summary>
    ''' The three enabled shades darken step by step from normal to mouse-over to pressed. In the
    ''' constructor the disabled grey is used for all three states, so a disabled button does not
    ''' change shade.
    ''' </summary>
    Dim BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Dim BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Dim BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)

    'color definitions for the labels in the WizTrack panel
    Dim LabelFontDisabled As Font = DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so DPI, computed
    ''' from a Graphics object of this form, is already set when both fonts are built; these font
    ''' fields must stay declared below DPI.
    ''' </summary>
    Dim LabelFontActive As Font = DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)

    'keep track of the currently added line
    Dim currentLine As Integer = 1

#Region "Initialization and preparation"
    ''' <summary>Initializes a new instance of the <see cref="FrmChtCreatorLineWIZ"/> class.</summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Dim DPI_10 As Double = (1 - DPI) * 10

        'create a function to align the checkobjects
        CheckPosition(CheckLine12)
        ' CheckPosition moves a box every time it is called, so each check box appears once across
        ' these lists; a second call would shift it twice. With DPI at 1 nothing moves.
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

        CheckPosition(CheckPivotLine2)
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

        ' A check box added to the form is only shifted if it gets its own call in these lists.
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckSmartSort)

        ' This call and the CheckPosition calls sit outside the Try below, so an exception from
        ' them reaches the code creating the form instead of being logged.
        LoopDPIThroughControls(Me)

        ' An exception anywhere in this block skips every later setup step, such as filling the
        ' combo boxes and the pivot list, and is only logged, so the form can still open partly
        ' set up.
        Try

            'Set the initial state of the UserForm when it get's loaded

            'set the evnets to the starting step
            BtnBack.Enabled = False
            ' Using the disabled grey for mouse-over and mouse-down too keeps the flat Back button
            ' from reacting under the pointer on the first step, where it is disabled.
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
            BtnNext.Visible = True
            ' Next sits at its start point while Create is hidden and parked at ptRest, so on the
            ' first step only Next is in view.
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            ' Every step panel is parked at the same off-screen point; bringing a step into view
            ' means moving its panel to a visible location, and parked panels overlapping each
            ' other does not matter because none of them is seen.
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

            ' All step panels get the same 740 by 440 size, so any panel moved into view fills the
            ' same area; placed at ptStart (220, 105) it ends at (960, 545), just above BtnNext at
            ' y = 547.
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

            Dim newFormHeightMultiplier As Double = 1
            ' The height shrinks by a tenth of how far DPI exceeds 1: with DPI 1.25 the multiplier
            ' is 1 + (1 - 1.25) / 10 = 0.975 and the height 650 × 0.975 = 633.75, which the
            ' Integer height rounds to 634. With DPI below 1 the form grows instead; the width
            ' stays 1000.
            If DPI <> 1 Then newFormHeightMultiplier = 1 + (1 - DPI) / 10
            Me.Size = New System.Drawing.Size(1000, 650 * newFormHeightMultiplier)

            'uncheck every checkbox, disable every textbox and subsequent buttons
            'Line 1-2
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
            'Line 1 Cat
            CheckMarkers11.Checked = True

            CbxFormatMarkers12.Enabled = False
            CbxFormatMarkers13.Enabled = False
            CbxFormatMarkers14.Enabled = False

            'Line 2
            'Line 2-3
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
            'Line 2 Cat
            CbxFormatMarkers21.Enabled = False
            CbxFormatMarkers22.Enabled = False
            CbxFormatMarkers23.Enabled = False
            CbxFormatMarkers24.Enabled = False
            'Line 3
            'Line 3-4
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
            'Line 3 Cat
            CbxFormatMarkers31.Enabled = False
            CbxFormatMarkers32.Enabled = False
            CbxFormatMarkers33.Enabled = False
            CbxFormatMarkers34.Enabled = False
            'Line 4
            'Line 4-5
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
            'Line 4 Cat
            CbxFormatMarkers41.Enabled = False
            CbxFormatMarkers42.Enabled = False
            CbxFormatMarkers43.Enabled = False
            CbxFormatMarkers44.Enabled = False
            'Line 5
            'Line 5-6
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
            'Line 5 Cat
            CbxFormatMarkers51.Enabled = False
            CbxFormatMarkers52.Enabled = False
            CbxFormatMarkers53.Enabled = False
            CbxFormatMarkers54.Enabled = False
            'Line 6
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
            'Line 6 Cat
            CbxFormatMarkers61.Enabled = False
            CbxFormatMarkers62.Enabled = False
            CbxFormatMarkers63.Enabled = False
            CbxFormatMarkers64.Enabled = False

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

            'Step 2.1.2

            TxtXaxis1.Enabled = False
            ' Unlike the line inputs, all four x-axis text boxes and their Add and Cancel buttons
            ' start disabled, including the first.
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

            'all other datapivot names are null
            CbxDataPivotName2.Enabled = False
            ' The plain CbxDataPivotName box, which receives the pivot table names at the end of
            ' this block, and CbxDataPivotFormat1 stay as designed; the name and format boxes for
            ' series 2 to 6 start disabled.
            CbxDataPivotName3.Enabled = False
            CbxDataPivotName4.Enabled = False
            CbxDataPivotName5.Enabled = False
            CbxDataPivotName6.Enabled = False
            'all datapivot formats except the main one are disabled
            CbxDataPivotFormat2.Enabled = False
            CbxDataPivotFormat3.Enabled = False
            CbxDataPivotFormat4.Enabled = False
            CbxDataPivotFormat5.Enabled = False
            CbxDataPivotFormat6.Enabled = False
            'markers16 and markers checbox for each line is disabled and format selection combo boxes too
            'the main checkbox is checked
            CheckPivotMarkers1.Enabled = True
            CheckPivotMarkers1.Checked = True
            'the main markers cbx is enabled
            CbxPivotMarkersFormat1.Enabled = True

            'all others are disabled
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

            CheckAxisPivot.Enabled = False

            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False


            'Cbx Format DB
            CbxFormats(CbxFormatLine11)
            ' CbxFormats only appends, so each combo box must pass through it exactly once; a
            ' second call would list every style twice.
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
            'Cbx Format Markers Adds items to the Marker format Cbx list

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


            ' The pivot series format and markers format boxes get the same four entries, so one
            ' item index names the same style across line, markers and pivot inputs.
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

            Dim pivotTableNames As New List(Of String)
            pivotTableNames = GetPivotTableNames()
            ' The loop counts from 1 and reads index counter - 1, visiting items 0 to Count - 1 in
            ' order; with no pivot tables Count is 0, the loop body never runs and the combo box
            ' stays empty.
            For counter As Integer = 1 To pivotTableNames.Count
                CbxDataPivotName.Items.Add(pivotTableNames(counter - 1))
            Next

        Catch ex As Exception
            ' The exception is logged and not rethrown, so construction still completes.
            Log.Error(ex, "Error in userform initialization event")
        End Try

    End Sub

#Region "Helper Functions"
    ''' <summary>
    ''' Shifts a check box by the offset (1 - DPI) * 10: left by the full amount and up by half of
    ''' it. With DPI 1.25 the offset is -2.5, so a box at Left 100, Top 50 moves to 102.5 and 51.25,
    ''' stored as 102 and 51 because Left and Top are Integers and Visual Basic rounds halves to
    ''' even. With DPI below 1 the box moves left and up.
    ''' </summary>
    Private Sub CheckPosition(ByVal check As System.Windows.Forms.CheckBox)

        Dim DPI_10 As Double = (1 - DPI) * 10

        check.Left -= DPI_10
        check.Top -= DPI_10 / 2

    End Sub
    ''' <summary>
    ''' The four saved style settings are appended in fixed order, so item index 0 to 3 maps to
    ''' StyleActiveScenario1 to 4; existing items are never cleared.
    ''' </summary>
    Private Sub CbxFormats(ByVal cbx As System.Windows.Forms.ComboBox)

        'Populates cbx with the user defined formats
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)

    End Sub
#End Region

    ''' <summary>
    ''' Lets the user pick a range in Excel and writes it into textbox. destination True demands a
    ''' single cell; False accepts one area that is a single row or a single column. Returns True
    ''' when the selection was rejected with a message, leaving textbox unchanged, and False
    ''' otherwise, including after a swallowed exception; the handlers in this file discard the
    ''' result.
    ''' </summary>
    Private Function ClickEvents(ByVal textbox As TextBox, ByVal destination As Boolean) As Boolean

        'We use our defined ClickEvents to run the excel inputbox. This can process user defined ranges.

        Dim App As Excel.Application = AddinModule.CurrentInstance.ExcelApp

        ' These are declared as Nothing outside the Try, so the Finally block can refer to every
        ' one of them however far the Try got.
        Dim wb As Excel.Workbook = Nothing
        Dim ws As Excel.Worksheet = Nothing
        Dim rg As Excel.Range = Nothing
        Dim ares As Excel.Areas = Nothing
        Dim cARES As Excel.Range = Nothing
        Dim rARES As Excel.Range = Nothing


        Try

            ' If the active workbook cannot be read, for example with no workbook open, the
            ' exception lands in the empty Catch and the Finally restores the form, leaving
            ' textbox unchanged.
            wb = App.ActiveWorkbook
            Dim WBname As String = wb.Name

            ' Check if Excel process is running and bring it to foreground
            For Each excelProcess As Process In Process.GetProcessesByName("excel")
                ' Only windows whose title contains the workbook name are brought forward. The
                ' text after the last "/" is used; a name like Sales.xlsx has no "/", so
                ' LastIndexOf returns -1 and Substring(0) keeps the whole name.
                If excelProcess.MainWindowTitle.Contains(WBname.Substring(WBname.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(excelProcess.MainWindowHandle)
                End If
            Next excelProcess

            ' The Finally block makes the form visible again on every path, including the early
            ' Returns below and any exception.
            Me.Visible = False ' Hide form to make Excel accessable

            ' Type 8 makes Excel's InputBox return a Range for the selection, and the current
            ' textbox text is passed as the default so an earlier choice is shown again. The two
            ' branches differ only in the prompt.
            If destination Then
                rg = App.InputBox(MsgColumnInputBoxDest, MsgBoxTITLE, textbox.Text, , , , , 8)
            Else
                rg = App.InputBox(MsgColumnInputBox, MsgBoxTITLE, textbox.Text, , , , , 8)
            End If

            ws = rg.Worksheet
            ares = rg.Areas
            ' A selection made of several separate blocks, such as A1:A5 and C1:C5 picked
            ' together, has two Areas and is rejected before any address is written.
            If ares.Count > 1 Then
                MsgBox(MsgTextBoxArea, vbOKOnly + vbInformation, MsgBoxTITLE)
                Release(ares)
                Release(rg)
                Release(ws)
                Release(wb)
                Return True
            End If
            ' Counting the Columns and Rows of the single area gives its width and height; for
            ' B2:B10 that is 1 column and 9 rows.
            cARES = rg.Columns
            rARES = rg.Rows
            If destination Then
                ' A destination must be one cell, so more than one column or more than one row
                ' rejects it: B2:B10 (1 by 9) is refused here. For a source the ElseIf below
                ' refuses only when both counts exceed 1, so B2:B10 passes and B2:D10 (3 by 9) is
                ' refused.
                If cARES.Count > 1 Or rARES.Count > 1 Then
                    MsgBox(MsgDestBox, vbOKOnly + vbInformation, MsgBoxTITLE)
                    Release(rARES)
                    Release(cARES)
                    Release(ares)
                    Release(rg)
                    Release(ws)
                    Release(wb)
                    Return True
                End If
            ElseIf cARES.Count > 1 And rARES.Count > 1 Then
                MsgBox(MsgTextBoxColRow, vbOKOnly + vbInformation, MsgBoxTITLE)
                Release(rARES)
                Release(cARES)
                Release(ares)
                Release(rg)
                Release(ws)
                Release(wb)
                Return True
            End If

            ' The sheet name is wrapped in single quotes, with any quote inside doubled, and
            ' joined to the absolute address: a sheet named Year's Data and range B2:B10 give
            ' 'Year''s Data'!$B$2:$B$10, a form Excel reads back even when the name has spaces or
            ' quotes.
            textbox.Text = "'" & ws.Name.Replace("'", "''") & "'!" & rg.Address

        Catch ex As Exception
        Finally
            ' These releases run on every path, whether the Try finished normally, returned early
            ' or threw.
            Release(rARES)
            Release(cARES)
            Release(ares)
            Release(rg)
            Release(ws)
            Release(wb)
            ' in case anything goes wrong, make the form visible again
            Me.Visible = True
            BtnCreate.Focus() 'Put focus on a button to prevent clearing the inputbox prefill via a Return key
        End Try
        ' Reached after a successful pick and after any exception caught above, so False does not
        ' by itself mean an address was written.
        Return False

    End Function
#End Region

#Region "1.1 MACRO UserForm: cbx, input, ClickEvents"

    'DIMENSIONS INPUTBOXES
    'Line 1-2
    Private Sub BtnLineAdd11_Click(sender As Object, e As EventArgs) Handles BtnLineAdd11.Click
        ' Each Add handler passes its own text box as a source (destination False), so a single
        ' row or column is accepted; this Try only logs what escapes ClickEvents, and the
        ' True/False result is discarded.
        Try
            ClickEvents(TxtLine11, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd11_Click event")
        End Try
    End Sub
    Private Sub BtnLineAdd12_Click(sender As Object, e As EventArgs) Handles BtnLineAdd12.Click
        Try
            ClickEvents(TxtLine12, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd12_Click event")
        End Try
    End Sub
    Private Sub BtnLineAdd13_Click(sender As Object, e As EventArgs) Handles BtnLineAdd13.Click
        Try
            ClickEvents(TxtLine13, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd13_Click event")
        End Try
    End Sub
    Private Sub BtnLineAdd14_Click(sender As Object, e As EventArgs) Handles BtnLineAdd14.Click
        Try
            ClickEvents(TxtLine14, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd14_Click event")
        End Try
    End Sub


    'XAXIS SERIES
    Private Sub BtnAxisAdd1_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd1.Click
        ' X-axis ranges follow the same source rules as the line inputs: one area that is a single
        ' row or a single column.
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

        'Run Inputbox via ClickEvents
        Try
            ClickEvents(TxtXaxis4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub

    'Line 2-3
    Private Sub BtnLineAdd21_Click(sender As Object, e As EventArgs) Handles BtnLineAdd21.Click
        Try
            ClickEvents(TxtLine21, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLineAdd21_Click event")
        End Try
    End Sub
#End Region


End Class
