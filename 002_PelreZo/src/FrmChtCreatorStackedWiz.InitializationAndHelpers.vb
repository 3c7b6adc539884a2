' Builds and prepares a multi-step wizard form that configures stacked charts, and lets the user
' pick worksheet ranges in Excel for its layer and axis fields. The constructor nudges checkboxes
' using the DPI value computed in the field initialisers. It then parks every step panel at a rest
' point and puts each layer, axis, label and pivot control into its starting state. It fills the
' format lists from settings and the pivot list from the data connector, and picks preview and
' settings panels by chart type. ClickEvents hides the form, brings Excel forward and reads a
' range through Excel's InputBox. It checks the range's shape and writes a sheet-qualified address
' into the textbox given by the calling button handler.
Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorStackedWiz
    Inherits System.Windows.Forms.Form

#Region " CLASS: Variables and Initialization Code "

#Region " DPI "
    ''' <summary>
    ''' Field initialisers run in textual order before the constructor body, so DPI is set before
    ''' the font fields below use it and before CheckPosition reads it.
    ''' </summary>
    Dim DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics)
#End Region

    Dim currentStep As Integer = 0

    ''' <summary>
    ''' Origin used to place a step panel inside the form's content area, to the right of the
    ''' left-hand step list.
    ''' </summary>
    Dim ptStart As Point = New Point(220, 105)

    ''' <summary>
    ''' Parking spot for panels and buttons that are not in use; at x = 1000 with a form 1000 wide,
    ''' a control placed here starts at the right edge and lies outside the visible client area.
    ''' </summary>
    Dim ptRest As Point = New Point(1000, 500)

    Dim ptNextBtnStart As Point = New Point(722, 547)

    ''' <summary>
    ''' Grey used for a disabled button's normal, hover and pressed colours alike, so a disabled
    ''' button gives no visual feedback.
    ''' </summary>
    Dim BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)

    ''' <summary>
    ''' Enabled button greens darken from normal to hover to pressed: 114, then 92, then 74 in the
    ''' green channel.
    ''' </summary>
    Dim BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)

    Dim BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)

    Dim BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)

    ''' <summary>
    ''' Both label fonts are 11 pt Segoe UI passed through DPI_SetFont with the DPI field, so they
    ''' depend on DPI being initialised first.
    ''' </summary>
    Dim LabelFontDisabled As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)

    Dim LabelFontActive As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)

    Dim currentLine As Integer = 1


    ''' <summary>
    ''' ChartTypeString is typed as Object and is matched only against four literal strings in the
    ''' Select Case near the end; any other value leaves the preview image and settings panels as
    ''' designed.
    ''' </summary>
    Public Sub New(ChartTypeString As Object)
        InitializeComponent()

        Dim dpiPos As Double = (1 - DPI) * 10

        ' Each checkbox is nudged once here, before LoopDPIThroughControls runs over the whole
        ' form; repeating a call would shift that box a second time.
        CheckPosition(CheckLayer12)
        CheckPosition(CheckLayer13)
        CheckPosition(CheckLayer14)
        CheckPosition(CheckLayer21)
        CheckPosition(CheckLayer22)
        CheckPosition(CheckLayer23)
        CheckPosition(CheckLayer24)
        CheckPosition(CheckLayer31)
        CheckPosition(CheckLayer32)
        CheckPosition(CheckLayer33)
        CheckPosition(CheckLayer34)
        CheckPosition(CheckLayer41)
        CheckPosition(CheckLayer42)
        CheckPosition(CheckLayer43)
        CheckPosition(CheckLayer44)
        CheckPosition(CheckLayer51)
        CheckPosition(CheckLayer52)
        CheckPosition(CheckLayer53)
        CheckPosition(CheckLayer54)
        CheckPosition(CheckLayer61)
        CheckPosition(CheckLayer62)
        CheckPosition(CheckLayer63)
        CheckPosition(CheckLayer64)
        CheckPosition(CheckAxis1)
        CheckPosition(CheckAxis2)
        CheckPosition(CheckAxis3)
        CheckPosition(CheckAxis4)
        CheckPosition(CheckLayerLabel1)
        CheckPosition(CheckLayerLabel2)
        CheckPosition(CheckLayerLabel3)
        CheckPosition(CheckLayerLabel4)
        CheckPosition(CheckLayerLabel5)
        CheckPosition(CheckLayerLabel6)
        CheckPosition(CheckPivotLine2)
        CheckPosition(CheckPivotLine3)
        CheckPosition(CheckPivotLine4)
        CheckPosition(CheckPivotLine5)
        CheckPosition(CheckPivotLine6)
        CheckPosition(CheckPivotLayerLabel1)
        CheckPosition(CheckPivotLayerLabel2)
        CheckPosition(CheckPivotLayerLabel3)
        CheckPosition(CheckPivotLayerLabel4)
        CheckPosition(CheckPivotLayerLabel5)
        CheckPosition(CheckPivotLayerLabel6)
        CheckPosition(CheckAxisPivot)
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckSmartSort)
        CheckPosition(CheckTotalValues)
        CheckPosition(CheckTopLine)
        CheckPosition(CheckTopLineMarker)
        CheckPosition(CheckTopLineLabel)

        ' Runs after the checkbox nudges so both adjustments apply to the same control positions.
        VELBENO_DPI.LoopDPIThroughControls(Me)

        ' Any exception in this block is logged and the remaining steps are skipped. For example,
        ' a failure while reading pivot table names leaves the chart type preview unset, but the
        ' form still opens.
        Try

            ' The wizard starts on its first step, so Back is disabled and painted grey in all
            ' three appearance states.
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart

            ' Create is hidden and parked until the wizard reaches a step that shows it; Next
            ' takes its starting place.
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            ' All step panels start parked off-view and share one fixed 740 x 440 size.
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
            PanelStep5.Location = ptRest

            PanelStep1.Size = New Size(740, 440)
            PanelStep2_1.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep21_1.Size = New Size(740, 440)
            PanelStep21_2.Size = New Size(740, 440)
            PanelStep21_3.Size = New Size(740, 440)
            PanelStep21_4.Size = New Size(740, 440)
            PanelStep21_5.Size = New Size(740, 440)
            PanelStep21_6.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)
            PanelStep5.Size = New Size(740, 440)

            Dim scaleFactor As Double = 1

            ' scaleFactor shrinks as DPI grows: for DPI 1.25, scaleFactor = 1 + (-0.25 / 10) =
            ' 0.975, and the height becomes 650 * 0.975 = 633.75, stored as 634. At DPI 1 the form
            ' is exactly 1000 x 650.
            If DPI <> 1 Then
                scaleFactor = 1 + ((1 - DPI) / 10)
            End If

            Me.Size = New Size(1000, 650 * scaleFactor)


            ' In group 1 only layers 2 to 4 are reset here; layer 11's checkbox, textbox and
            ' buttons keep their designer state. These rows start unchecked, with their textbox,
            ' add, cancel and format controls disabled.
            CheckLayer12.Checked = False
            CheckLayer13.Checked = False
            CheckLayer14.Checked = False

            TxtLayer12.Enabled = False
            TxtLayer13.Enabled = False
            TxtLayer14.Enabled = False

            BtnLayerAdd12.Enabled = False
            BtnLayerAdd13.Enabled = False
            BtnLayerAdd14.Enabled = False

            BtnLayerCancel12.Enabled = False
            BtnLayerCancel13.Enabled = False
            BtnLayerCancel14.Enabled = False

            CbxFormatLayer12.Enabled = False
            CbxFormatLayer13.Enabled = False
            CbxFormatLayer14.Enabled = False


            ' Groups 2 to 6 reset all four of their layers, including the first, unlike group 1.
            CheckLayer21.Checked = False
            CheckLayer22.Checked = False
            CheckLayer23.Checked = False
            CheckLayer24.Checked = False

            TxtLayer21.Enabled = False
            TxtLayer22.Enabled = False
            TxtLayer23.Enabled = False
            TxtLayer24.Enabled = False

            BtnLayerAdd21.Enabled = False
            BtnLayerAdd22.Enabled = False
            BtnLayerAdd23.Enabled = False
            BtnLayerAdd24.Enabled = False

            BtnLayerCancel21.Enabled = False
            BtnLayerCancel22.Enabled = False
            BtnLayerCancel23.Enabled = False
            BtnLayerCancel24.Enabled = False

            CbxFormatLayer21.Enabled = False
            CbxFormatLayer22.Enabled = False
            CbxFormatLayer23.Enabled = False
            CbxFormatLayer24.Enabled = False

            CheckLayer31.Checked = False
            CheckLayer32.Checked = False
            CheckLayer33.Checked = False
            CheckLayer34.Checked = False

            TxtLayer31.Enabled = False
            TxtLayer32.Enabled = False
            TxtLayer33.Enabled = False
            TxtLayer34.Enabled = False

            BtnLayerAdd31.Enabled = False
            BtnLayerAdd32.Enabled = False
            BtnLayerAdd33.Enabled = False
            BtnLayerAdd34.Enabled = False

            BtnLayerCancel31.Enabled = False
            BtnLayerCancel32.Enabled = False
            BtnLayerCancel33.Enabled = False
            BtnLayerCancel34.Enabled = False

            CbxFormatLayer31.Enabled = False
            CbxFormatLayer32.Enabled = False
            CbxFormatLayer33.Enabled = False
            CbxFormatLayer34.Enabled = False

            CheckLayer41.Checked = False
            CheckLayer42.Checked = False
            CheckLayer43.Checked = False
            CheckLayer44.Checked = False

            TxtLayer41.Enabled = False
            TxtLayer42.Enabled = False
            TxtLayer43.Enabled = False
            TxtLayer44.Enabled = False

            BtnLayerAdd41.Enabled = False
            BtnLayerAdd42.Enabled = False
            BtnLayerAdd43.Enabled = False
            BtnLayerAdd44.Enabled = False

            BtnLayerCancel41.Enabled = False
            BtnLayerCancel42.Enabled = False
            BtnLayerCancel43.Enabled = False
            BtnLayerCancel44.Enabled = False

            CbxFormatLayer41.Enabled = False
            CbxFormatLayer42.Enabled = False
            CbxFormatLayer43.Enabled = False
            CbxFormatLayer44.Enabled = False

            CheckLayer51.Checked = False
            CheckLayer52.Checked = False
            CheckLayer53.Checked = False
            CheckLayer54.Checked = False

            TxtLayer51.Enabled = False
            TxtLayer52.Enabled = False
            TxtLayer53.Enabled = False
            TxtLayer54.Enabled = False

            BtnLayerAdd51.Enabled = False
            BtnLayerAdd52.Enabled = False
            BtnLayerAdd53.Enabled = False
            BtnLayerAdd54.Enabled = False

            BtnLayerCancel51.Enabled = False
            BtnLayerCancel52.Enabled = False
            BtnLayerCancel53.Enabled = False
            BtnLayerCancel54.Enabled = False

            CbxFormatLayer51.Enabled = False
            CbxFormatLayer52.Enabled = False
            CbxFormatLayer53.Enabled = False
            CbxFormatLayer54.Enabled = False

            CheckLayer61.Checked = False
            CheckLayer62.Checked = False
            CheckLayer63.Checked = False
            CheckLayer64.Checked = False

            TxtLayer61.Enabled = False
            TxtLayer62.Enabled = False
            TxtLayer63.Enabled = False
            TxtLayer64.Enabled = False

            BtnLayerAdd61.Enabled = False
            BtnLayerAdd62.Enabled = False
            BtnLayerAdd63.Enabled = False
            BtnLayerAdd64.Enabled = False

            BtnLayerCancel61.Enabled = False
            BtnLayerCancel62.Enabled = False
            BtnLayerCancel63.Enabled = False
            BtnLayerCancel64.Enabled = False

            CbxFormatLayer61.Enabled = False
            CbxFormatLayer62.Enabled = False
            CbxFormatLayer63.Enabled = False
            CbxFormatLayer64.Enabled = False

            ' All four axis range rows start disabled, with no checked state touched here.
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

            ' Pivot data rows 2 to 6 start disabled; row 1 of the pivot name and format lists
            ' keeps its designer state.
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

            'PIVOT LAYER LABEL
            CheckPivotLayerLabel1.Enabled = True
            ' Pivot label row 1 starts enabled and checked with its marker format available; rows
            ' 2 to 6 are disabled.
            CheckPivotLayerLabel1.Checked = True
            CbxPivotMarkersFormat1.Enabled = True
            CheckPivotLayerLabel2.Enabled = False
            CheckPivotLayerLabel3.Enabled = False
            CheckPivotLayerLabel4.Enabled = False
            CheckPivotLayerLabel5.Enabled = False
            CheckPivotLayerLabel6.Enabled = False
            CbxPivotMarkersFormat2.Enabled = False
            CbxPivotMarkersFormat3.Enabled = False
            CbxPivotMarkersFormat4.Enabled = False
            CbxPivotMarkersFormat5.Enabled = False
            CbxPivotMarkersFormat6.Enabled = False

            'PIVOT AXIS
            CheckAxisPivot.Enabled = False

            'PIVOT GRAND TOTAL
            CheckGrandTotal.Enabled = False

            'PIVOT SMART SORT
            CheckSmartSort.Enabled = False

            ' All six layer label rows start unchecked, with their textboxes and buttons disabled.
            CheckLayerLabel1.Checked = False
            CheckLayerLabel2.Checked = False
            CheckLayerLabel3.Checked = False
            CheckLayerLabel4.Checked = False
            CheckLayerLabel5.Checked = False
            CheckLayerLabel6.Checked = False

            TxtLayerLabel1.Enabled = False
            TxtLayerLabel2.Enabled = False
            TxtLayerLabel3.Enabled = False
            TxtLayerLabel4.Enabled = False
            TxtLayerLabel5.Enabled = False
            TxtLayerLabel6.Enabled = False

            BtnLayerLabelAdd1.Enabled = False
            BtnLayerLabelAdd2.Enabled = False
            BtnLayerLabelAdd3.Enabled = False
            BtnLayerLabelAdd4.Enabled = False
            BtnLayerLabelAdd5.Enabled = False
            BtnLayerLabelAdd6.Enabled = False

            BtnLayerLabelCancel1.Enabled = False
            BtnLayerLabelCancel2.Enabled = False
            BtnLayerLabelCancel3.Enabled = False
            BtnLayerLabelCancel4.Enabled = False
            BtnLayerLabelCancel5.Enabled = False
            BtnLayerLabelCancel6.Enabled = False

            ' Every format list, from layer 11 through the pivot marker lists, receives the same
            ' eight style names. Each call appends, so the lists must start empty to avoid
            ' duplicates.
            CbxFormats(CbxFormatLayer11)
            CbxFormats(CbxFormatLayer12)
            CbxFormats(CbxFormatLayer13)
            CbxFormats(CbxFormatLayer14)
            CbxFormats(CbxFormatLayer21)
            CbxFormats(CbxFormatLayer22)
            CbxFormats(CbxFormatLayer23)
            CbxFormats(CbxFormatLayer24)
            CbxFormats(CbxFormatLayer31)
            CbxFormats(CbxFormatLayer32)
            CbxFormats(CbxFormatLayer33)
            CbxFormats(CbxFormatLayer34)
            CbxFormats(CbxFormatLayer41)
            CbxFormats(CbxFormatLayer42)
            CbxFormats(CbxFormatLayer43)
            CbxFormats(CbxFormatLayer44)
            CbxFormats(CbxFormatLayer51)
            CbxFormats(CbxFormatLayer52)
            CbxFormats(CbxFormatLayer53)
            CbxFormats(CbxFormatLayer54)
            CbxFormats(CbxFormatLayer61)
            CbxFormats(CbxFormatLayer62)
            CbxFormats(CbxFormatLayer63)
            CbxFormats(CbxFormatLayer64)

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

            ' Top line and totals options start off; the left-hand radio buttons are the default
            ' alignment for markers and layer labels.
            CheckTotalValues.Checked = False
            CheckTopLine.Checked = False
            CheckTopLineMarker.Checked = False
            CheckTopLineLabel.Checked = False
            RadioTopLineMarkerLeft.Checked = True
            RadioLayerLabelsLeft.Checked = True

            ' Keeps the panel's width but collapses its height to 55.
            PanelSettingsTopLine.Size = New Size(PanelSettingsTopLine.Width, 55)

            Dim pivotTableNames = New List(Of String)
            pivotTableNames = VELBENO_DataConnector.GetPivotTableNames
            ' Pivot names are appended in list order; an empty list leaves CbxDataPivotName with
            ' no items. A Nothing result would make Count throw and fall into the Catch.
            Dim pivNum As Integer = pivotTableNames.Count

            For i As Integer = 1 To pivNum
                CbxDataPivotName.Items.Add(pivotTableNames(i - 1))
            Next

            ChartTypeName = ChartTypeString

            Select Case ChartTypeName
                ' The plain variants show the totals panel and hide the top line settings. The
                ' 100% variants do the opposite and also hide PanelTop1. All four hide the label
                ' settings panel.
                Case "HORIZONTAL"
                    Me.PictureBox1.Image = My.Resources.velbenoSTACKEDHOR
                    Me.PanelSettingsTopLine.Visible = False
                    Me.PanelSettingsTotals.Visible = True
                    Me.PanelSettingsLabel.Visible = False

                Case "HORIZONTAL100"
                    Me.PictureBox1.Image = My.Resources.velbenoSTACKEDHOR100
                    Me.PanelSettingsTopLine.Visible = True
                    Me.PanelSettingsTotals.Visible = False
                    Me.PanelSettingsLabel.Visible = False
                    Me.PanelTop1.Visible = False

                Case "VERTICAL"
                    Me.PictureBox1.Image = My.Resources.velbenoSTACKEDVER
                    Me.PanelSettingsTopLine.Visible = False
                    Me.PanelSettingsTotals.Visible = True
                    Me.PanelSettingsLabel.Visible = False

                Case "VERTICAL100"
                    Me.PictureBox1.Image = My.Resources.velbenoSTACKEDVER100
                    Me.PanelSettingsTopLine.Visible = True
                    Me.PanelSettingsTotals.Visible = False
                    Me.PanelSettingsLabel.Visible = False
                    Me.PanelTop1.Visible = False
            End Select

        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
        End Try

    End Sub

    ''' <summary>
    ''' Shifts a checkbox by an amount derived from DPI, rounded on assignment to the Integer Left
    ''' and Top. For DPI 1.25, dpiPos = -2.5, so Left 100 becomes 102.5 and rounds to 102 (halves
    ''' round to even), and Top moves by +1.25, rounding to +1. At DPI 1 nothing moves; above 1
    ''' boxes move right and down.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim dpiPos As Double = (1 - DPI) * 10
        check.Left = check.Left - dpiPos
        check.Top = check.Top - (dpiPos / 2)
    End Sub

    ''' <summary>
    ''' Reads the eight style names from user settings on every call, so a list reflects the
    ''' settings at the moment the form is built.
    ''' </summary>
    Private Sub CbxFormats(cbx As ComboBox)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName1)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName2)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName3)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName4)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName5)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName6)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName7)
        cbx.Items.Add(My.Settings.StyleActiveStackedLayerName8)
    End Sub

    ''' <summary>
    ''' Returns True only when a selection was rejected and a message was shown. It returns False
    ''' after a successful pick and also after any exception, which the empty Catch swallows.
    ''' </summary>
    Private Function ClickEvents(textbox As TextBox, destination As Boolean, Optional layer As Boolean = False) As Boolean

        Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp

        Dim wbk As Excel.Workbook = Nothing

        Dim wSheet As Excel.Worksheet = Nothing

        Dim destRng As Excel.Range = Nothing

        Dim rngAreas As Excel.Areas = Nothing

        Dim destColsRng As Excel.Range = Nothing

        Dim destRowsRng As Excel.Range = Nothing

        Try

            ' If no workbook is active, reading Name throws and the function ends through the
            ' Catch and Finally with the textbox unchanged.
            wbk = xlApp.ActiveWorkbook

            Dim wbkname As String = wbk.Name
            ' Brings each Excel window whose title contains the workbook name to the front with
            ' SetForegroundWindow. For a name such as "Book1.xlsx", LastIndexOf("/") is -1, so
            ' Substring(0) uses the whole name.
            Dim myProcesses() As Process = Process.GetProcessesByName("excel")
            Dim myProcess As Process
            For Each myProcess In myProcesses
                If myProcess.MainWindowTitle.Contains(wbkname.Substring(wbkname.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(myProcess.MainWindowHandle)
                End If
            Next


            ' The form is hidden so the user can select cells in Excel; Finally shows it again on
            ' every path, including the early Returns.
            Me.Visible = False

            If destination Then
                ' Type 8 asks Excel for a cell reference and pre-fills it with the textbox's
                ' current text. On Cancel, Excel returns False rather than a Range, so the
                ' assignment throws and the textbox keeps its old value.
                destRng = xlApp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8)
            Else
                destRng = xlApp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8)
            End If

            wSheet = destRng.Worksheet

            rngAreas = destRng.Areas
            ' A multi-area selection such as A1:A5,C1:C5 is refused before any shape check.
            If rngAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(rngAreas)
                VELBENO_COM.Release(destRng)
                VELBENO_COM.Release(wSheet)
                VELBENO_COM.Release(wbk)
                Return True
            End If


            destColsRng = destRng.Columns
            destRowsRng = destRng.Rows

            ' Destination and layer picks must be a single cell; for example, B2 passes and B2:B3
            ' is refused.
            If destination Or layer Then
                If destColsRng.Count > 1 Or destRowsRng.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(destRowsRng)
                    VELBENO_COM.Release(destColsRng)
                    VELBENO_COM.Release(rngAreas)
                    VELBENO_COM.Release(destRng)
                    VELBENO_COM.Release(wSheet)
                    VELBENO_COM.Release(wbk)
                    Return True
                End If
            Else
                ' Other picks may be one row or one column of any length. A1:A10 (1 column, 10
                ' rows) passes, while A1:B10 fails because both counts exceed 1.
                If destColsRng.Count > 1 And destRowsRng.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(destRowsRng)
                    VELBENO_COM.Release(destColsRng)
                    VELBENO_COM.Release(rngAreas)
                    VELBENO_COM.Release(destRng)
                    VELBENO_COM.Release(wSheet)
                    VELBENO_COM.Release(wbk)
                    Return True
                End If
            End If

            ' The sheet name is quoted and embedded apostrophes are doubled, so sheet Q1's Data
            ' with A1:A10 becomes 'Q1''s Data'!$A$1:$A$10, using Address's default absolute form.
            textbox.Text = "'" & wSheet.Name.Replace("'", "''") & "'" & "!" & destRng.Address

        Catch ex As Exception
        Finally

            ' Runs after the early Returns as well; after the form reappears, focus goes to
            ' BtnCreate.
            VELBENO_COM.Release(destRowsRng)
            VELBENO_COM.Release(destColsRng)
            VELBENO_COM.Release(rngAreas)
            VELBENO_COM.Release(destRng)
            VELBENO_COM.Release(wSheet)
            VELBENO_COM.Release(wbk)
            Me.Visible = True
            BtnCreate.Focus()

        End Try

        Return False
    End Function

    ''' <summary>
    ''' Each add handler pairs one button with its own textbox and passes destination = False and no
    ''' layer flag. It therefore accepts a single row or column, and it ignores ClickEvents' result.
    ''' </summary>
    Private Sub BtnLayerAdd11_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd11.Click
        Try

            ClickEvents(TxtLayer11, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd11_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd12_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd12.Click
        Try

            ClickEvents(TxtLayer12, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd12_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd13_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd13.Click
        Try

            ClickEvents(TxtLayer13, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd13_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd14_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd14.Click
        Try

            ClickEvents(TxtLayer14, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd14_Click event")
        End Try
    End Sub


    ''' <summary>
    ''' The four axis buttons share the same one-row-or-one-column rule as the layer buttons, each
    ''' writing only to its own TxtXaxis box.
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
    ''' Group 2 layer buttons follow the same pattern, each bound to the textbox with its matching
    ''' two-digit suffix.
    ''' </summary>
    Private Sub BtnLayerAdd21_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd21.Click
        Try

            ClickEvents(TxtLayer21, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd21_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd22_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd22.Click
        Try

            ClickEvents(TxtLayer22, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd22_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd23_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd23.Click
        Try

            ClickEvents(TxtLayer23, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd23_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Last handler of group 2; it writes only to TxtLayer24, which the constructor leaves disabled
    ''' at startup.
    ''' </summary>
    Private Sub BtnLayerAdd24_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd24.Click
        Try

            ClickEvents(TxtLayer24, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerAdd24_Click event")
        End Try
    End Sub

#End Region

End Class
