' Drives a multi-step chart-creation form inside an Excel add-in. The constructor scales the
' layout for the screen DPI, parks every step panel at an off-screen rest point and sets which
' inputs start enabled. It also fills the format combo boxes from user settings and loads the
' workbook's pivot table names. Every "Add" button sends its textbox through ClickEvents, which
' hides the form and lets the user pick a range with Excel's InputBox. ClickEvents then checks the
' range's shape, writes a sheet-qualified address back into the textbox and releases each COM
' object it took. The "Cancel" buttons only clear their textbox.
Imports System.ComponentModel
Imports Microsoft.Office.Core
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Win32
Imports NLog

Partial Public Class FrmChtCreatorVarianceWaterfallWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Evaluated during field initialization, before the constructor body runs, so CheckPosition,
    ''' the two label fonts and the form height all see the same value; the code treats 1 as the
    ''' unscaled case.
    ''' </summary>
    Dim DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics)
    ''' <summary>
    ''' Step counter, starting at 0 for the first step.
    ''' </summary>
    Dim currentStep As Integer = 0
    Dim ptStart As Point = New Point(220, 105)

    ''' <summary>
    ''' The form is 1000 wide, so a panel placed here sits at the right edge outside the visible
    ''' client area; panels are hidden by moving them here instead of toggling Visible.
    ''' </summary>
    Dim ptRest As Point = New Point(1000, 500)
    Dim ptNextBtnStart As New Point(722, 547)
    ''' <summary>
    ''' On a disabled button the hover and pressed colours are set to this same grey, so it gives no
    ''' visual feedback.
    ''' </summary>
    Dim BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    ''' <summary>
    ''' Green shades for an enabled button: normal, mouse-over, then pressed, each darker than the
    ''' last.
    ''' </summary>
    Dim BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Dim BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Dim BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)
    ''' <summary>
    ''' Regular and bold variants of the same DPI-scaled font, for step labels in their inactive and
    ''' active states.
    ''' </summary>
    Dim LabelFontDisabled As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Dim LabelFontActive As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)

    Friend WithEvents Label16 As Label
    Friend WithEvents CbxDataFrontColumnName As ComboBox
    Friend WithEvents CbxDataPivotName As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label19 As Label
    Friend WithEvents PanelStep2_12 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label23 As Label
    Friend WithEvents BtnComparison As Button
    Friend WithEvents BtnBase As Button
    Friend WithEvents LblStep4 As Label
    Friend WithEvents PanelStep4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents RadioVarNeutral As RadioButton
    Friend WithEvents RadioVarPositive As RadioButton
    Friend WithEvents RadioVarNegative As RadioButton

    ''' <summary>
    ''' ChartTypeString picks the preview image; only "HORIZONTAL" and "VERTICAL" are matched, so
    ''' any other value leaves the PictureBox image as designed.
    ''' </summary>
    Public Sub New(ChartTypeString As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim ExtendableAreaX As Double = (1 - DPI) * 10
        ' The checkbox nudges run before LoopDPIThroughControls so that both adjustments apply to
        ' the designer positions.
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
        ' Any exception here is logged and the rest of the setup is skipped, so the form can open
        ' only partly initialized.
        Try
            ' Back is disabled because the wizard opens on its first step.
            BtnBack.Enabled = False

            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest
            ' Panels start parked off-screen and are all given the same 740x440 size, so any of
            ' them fits the same slot when shown.
            PanelStep1.Location = ptRest
            PanelStep2_11.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep22_1.Location = ptRest
            PanelStep3_1.Location = ptRest
            PanelStep4.Location = ptRest
            PanelStep5.Location = ptRest

            PanelStep1.Size = New Size(740, 440)
            PanelStep2_11.Size = New Size(740, 440)
            PanelStep2_12.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep22_1.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)
            PanelStep5.Size = New Size(740, 440)

            ' The chart type is kept in ChartTypeName for later use by the form.
            ChartTypeName = ChartTypeString
            Select Case ChartTypeName
                Case "HORIZONTAL"
                    PictureBox1.Image = My.Resources.velbenoVARWATHOR
                Case "VERTICAL"
                    PictureBox1.Image = My.Resources.velbenoVARWATVER
            End Select

            ' Only the height is DPI-adjusted. At DPI 1 it is 650. At DPI 1.25 the factor is 1 +
            ' (-0.25/10) = 0.975, so 650 * 0.975 = 633.75, which converts to 634; the width stays
            ' 1000.
            Dim MainFormSize As Integer = 650
            Dim ExtendableAreaY As Double = 1
            If DPI <> 1 Then ExtendableAreaY = 1 + ((1 - DPI) / 10)
            Me.Size = New Size(1000, MainFormSize * ExtendableAreaY)

            '-------------------------------------------------------------------------------
            ' STEP1
            CheckFront2.Checked = False
            ' Front rows 2–4 start unchecked, with their textbox, format combo and buttons
            ' disabled; row 1 keeps its designer state. All four axis rows, including row 1, start
            ' disabled.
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

            '-------------------------------------------------------------------------------
            ' STEP2_2
            CheckBack2.Checked = False
            ' Back row 1 is explicitly enabled while rows 2–4 start unchecked and disabled.
            CheckBack3.Checked = False
            CheckBack4.Checked = False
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

            '-------------------------------------------------------------------------------
            ' STEP3
            CheckAxisPivot.Enabled = False

            '-------------------------------------------------------------------------------
            ' STEP4
            CheckGrandTotal.Enabled = False
            ' Grand total and smart sort start disabled, and the positive variance option is the
            ' default choice.
            CheckSmartSort.Enabled = False

            RadioVarPositive.Checked = True
            '-------------------------------------------------------------------------------
            ' STEP5
            CbxFormats(CbxFront1)
            ' Every combo gets the same four style entries in the same order, so a given index
            ' means the same style in each box.
            CbxFormats(CbxFront2)
            CbxFormats(CbxFront3)
            CbxFormats(CbxFront4)
            CbxFormats(CbxBack1)
            CbxFormats(CbxBack2)
            CbxFormats(CbxBack3)
            CbxFormats(CbxBack4)
            CbxFormats(CbxDataFrontPivotFormat)
            CbxFormats(CbxDataBackPivotFormat)

            '-------------------------------------------------------------------------------
            ' DATA
            Dim DataNames As New List(Of String)
            ' Items are copied with a 1-based counter, so index i-1 is read; an empty list adds
            ' nothing, and a Nothing result would throw at Count and be logged by the Catch.
            DataNames = VELBENO_DataConnector.GetPivotTableNames
            For i As Integer = 1 To DataNames.Count

                CbxDataPivotName.Items.Add(DataNames.Item(i - 1))
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
        End Try

    End Sub
    ''' <summary>
    ''' Shifts a checkbox by (1 - DPI) * 10 horizontally and half that vertically. At DPI 1 nothing
    ''' moves. At DPI 1.25 the factor is -2.5, so Left 100 becomes 102.5 and rounds to 102, and Top
    ''' grows by 1.25 before rounding.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim scaleFactor As Double = (1 - DPI) * 10

        check.Left -= scaleFactor
        check.Top -= scaleFactor / 2
    End Sub


    ''' <summary>
    ''' Appends the four style settings without clearing, so calling it twice on one combo lists
    ''' each style twice.
    ''' </summary>
    Private Sub CbxFormats(cbx As ComboBox)
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)

    End Sub


    ''' <summary>
    ''' Returns True when the user's selection is rejected and a message was shown. It returns False
    ''' after success, a cancelled InputBox or any other exception, which the empty Catch swallows.
    ''' The callers ignore the result.
    ''' </summary>
    Private Function ClickEvents(textbox As TextBox, destination As Boolean) As Boolean
        Dim app = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim wrkb As Excel.Workbook = Nothing
        Dim wksh As Excel.Worksheet = Nothing
        Dim rng As Excel.Range = Nothing
        Dim area As Excel.Areas = Nothing
        Dim cols As Excel.Range = Nothing
        Dim rows As Excel.Range = Nothing

        Try
            wrkb = app.ActiveWorkbook
            Dim activeBookName As String = wrkb.Name
            ' Brings forward each Excel window whose title contains the workbook name (the part
            ' after the last "/"), so the InputBox appears in front; with no "/" the whole name is
            ' used.
            For Each p As Process In Process.GetProcessesByName("excel")
                If p.MainWindowTitle.Contains(activeBookName.Substring(activeBookName.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(p.MainWindowHandle)
                End If
            Next

            ' The form is hidden while the user selects cells and shown again in Finally.
            Visible = False

            If destination Then
                ' Type 8 makes Excel return a Range, prefilled with the textbox's current address.
                ' On Cancel Excel returns False, the assignment throws, and the textbox stays
                ' unchanged.
                rng = app.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, textbox.Text, Type:=8)
            Else
                rng = app.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, textbox.Text, Type:=8)
            End If


            wksh = rng.Worksheet
            area = rng.Areas
            ' Multi-area selections such as A1:A5,C1:C5 are refused.
            If area.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, vbInformation, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(area)
                VELBENO_COM.Release(rng)
                VELBENO_COM.Release(wksh)
                VELBENO_COM.Release(wrkb)
                Return True
            End If

            cols = rng.Columns
            rows = rng.Rows
            ' A destination must be one cell. A data range is refused only when it spans several
            ' rows and several columns: A1:A10 and A1:C1 pass, but A1:B2 does not.
            If destination Then
                If cols.Count > 1 Or rows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rows)
                    VELBENO_COM.Release(cols)
                    VELBENO_COM.Release(area)
                    VELBENO_COM.Release(rng)
                    VELBENO_COM.Release(wksh)
                    VELBENO_COM.Release(wrkb)
                    Return True
                End If
            Else
                If cols.Count > 1 And rows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rows)
                    VELBENO_COM.Release(cols)
                    VELBENO_COM.Release(area)
                    VELBENO_COM.Release(rng)
                    VELBENO_COM.Release(wksh)
                    VELBENO_COM.Release(wrkb)
                    Return True
                End If
            End If

            ' The sheet name is quoted with embedded apostrophes doubled, so a sheet named O'Hara
            ' gives 'O''Hara'!$A$1:$A$10; Address() yields absolute references by default.
            textbox.Text = "'" & wksh.Name.Replace("'", "''") & "'" & "!" & rng.Address()

        Catch

        Finally
            ' Finally runs on every return path, releases the COM objects in reverse order of
            ' acquisition, re-shows the form and moves focus to the create button.
            VELBENO_COM.Release(rows)
            VELBENO_COM.Release(cols)
            VELBENO_COM.Release(area)
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(wksh)
            VELBENO_COM.Release(wrkb)

            Visible = True
            BtnCreate.Focus()
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Each Add handler passes its own textbox to ClickEvents in data-range mode and logs anything
    ''' that escapes.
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
    ''' Only the destination picker uses destination mode, which limits the selection to a single
    ''' cell.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ClickEvents(TxtDest, True)

        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel clears only the textbox text; the matching checkbox and format combo are left as they
    ''' are.
    ''' </summary>
    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        Try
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

End Class
