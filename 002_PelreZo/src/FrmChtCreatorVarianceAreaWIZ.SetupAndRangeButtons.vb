' Collects Excel ranges and options for a variance area chart through a wizard form whose steps
' are panels. The constructor scales positions by the DPI value, parks every step panel outside
' the visible area, adapts controls to the chosen chart type, fills the style combo boxes from
' settings and lists the workbook's pivot tables. Each Add button hands its text box to
' ClickEvents. ClickEvents hides the form, asks Excel for a range through an input box, checks its
' shape and writes a quoted, sheet-qualified address back. Cancel buttons empty a text box, and
' the optional front-series checkboxes enable or reset their row of controls.
Imports Microsoft.Office.Interop
'Namespace from project reference
Imports PelreZo.NLog

Partial Public Class FrmChtCreatorVarianceAreaWIZ
    Inherits Form

    ''' <summary>
    ''' Read once from a graphics object of this form. It must stay declared before the font fields,
    ''' because field initializers run in declaration order and the fonts below are scaled with it.
    ''' The constructor treats a value of exactly 1 as the unscaled case.
    ''' </summary>
    Private ReadOnly DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics())

    ''' <summary>
    ''' Step counter of the wizard, starting at 0 on every new form.
    ''' </summary>
    Private currentStep As Integer = 0
    Private ReadOnly ptStart As New Drawing.Point(220, 105)
    ''' <summary>
    ''' Parking spot for panels and buttons that are not in use. The form is 1000 pixels wide, so an
    ''' X of 1000 lies outside its visible client area.
    ''' </summary>
    Private ReadOnly ptRest As New Drawing.Point(1000, 500)
    ''' <summary>
    ''' Where the Next button sits while the first step is shown.
    ''' </summary>
    Private ReadOnly ptNextBtnStart As New Drawing.Point(722, 547)

    ''' <summary>
    ''' Applied to the normal, hover and pressed colors alike, so a disabled button gives no mouse
    ''' feedback.
    ''' </summary>
    Private ReadOnly BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    ''' <summary>
    ''' Green shades for an enabled button, getting darker from normal to hover to pressed.
    ''' </summary>
    Private ReadOnly BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Private ReadOnly BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Private ReadOnly BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)

    ''' <summary>
    ''' Both fonts are built once and passed through DPI_SetFont with the DPI field, so they rely on
    ''' DPI already holding its value.
    ''' </summary>
    Private ReadOnly LabelFontDisabled As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Private ReadOnly LabelFontActive As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)

    ''' <summary>
    ''' Builds the form for the chart variant named by ChartTypeString. Only "ZERO" and "STANDARD"
    ''' are recognised; any other string keeps the designer's picture and leaves every control
    ''' visible.
    ''' </summary>
    Public Sub New(ByVal ChartTypeString As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim MASTERCORR_UP_4K As Double = (1 - DPI) * 10

        ' These checkboxes are nudged by CheckPosition before VELBENO_DPI.LoopDPIThroughControls
        ' runs over the whole form, so this offset is applied first and the loop comes after it.
        CheckPosition(CheckFront2)
        CheckPosition(CheckFront3)
        CheckPosition(CheckFront4)
        CheckPosition(CheckBack2)
        CheckPosition(CheckBack3)
        CheckPosition(CheckBack4)
        CheckPosition(CheckAxis1)
        CheckPosition(CheckAxis2)
        CheckPosition(CheckAxis3)
        CheckPosition(CheckAxis4)
        CheckPosition(CheckAxisPivot)
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckSmartSort)

        VELBENO_DPI.LoopDPIThroughControls(Me)

        ' Any exception here is logged, and the setup steps after the failing one are skipped.
        Try 'initial step
            'Set the initial stage
            BtnBack.Enabled = False
            ' On the first step Back is disabled and gets the grey for every mouse state.
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            ' Create is hidden and parked at ptRest, while Next takes its slot at ptNextBtnStart.
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            ' The listed step panels all start at ptRest, outside the visible area.
            PanelStep1.Location = ptRest
            PanelStep2_11.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep22_1.Location = ptRest
            PanelStep3_1.Location = ptRest
            PanelStep4.Location = ptRest
            PanelStep5.Location = ptRest

            ' All eight panels get the same 740 by 440 size.
            PanelStep1.Size = New Size(740, 440)
            PanelStep2_11.Size = New Size(740, 440)
            PanelStep2_12.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep22_1.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)
            PanelStep5.Size = New Size(740, 440)

            CbxPivotMarkersFormatFront.Enabled = False
            CbxPivotMarkersFormatBack.Enabled = False

            ' The chart type is stored on the form before the Select, so later code can branch on
            ' it. ZERO hides every back-series marker control plus CheckColorUnderChart, while
            ' STANDARD only swaps the preview picture.
            Me.ChartTypeName = ChartTypeString
            Select Case ChartTypeName
                Case "ZERO"
                    PictureBox1.Image = My.Resources.velbenoVARAREAZERO

                    LblMarkersBack.Visible = False
                    CheckMarkersBack1.Visible = False
                    CheckMarkersBack2.Visible = False
                    CheckMarkersBack3.Visible = False
                    CheckMarkersBack4.Visible = False
                    CbxFormatMarkersBack1.Visible = False
                    CbxFormatMarkersBack2.Visible = False
                    CbxFormatMarkersBack3.Visible = False
                    CbxFormatMarkersBack4.Visible = False
                    CheckPivotMarkersBack.Visible = False
                    CbxPivotMarkersFormatBack.Visible = False

                    CheckColorUnderChart.Visible = False
                Case "STANDARD"
                    PictureBox1.Image = My.Resources.velbenoVARAREASTD
            End Select

            ' Height correction derived from DPI. For DPI 1.25, factor = 1 + (1 - 1.25) / 10 =
            ' 0.975, and the height is CInt(650 * 0.975) = 634. For DPI 0.8 the factor is 1.02 and
            ' the height 663. The width stays 1000 in every case.
            Dim factor As Double = 1
            If DPI = 1 Then
                factor = 1
            Else
                factor = 1 + ((1 - DPI) / 10)
            End If
            Me.Size = New Size(1000, CInt(650 * factor))

            'Disable the new selections
            CheckFront2.Checked = False
            CheckFront3.Checked = False
            CheckFront4.Checked = False
            ' The dependent controls are disabled explicitly as well, because setting Checked to
            ' False raises CheckedChanged only when the value actually changes.
            TxtFront2.Enabled = False
            TxtFront3.Enabled = False
            TxtFront4.Enabled = False
            CbxFront2.Enabled = False
            CbxFront3.Enabled = False
            CbxFront4.Enabled = False
            TxtXaxis1.Enabled = False
            TxtXaxis2.Enabled = False
            TxtXaxis3.Enabled = False
            TxtXaxis4.Enabled = False
            BtnFrontAdd2.Enabled = False
            BtnFrontAdd3.Enabled = False
            BtnFrontAdd4.Enabled = False
            BtnFrontCancel2.Enabled = False
            BtnFrontCancel3.Enabled = False
            BtnFrontCancel4.Enabled = False
            BtnAxisAdd1.Enabled = False
            BtnAxisAdd2.Enabled = False
            BtnAxisAdd3.Enabled = False
            BtnAxisAdd4.Enabled = False
            BtnAxisCancel1.Enabled = False
            BtnAxisCancel2.Enabled = False
            BtnAxisCancel3.Enabled = False
            BtnAxisCancel4.Enabled = False
            CheckBack2.Checked = False
            CheckBack3.Checked = False
            CheckBack4.Checked = False
            ' In the back-series group only row 1 starts usable; rows 2 to 4 start disabled,
            ' matching their cleared checkboxes.
            TxtBack1.Enabled = True
            TxtBack2.Enabled = False
            TxtBack3.Enabled = False
            TxtBack4.Enabled = False
            CbxBack1.Enabled = True
            CbxBack2.Enabled = False
            CbxBack3.Enabled = False
            CbxBack4.Enabled = False
            BtnBackAdd1.Enabled = True
            BtnBackAdd2.Enabled = False
            BtnBackAdd3.Enabled = False
            BtnBackAdd4.Enabled = False
            BtnBackCancel1.Enabled = True
            BtnBackCancel2.Enabled = False
            BtnBackCancel3.Enabled = False
            BtnBackCancel4.Enabled = False
            ' Only the first marker checkbox of each side starts enabled, and every marker format
            ' combo starts disabled.
            CheckMarkersFront1.Enabled = True
            CheckMarkersFront2.Enabled = False
            CheckMarkersFront3.Enabled = False
            CheckMarkersFront4.Enabled = False
            CbxFormatMarkersFront1.Enabled = False
            CbxFormatMarkersFront2.Enabled = False
            CbxFormatMarkersFront3.Enabled = False
            CbxFormatMarkersFront4.Enabled = False
            CheckMarkersBack1.Enabled = True
            CheckMarkersBack2.Enabled = False
            CheckMarkersBack3.Enabled = False
            CheckMarkersBack4.Enabled = False
            CbxFormatMarkersBack1.Enabled = False
            CbxFormatMarkersBack2.Enabled = False
            CbxFormatMarkersBack3.Enabled = False
            CbxFormatMarkersBack4.Enabled = False
            CheckAxisPivot.Enabled = False
            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False

            'Default series selection
            RadioVarPositive.Checked = True
            'Populate the comboboxes
            CbxFormats(CbxFront1)
            ' Each CbxFormats call appends the four style names, so filling a combo a second time
            ' would list them twice.
            CbxFormats(CbxFront2)
            CbxFormats(CbxFront3)
            CbxFormats(CbxFront4)
            CbxFormats(CbxBack1)
            CbxFormats(CbxBack2)
            CbxFormats(CbxBack3)
            CbxFormats(CbxBack4)
            CbxFormats(CbxFormatMarkersFront1)
            CbxFormats(CbxFormatMarkersFront2)
            CbxFormats(CbxFormatMarkersFront3)
            CbxFormats(CbxFormatMarkersFront4)
            CbxFormats(CbxFormatMarkersBack1)
            CbxFormats(CbxFormatMarkersBack2)
            CbxFormats(CbxFormatMarkersBack3)
            CbxFormats(CbxFormatMarkersBack4)
            CbxFormats(CbxDataFrontPivotFormat)
            CbxFormats(CbxDataBackPivotFormat)
            CbxFormats(CbxPivotMarkersFormatFront)
            CbxFormats(CbxPivotMarkersFormatBack)

            Dim listPivotNames As New List(Of String)
            ' The pivot names are copied in list order. idx runs from 1 and is shifted down by one
            ' for the zero-based list, and an empty list leaves CbxDataPivotName with no items.
            listPivotNames = VELBENO_DataConnector.GetPivotTableNames
            For idx As Integer = 1 To listPivotNames.Count
                CbxDataPivotName.Items.Add(listPivotNames.Item(idx - 1))
            Next idx

        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub

#Region "Form functions"
    'Changes the check position depending on the DPI
    Private Sub CheckPosition(ByVal check As CheckBox)
        ' The offset is (1 - DPI) * 10, taken in full from Left and in half from Top. At DPI 0.8
        ' it is 2, moving a box 2 left and 1 up. At DPI 1.25 it is -2.5, so Left 100 becomes
        ' CInt(102.5) = 102 under banker's rounding and Top 100 becomes CInt(101.25) = 101.
        Dim MASTERCORR_UP_4K As Double = (1 - DPI) * 10

        check.Left = CInt(check.Left - MASTERCORR_UP_4K)
        check.Top = CInt(check.Top - MASTERCORR_UP_4K / 2)

    End Sub

    ''' <summary>
    ''' Appends the four StyleActiveScenario settings in order 1 to 4, so item index 0 to 3 maps to
    ''' scenario 1 to 4. Items already in the combo are kept.
    ''' </summary>
    Private Sub CbxFormats(cbx As ComboBox)
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)

    End Sub

    ''' <summary>
    ''' Lets the user pick an Excel range for textbox and writes it back as quoted-sheet!address
    ''' text. destination True demands a single cell; False accepts one row or one column. Returns
    ''' True when a selection was refused with a message and False otherwise, and the text box
    ''' changes only on an accepted selection.
    ''' </summary>
    Private Function ClickEvents(ByVal textbox As TextBox, ByVal destination As Boolean) As Boolean

        Dim XlSourceRange As Excel.Range = Nothing
        Dim XlSourceSheet As Excel.Worksheet = Nothing
        Dim XlActiveWorkbook As Excel.Workbook = Nothing
        ' XLapp is cast to Excel.Application at each use below.
        Dim XLapp = AddinModule.CurrentInstance.ExcelApp
        Dim XlSourceAreas As Excel.Areas = Nothing
        Dim XlColumnCount As Excel.Range = Nothing
        Dim XlRowCount As Excel.Range = Nothing

        Try
            XlActiveWorkbook = CType(XLapp, Microsoft.Office.Interop.Excel.Application).ActiveWorkbook
            Dim workbookName As String = XlActiveWorkbook.Name

            ' Brings each Excel window whose title contains the workbook name to the front, so the
            ' input box appears over it. A name without "/" makes LastIndexOf return -1, and
            ' Substring(0) keeps the full name.
            For Each P As System.Diagnostics.Process In System.Diagnostics.Process.GetProcessesByName("excel")
                If P.MainWindowTitle.Contains(workbookName.Substring(workbookName.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(P.MainWindowHandle)
                End If
            Next

            ' The wizard is hidden while the user selects cells, and Finally shows it again on
            ' every path.
            Me.Visible = False
            'get the source reference of the data
            If destination = True Then
                ' Type 8 makes Excel's InputBox return a Range, prefilled with the text box's
                ' current address. A cancelled box gives back no Range, so the assignment throws,
                ' and the empty Catch lets Finally restore the form with the text unchanged.
                XlSourceRange = CType(XLapp, Microsoft.Office.Interop.Excel.Application).InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8)
            Else
                XlSourceRange = CType(XLapp, Microsoft.Office.Interop.Excel.Application).InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8)
            End If

            XlSourceSheet = XlSourceRange.Worksheet

            XlSourceAreas = XlSourceRange.Areas
            ' A multi-area selection such as A1:A5,C1:C5 is refused before its shape is checked.
            If XlSourceAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                ' Each early exit releases what it holds, innermost object first, before returning
                ' True.
                VELBENO_COM.Release(XlSourceAreas)
                VELBENO_COM.Release(XlSourceRange)
                VELBENO_COM.Release(XlSourceSheet)
                VELBENO_COM.Release(XlActiveWorkbook)
                Return True
            End If

            'checks that if one row or one column are selected
            XlColumnCount = XlSourceRange.Columns
            XlRowCount = XlSourceRange.Rows

            ' The destination check uses Or: any second column or any second row refuses it, so
            ' only a single cell passes.
            If destination = True Then 'Select one single cell
                If XlColumnCount.Count > 1 Or XlRowCount.Count > 1 Then

                    MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(XlRowCount)
                    VELBENO_COM.Release(XlColumnCount)
                    VELBENO_COM.Release(XlSourceAreas)
                    VELBENO_COM.Release(XlSourceRange)
                    VELBENO_COM.Release(XlSourceSheet)
                    VELBENO_COM.Release(XlActiveWorkbook)
                    Return True
                End If
            Else 'Select one single row or one single column
                ' The source check uses And: only a block with several rows and several columns is
                ' refused. B2:B13 (12 rows, 1 column) and B2:M2 pass, and so does a single cell,
                ' while B2:D13 does not.
                If XlColumnCount.Count > 1 And XlRowCount.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(XlRowCount)
                    VELBENO_COM.Release(XlColumnCount)
                    VELBENO_COM.Release(XlSourceAreas)
                    VELBENO_COM.Release(XlSourceRange)
                    VELBENO_COM.Release(XlSourceSheet)
                    VELBENO_COM.Release(XlActiveWorkbook)
                    Return True
                End If
            End If

            ' The sheet name is wrapped in quotes with inner quotes doubled, as Excel escapes it.
            ' A sheet named Q1 'Data' with range B2:B13 gives 'Q1 ''Data'''!$B$2:$B$13.
            textbox.Text = "'" & XlSourceSheet.Name.Replace("'", "''") & "'" & "!" & XlSourceRange.Address()

        Catch

        Finally
            ' Runs on every path: references are released innermost first, then the form is shown
            ' again and focus goes to BtnCreate.
            VELBENO_COM.Release(XlRowCount)
            VELBENO_COM.Release(XlColumnCount)
            VELBENO_COM.Release(XlSourceAreas)
            VELBENO_COM.Release(XlSourceRange)
            VELBENO_COM.Release(XlSourceSheet)
            VELBENO_COM.Release(XlActiveWorkbook)
            Me.Visible = True
            BtnCreate.Focus()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Each series and axis Add handler passes its own text box with destination False, so a single
    ''' row or column is accepted there.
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
    ''' The only caller passing True, so TxtDest accepts a single cell only.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ClickEvents(TxtDest, True)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel handlers just empty their text box; enabled state and combo choices stay as they are.
    ''' </summary>
    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        Try
            Me.TxtFront1.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel2_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel2.Click
        Try
            Me.TxtFront2.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel3_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel3.Click
        Try
            Me.TxtFront3.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            Me.TxtFront4.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        Try
            Me.TxtXaxis1.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
            Me.TxtXaxis2.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel3_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel3.Click
        Try
            Me.TxtXaxis3.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel4_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel4.Click
        Try
            Me.TxtXaxis4.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel1_Click(sender As Object, e As EventArgs) Handles BtnBackCancel1.Click
        Try
            Me.TxtBack1.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel2_Click(sender As Object, e As EventArgs) Handles BtnBackCancel2.Click
        Try
            Me.TxtBack2.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel3_Click(sender As Object, e As EventArgs) Handles BtnBackCancel3.Click
        Try
            Me.TxtBack3.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel4_Click(sender As Object, e As EventArgs) Handles BtnBackCancel4.Click
        Try
            Me.TxtBack4.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            Me.TxtDest.Clear()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Ticking enables row 2 of the front series. Unticking wipes its range text, resets the combo
    ''' text, unticks and disables its marker checkbox and clears the marker format, so a disabled
    ''' row carries no leftover input.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront2.CheckedChanged
        Try
            If CheckFront2.Checked = True Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True

                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
                CheckMarkersFront2.Enabled = True
            Else
                TxtFront2.Enabled = False
                TxtFront2.Text = ""
                CbxFront2.Enabled = False
                CbxFront2.ResetText()
                BtnFrontAdd2.Enabled = False
                BtnFrontCancel2.Enabled = False

                ' If CheckMarkersFront2 was ticked, setting Checked to False here raises its own
                ' CheckedChanged before it is disabled.
                CheckMarkersFront2.Checked = False
                CheckMarkersFront2.Enabled = False
                ' SelectedIndex -1 drops a chosen item and Text "" clears anything typed, covering
                ' both ways the combo could hold a value.
                CbxFormatMarkersFront2.SelectedIndex = -1
                CbxFormatMarkersFront2.Text = ""
                CbxFormatMarkersFront2.Enabled = False
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront2_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as CheckFront2, applied to row 3 of the front series.
    ''' </summary>
    Private Sub CheckFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront3.CheckedChanged
        Try
            If CheckFront3.Checked = True Then
                TxtFront3.Enabled = True
                CbxFront3.Enabled = True

                BtnFrontAdd3.Enabled = True
                BtnFrontCancel3.Enabled = True
                CheckMarkersFront3.Enabled = True
            Else
                TxtFront3.Enabled = False
                TxtFront3.Text = ""
                CbxFront3.Enabled = False
                CbxFront3.ResetText()
                BtnFrontAdd3.Enabled = False
                BtnFrontCancel3.Enabled = False
                CheckMarkersFront3.Checked = False
                CheckMarkersFront3.Enabled = False
                CbxFormatMarkersFront3.SelectedIndex = -1
                CbxFormatMarkersFront3.Text = ""
                CbxFormatMarkersFront3.Enabled = False
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront3_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern again for row 4, the last optional front-series row.
    ''' </summary>
    Private Sub CheckFront4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront4.CheckedChanged
        Try
            If CheckFront4.Checked = True Then
                TxtFront4.Enabled = True
                CbxFront4.Enabled = True

                BtnFrontAdd4.Enabled = True
                BtnFrontCancel4.Enabled = True
                CheckMarkersFront4.Enabled = True
            Else
                TxtFront4.Enabled = False
                TxtFront4.Text = ""
                CbxFront4.Enabled = False
                CbxFront4.ResetText()
                BtnFrontAdd4.Enabled = False
                BtnFrontCancel4.Enabled = False

                CheckMarkersFront4.Checked = False
                CheckMarkersFront4.Enabled = False
                CbxFormatMarkersFront4.SelectedIndex = -1
                CbxFormatMarkersFront4.Text = ""
                CbxFormatMarkersFront4.Enabled = False
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront4_CheckedChanged event")
        End Try
    End Sub

#End Region

End Class
