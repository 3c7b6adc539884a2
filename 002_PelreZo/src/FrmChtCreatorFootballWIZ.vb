' Runs a multi-step chart wizard that collects Excel range addresses for front, axis, back and
' destination areas, plus style choices and a pivot table name. The constructor adjusts layout for
' the screen DPI, parks every step panel at ptRest, and disables the optional rows and the pivot
' options. Checkbox handlers enable or clear those rows. Every Add button goes through
' ClickEvents, which hides the form, prompts for a selection in Excel, checks its shape and writes
' a sheet-qualified address into the given textbox. Cancel buttons only clear their textbox.
Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorFootballWIZ
    Inherits Form

    ''' <summary>
    ''' Field initializers run before the constructor body, so DPI is already set when CheckPosition
    ''' and the font fields read it.
    ''' </summary>
    Dim DPI As Single = DPI_check(Me.CreateGraphics)
    Dim currentStep As Integer = 0
    Dim ptStart As Point = New Point(220, 105)
    ''' <summary>
    ''' Parking spot for hidden panels and buttons: x = 1000 equals the form width set in the
    ''' constructor, so anything placed here lies outside the visible area.
    ''' </summary>
    Dim ptRest As Point = New Point(1000, 500)
    Dim ptNextBtnStart As Point = New Point(722, 547)
    ''' <summary>
    ''' Disabled gray and three greens for a flat button's normal, hover and pressed states.
    ''' </summary>
    Dim BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    Dim BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Dim BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Dim BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)
    ''' <summary>
    ''' Both label fonts use the same 11 pt Segoe UI, scaled through DPI_SetFont; only the weight
    ''' differs, so the bold one can mark the active step.
    ''' </summary>
    Dim LabelFontDisabled As Font = DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Dim LabelFontActive As Font = DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)

    Public Sub New(ChartTypeString As String)
        ' This call is required by the designer.
        InitializeComponent()

        Dim RelativeFontSizeDelta As Double = (1 - DPI) * 10
        ' Shifts each checkbox by a DPI-dependent offset before LoopDPIThroughControls handles the
        ' whole form.
        CheckPosition(Me.CheckFront2)
        CheckPosition(Me.CheckFront3)
        CheckPosition(Me.CheckFront4)
        CheckPosition(Me.CheckAxis1)
        CheckPosition(Me.CheckAxis2)
        CheckPosition(Me.CheckAxis3)
        CheckPosition(Me.CheckAxis4)
        CheckPosition(Me.CheckAxisPivot)
        CheckPosition(Me.CheckGrandTotal)
        CheckPosition(Me.CheckSmartSort)

        LoopDPIThroughControls(Me)

        Try
            ' The wizard opens on its first step, so Back is disabled. Its hover and pressed
            ' colors are set to the same gray so the flat button gives no visual feedback.
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

            ' Next sits at its start point while Create is hidden and parked off-screen.
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest
            ' All step panels start parked out of view and get a common 740 x 440 size.
            PanelStep1.Location = ptRest
            PanelStep2_1.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep3_1.Location = ptRest

            PanelStep4.Location = ptRest

            PanelStep1.Size = New Size(740, 440)
            PanelStep2_1.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)

            ' Chooses the preview image from the chart type string. Any value other than
            ' "HORIZONTAL" or "VERTICAL" leaves PictureBox1 unchanged.
            ChartTypeName = ChartTypeString

            Select Case ChartTypeName
                Case "HORIZONTAL"
                    PictureBox1.Image = My.Resources.velbenoFOOTHOR
                Case "VERTICAL"
                    PictureBox1.Image = My.Resources.velbenoFOOTVER
            End Select

            ' Height scales slightly with DPI while the width stays 1000. Example: DPI 1.25 gives
            ' 1 + (1 - 1.25) / 10 = 0.975, and 650 * 0.975 = 633.75, which CInt rounds to 634. At
            ' DPI 1 the height stays 650.
            Dim SizeDelta As Double = 1
            If Not DPI = 1 Then
                SizeDelta = 1 + ((1 - DPI) / 10)
            End If
            Me.Size = New Size(1000, CInt(650 * SizeDelta))

            ' Setting Checked to False on a box that is already unchecked raises no CheckedChanged
            ' event, so the dependent controls below are disabled explicitly rather than through
            ' the handlers.
            CheckFront2.Checked = False
            CheckFront3.Checked = False
            CheckFront4.Checked = False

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

            TxtBack2.Enabled = False
            TxtBack3.Enabled = False
            TxtBack4.Enabled = False
            BtnBackAdd2.Enabled = False
            BtnBackAdd3.Enabled = False
            BtnBackAdd4.Enabled = False
            BtnBackCancel2.Enabled = False
            BtnBackCancel3.Enabled = False
            BtnBackCancel4.Enabled = False

            ' The pivot-related options start disabled.
            CheckAxisPivot.Enabled = False
            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False

            ' Each format combobox gets the same four style entries from settings, appended in
            ' order. Calling CbxFormats twice on one box would list them twice.
            CbxFormats(CbxFront1)
            CbxFormats(CbxFront2)
            CbxFormats(CbxFront3)
            CbxFormats(CbxFront4)
            CbxFormats(CbxDataFrontPivotFormat)

            ' Fills the pivot selector from GetPivotTableNames. The loop is 1-based, hence the i -
            ' 1 index, and an empty list adds nothing.
            Dim PvtTableNames As New List(Of String)
            PvtTableNames = GetPivotTableNames()
            Dim PvtTableNumber As Integer = PvtTableNames.Count
            For i As Integer = 1 To PvtTableNumber
                CbxDataPivotName.Items.Add(PvtTableNames(i - 1))
            Next

        Catch ex As Exception
            ' Any exception aborts the remaining setup steps, is logged, and the form still opens.
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub

    ''' <summary>
    ''' Moves a checkbox by an offset derived from DPI. Example: DPI 1.25 gives a delta of (1 -
    ''' 1.25) * 10 = -2.5. Left 100 becomes 102.5, which CInt rounds to the even 102. Top moves by
    ''' half the delta, so 100 becomes 101.25 and then 101. At DPI 1 nothing moves.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim RelativeFontSizeDelta As Double = (1 - DPI) * 10
        check.Left = CInt(check.Left - RelativeFontSizeDelta)
        check.Top = CInt(check.Top - RelativeFontSizeDelta / 2)
    End Sub

    Private Sub CbxFormats(cbx As ComboBox)
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)
    End Sub

    ''' <summary>
    ''' Lets the user pick a range in Excel and stores its address in textbox. Returns True only
    ''' when the selection breaks a shape rule and a message was shown. Returns False after success,
    ''' cancel or another error. A destination must be a single cell; a source must be one area that
    ''' is a single row or a single column.
    ''' </summary>
    Private Function ClickEvents(textbox As TextBox, destination As Boolean) As Boolean
        ' The Excel application comes from the add-in's current instance, and all interop objects
        ' below are released in Finally.
        Dim xlapp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim XlWbk As Excel.Workbook = Nothing
        Dim xlsht As Excel.Worksheet = Nothing
        Dim rng As Excel.Range = Nothing
        Dim rngAreas As Excel.Areas = Nothing
        Dim Columns As Excel.Range = Nothing
        Dim Rows As Excel.Range = Nothing


        Try

            ' Brings the Excel window whose title contains the workbook name to the foreground, so
            ' the input box appears over it. If the name has no "/", LastIndexOf returns -1 and
            ' Substring(0) uses the whole name, e.g. "Book1.xlsx".
            XlWbk = xlapp.ActiveWorkbook
            Dim wbName As String = XlWbk.Name
            For Each P As Process In Process.GetProcessesByName("excel")
                If P.MainWindowTitle.Contains(wbName.Substring(wbName.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(P.MainWindowHandle)
                End If
            Next

            ' Hides the wizard so the user can select cells. Finally shows it again on every exit
            ' path.
            Me.Visible = False

            If destination Then
                ' Type 8 makes Excel return a Range, and the current text is offered as the
                ' default. On Cancel Excel returns False, which cannot be assigned to rng. That
                ' exception lands in the InvalidCastException Catch, so textbox keeps its old value.
                rng = xlapp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, textbox.Text,,,,, 8)
            Else
                rng = xlapp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, textbox.Text,,,,, 8)
            End If
            ' A selection with several areas, such as A1:A3,C1:C3, is rejected with a message and
            ' the textbox is left unchanged.
            xlsht = rng.Worksheet
            rngAreas = rng.Areas
            If rngAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Release(rngAreas)
                Release(rng)
                Release(xlsht)
                Release(XlWbk)
                Return True
            Else
                Columns = rng.Columns
                Rows = rng.Rows
                ' A destination must be one cell. B2:C2 fails on its column count and B2:B3 on its
                ' row count, because either count above 1 triggers the message.
                If destination Then
                    If Columns.Count > 1 Or Rows.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        Release(Rows)
                        Release(Columns)
                        Release(rngAreas)
                        Release(rng)
                        Release(xlsht)
                        Release(XlWbk)
                        Return True
                    End If
                Else
                    ' Sources are rejected only when both counts exceed 1. A1:A10 (one column) and
                    ' A1:J1 (one row) pass, while A1:B2 fails.
                    If Columns.Count > 1 And Rows.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        Release(Rows)
                        Release(Columns)
                        Release(rngAreas)
                        Release(rng)
                        Release(xlsht)
                        Release(XlWbk)
                        Return True
                    End If
                End If
                ' Builds a quoted, sheet-qualified address and doubles apostrophes in the sheet
                ' name. Example: sheet "Bob's Data" with A1:A5 gives 'Bob''s Data'!$A$1:$A$5,
                ' since Address with no arguments is absolute. This text is also the default
                ' offered the next time the input box opens.
                textbox.Text = "'" & xlsht.Name.Replace("'", "''") & "'!" & rng.Address
            End If

        Catch ex As InvalidCastException
            'input box cancelled, do nothing
        Catch ex As Exception
            ' Other failures are logged and the function returns False like a cancel.
            Log.Error(ex, "Error in ClickEvents")
        Finally
            ' Finally also runs after the early Returns and the cancel path, so visibility is
            ' always restored and focus moves to BtnCreate.
            Release(Rows)
            Release(Columns)
            Release(rngAreas)
            Release(rng)
            Release(xlsht)
            Release(XlWbk)
            Me.Visible = True
            BtnCreate.Focus()
        End Try
        Return False
    End Function

    'Front check events
    Private Sub BtnFrontAdd1_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd1.Click
        Try
            ' Source pickers call ClickEvents with destination False, so the single row or column
            ' rule applies. The returned Boolean is not used.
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

    'Axis check events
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

    'Backside check events
    Private Sub BtnBackAdd1_Click(sender As Object, e As EventArgs) Handles BtnBackAdd1.Click
        Try
            ' Back area 1 uses the same source rule as the front and axis pickers.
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

    'Destination check events
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ' The only picker that passes True, so it demands a single cell.
            ClickEvents(TxtDest, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try

    End Sub

    'Cancel front area click events
    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        Try
            ' Clearing only empties the textbox; Excel is not involved.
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

    Private Sub BtnFrontCancel3_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel3.Click
        Try
            TxtFront3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub

    'Cancel Axis area click events
    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        Try
            TxtXaxis1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
            TxtXaxis2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel3_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel3.Click
        Try
            TxtXaxis3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel4_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel4.Click
        Try
            TxtXaxis4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub

    'Cancel Backside area click events
    Private Sub BtnBackCancel1_Click(sender As Object, e As EventArgs) Handles BtnBackCancel1.Click
        Try
            TxtBack1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel2_Click(sender As Object, e As EventArgs) Handles BtnBackCancel2.Click
        Try
            TxtBack2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel3_Click(sender As Object, e As EventArgs) Handles BtnBackCancel3.Click
        Try
            TxtBack3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel4_Click(sender As Object, e As EventArgs) Handles BtnBackCancel4.Click
        Try
            TxtBack4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel4_Click event")
        End Try
    End Sub

    'Cancel Destination area click event
    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Row 2 front and back controls are switched together. Unchecking also empties both textboxes
    ''' and resets the combobox text, so no address or style remains from a disabled row.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront2.CheckedChanged
        Try
            If CheckFront2.Checked Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
                TxtBack2.Enabled = True
                BtnBackAdd2.Enabled = True
                BtnBackCancel2.Enabled = True
            Else
                TxtFront2.Enabled = False
                TxtFront2.Text = ""
                CbxFront2.Enabled = False
                CbxFront2.ResetText()
                BtnFrontAdd2.Enabled = False
                BtnFrontCancel2.Enabled = False
                TxtBack2.Enabled = False
                TxtBack2.Text = ""
                BtnBackAdd2.Enabled = False
                BtnBackCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront2_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same pairing as row 2, applied to the row 3 controls.
    ''' </summary>
    Private Sub CheckFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront3.CheckedChanged
        Try
            If CheckFront3.Checked Then
                TxtFront3.Enabled = True
                CbxFront3.Enabled = True
                BtnFrontAdd3.Enabled = True
                BtnFrontCancel3.Enabled = True
                TxtBack3.Enabled = True
                BtnBackAdd3.Enabled = True
                BtnBackCancel3.Enabled = True
            Else
                TxtFront3.Enabled = False
                TxtFront3.Text = ""
                CbxFront3.Enabled = False
                CbxFront3.ResetText()
                BtnFrontAdd3.Enabled = False
                BtnFrontCancel3.Enabled = False
                TxtBack3.Enabled = False
                TxtBack3.Text = ""
                BtnBackAdd3.Enabled = False
                BtnBackCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront3_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same pairing as row 2, applied to the row 4 controls.
    ''' </summary>
    Private Sub CheckFront4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront4.CheckedChanged
        Try
            If CheckFront4.Checked Then
                TxtFront4.Enabled = True
                CbxFront4.Enabled = True
                BtnFrontAdd4.Enabled = True
                BtnFrontCancel4.Enabled = True
                TxtBack4.Enabled = True
                BtnBackAdd4.Enabled = True
                BtnBackCancel4.Enabled = True
            Else
                TxtFront4.Enabled = False
                TxtFront4.Text = ""
                CbxFront4.Enabled = False
                CbxFront4.ResetText()
                BtnFrontAdd4.Enabled = False
                BtnFrontCancel4.Enabled = False
                TxtBack4.Enabled = False
                TxtBack4.Text = ""
                BtnBackAdd4.Enabled = False
                BtnBackCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Axis rows have no combobox. Unchecking empties the address and disables its picker buttons.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis1.CheckedChanged
        Try
            If CheckAxis1.Checked Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True
                BtnAxisCancel1.Enabled = True
            Else
                TxtXaxis1.Enabled = False
                TxtXaxis1.Text = ""
                BtnAxisAdd1.Enabled = False
                BtnAxisCancel1.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAxis2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis2.CheckedChanged
        Try
            If CheckAxis2.Checked Then
                TxtXaxis2.Enabled = True
                BtnAxisAdd2.Enabled = True
                BtnAxisCancel2.Enabled = True
            Else
                TxtXaxis2.Enabled = False
                TxtXaxis2.Text = ""
                BtnAxisAdd2.Enabled = False
                BtnAxisCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAxis3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis3.CheckedChanged
        Try
            If CheckAxis3.Checked Then
                TxtXaxis3.Enabled = True
                BtnAxisAdd3.Enabled = True
                BtnAxisCancel3.Enabled = True
            Else
                TxtXaxis3.Enabled = False
                TxtXaxis3.Text = ""
                BtnAxisAdd3.Enabled = False
                BtnAxisCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckAxis4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis4.CheckedChanged
        Try
            If CheckAxis4.Checked Then
                TxtXaxis4.Enabled = True
                BtnAxisAdd4.Enabled = True
                BtnAxisCancel4.Enabled = True
            Else
                TxtXaxis4.Enabled = False
                TxtXaxis4.Text = ""
                BtnAxisAdd4.Enabled = False
                BtnAxisCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Marking every key press as handled blocks typing, so the value can only come from choosing a
    ''' list entry.
    ''' </summary>
    Private Sub CbxFront1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFront3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront3.KeyPress
        e.Handled = True
    End Sub

End Class
