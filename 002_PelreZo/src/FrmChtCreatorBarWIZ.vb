' Drives a multi-step chart-creation wizard form over Excel. The constructor parks every step
' panel at one point out of view, nudges checkboxes by a DPI-derived offset, disables the optional
' inputs and fills the format and pivot-table combo boxes. Each Add button calls ClickEvents,
' which hides the form, raises the workbook's Excel window, lets the user pick a range through
' Excel's InputBox and writes a sheet-qualified address back into the matching textbox; the Cancel
' buttons clear that textbox again. The DPI field feeds the font fields, CheckPosition and the
' form-height calculation, and InitializeComponent has to run before any control is touched.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class FrmChtCreatorBarWIZ
    Inherits System.Windows.Forms.Form


#Region "Settings"
    'Global variables for the magnification settings
    Dim DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics)
    Dim currentStep As Integer = 0
    Dim ptStart As System.Drawing.Point = New System.Drawing.Point(220, 105)
    ''' <summary>
    ''' Parking point for panels and buttons that are not on the current step; with the form 1000
    ''' wide, x = 1000 lies beyond the visible client area.
    ''' </summary>
    Dim ptRest As System.Drawing.Point = New System.Drawing.Point(1000, 500)
    ''' <summary>
    ''' Starting spot for BtnNext; meanwhile BtnCreate is parked at ptRest.
    ''' </summary>
    Dim ptNextBtnStart As System.Drawing.Point = New System.Drawing.Point(722, 547)
    ''' <summary>
    ''' Grey used for BtnBack's normal, hover and pressed states so a disabled button shows no hover
    ''' change; the three greens below get darker from normal to hover to pressed.
    ''' </summary>
    Dim BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    Dim BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Dim BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Dim BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so DPI is already
    ''' set when these 11 pt Segoe UI fonts are passed through DPI_SetFont.
    ''' </summary>
    Dim LabelFontDisabled As System.Drawing.Font = VELBENO_DPI.DPI_SetFont(New System.Drawing.Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Dim LabelFontActive As System.Drawing.Font = VELBENO_DPI.DPI_SetFont(New System.Drawing.Font("Segoe UI", 11, FontStyle.Bold), DPI)

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls; the constructor already uses the
    ''' checkboxes and combos, so they must exist once InitializeComponent returns.
    ''' </summary>
    Friend WithEvents CheckGrandTotal As CheckBox
    Friend WithEvents CheckSmartSort As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents CbxDataFrontPivotFormat As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents CbxDataFrontColumnName As ComboBox
    Friend WithEvents CbxDataPivotName As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents CheckPivotBack As CheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label19 As Label

    ''' <summary>
    ''' InitializeComponent must come first because everything after it reads or moves controls;
    ''' errors inside the Try are logged and the form is still returned, possibly half set up.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim labeldisplacement As Double = (1 - DPI) * 10
        ' Checkboxes are shifted by the DPI offset before the control-wide VELBENO_DPI pass below.
        CheckPosition(CheckFront2)
        CheckPosition(CheckFront3)
        CheckPosition(CheckFront4)
        CheckPosition(CheckBack1)
        CheckPosition(CheckBack2)
        CheckPosition(CheckBack3)
        CheckPosition(CheckBack4)
        CheckPosition(CheckAxis1)
        CheckPosition(CheckAxis2)
        CheckPosition(CheckAxis3)
        CheckPosition(CheckAxis4)
        CheckPosition(CheckPivotBack)
        CheckPosition(CheckAxisPivot)
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckSmartSort)

        VELBENO_DPI.LoopDPIThroughControls(Me)

        Try


            ' BtnBack starts disabled, with all three colour states grey; BtnNext is shown at its
            ' start point and BtnCreate hidden at ptRest.
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            ' All six step panels start stacked at ptRest with one common 740 by 440 size.
            PanelStep1.Location = ptRest
            PanelStep2_1.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep22_1.Location = ptRest
            PanelStep3_1.Location = ptRest
            PanelStep4.Location = ptRest

            PanelStep1.Size = New Size(740, 440)
            PanelStep2_1.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep22_1.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)

            ' Height scales by 1 + (1 − DPI) / 10: at DPI 1.25 the factor is 0.975 and 650 × 0.975
            ' = 633.75 becomes 634 in Size; at DPI 1 it stays 650.
            Dim factor As Double = 1
            If DPI <> 1 Then factor = 1 + ((1 - DPI) / 10)
            Me.Size = New Size(1000, 650 * factor)

            'default states & settings step 1
            'Front area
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
            'Background area
            CheckBack1.Checked = False
            CheckBack2.Checked = False
            CheckBack3.Checked = False
            CheckBack4.Checked = False
            TxtBack1.Enabled = False
            TxtBack2.Enabled = False
            TxtBack3.Enabled = False
            TxtBack4.Enabled = False
            CbxBack1.Enabled = False
            CbxBack2.Enabled = False
            CbxBack3.Enabled = False
            CbxBack4.Enabled = False
            BtnBackAdd1.Enabled = False
            BtnBackAdd2.Enabled = False
            BtnBackAdd3.Enabled = False
            BtnBackAdd4.Enabled = False
            BtnBackCancel1.Enabled = False
            BtnBackCancel2.Enabled = False
            BtnBackCancel3.Enabled = False
            BtnBackCancel4.Enabled = False
            ' The pivot-related checkboxes also start disabled.
            CheckAxisPivot.Enabled = False
            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False


            'Populate styles
            CbxFormats(CbxFront1)
            CbxFormats(CbxFront2)
            CbxFormats(CbxFront3)
            CbxFormats(CbxFront4)
            CbxFormats(CbxBack1)
            CbxFormats(CbxBack2)
            CbxFormats(CbxBack3)
            CbxFormats(CbxBack4)
            CbxFormats(CbxDataFrontPivotFormat)
            CbxFormats(CbxDataBackPivotFormat)

            'Populate pivot tables
            Dim pivots As New List(Of String)
            pivots = VELBENO_DataConnector.GetPivotTableNames()
            For i As Integer = 1 To pivots.Count
                CbxDataPivotName.Items.Add(pivots(i - 1))
            Next

            'default states & settings step 2.2
            CbxDataBackColumnName.Enabled = False
            CbxDataBackColumnName.SelectedIndex = -1
            CbxDataBackColumnName.Text = ""
            CbxDataBackPivotFormat.Enabled = False
            CbxDataBackPivotFormat.SelectedIndex = -1
            CbxDataBackPivotFormat.Text = ""

        Catch ex As Exception
            ' Logged only; the constructor does not rethrow, so the form opens with whatever setup
            ' finished before the failure.
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub
    ''' <summary>
    ''' Moves a checkbox by (1 − DPI) × 10 left and half that up; at DPI 1.25 the offset is −2.5, so
    ''' the box moves right about 2.5 and down about 1.25 pixels after rounding to integer
    ''' coordinates, and at DPI 1 it stays put.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim labeldisplacement As Double = (1 - DPI) * 10
        check.Left -= labeldisplacement
        check.Top -= labeldisplacement / 2
    End Sub

    ''' <summary>
    ''' Appends the four style names from My.Settings rather than replacing the list, so a second
    ''' call on the same combo would list each style twice.
    ''' </summary>
    Private Sub CbxFormats(cbx As ComboBox)
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)
    End Sub

#End Region
#Region "Main Method"

    'Main functionality integrated into the click events
    Private Function ClickEvents(textbox As System.Windows.Forms.TextBox, destination As Boolean) As Boolean


        ' Returns True when a picked range fails the area or shape checks, and False after a
        ' successful pick, a cancelled box or any error; every caller here ignores the result. COM
        ' objects start as Nothing so the Finally block can release whatever was obtained.
        Dim app As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim wb As Workbook = Nothing
        Dim ws As Worksheet = Nothing
        Dim Range As Range = Nothing
        Dim areas As Areas = Nothing
        Dim column As Range = Nothing
        Dim row As Range = Nothing
        Try
            'Set the active workbook
            wb = app.ActiveWorkbook
            Dim wbTitle As String = wb.Name

            'Force the user form to be on top
            Dim p() As Process = Process.GetProcessesByName("excel")
            For Each pr As Process In p
                If pr.MainWindowTitle.Contains(wbTitle.Substring(wbTitle.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(pr.MainWindowHandle)
                End If
            Next pr

            'create the inputbox
            Me.Visible = False
            ' Type:=8 makes Excel's InputBox return a Range, prefilled with the textbox's current
            ' address; a cancelled box returns False instead, the assignment fails, the empty
            ' Catch swallows it and the textbox stays unchanged.
            If destination = True Then
                Range = app.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE,
                     textbox.Text, Type:=8)
            Else
                Range = app.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE,
                     textbox.Text, Type:=8)
            End If
            ' The sheet is kept so the final address can carry its name, wrapped in single quotes
            ' with embedded quotes doubled: sheet Q'4 and range A1:A10 give 'Q''4'!$A$1:$A$10.
            ws = Range.Worksheet
            areas = Range.Areas

            'areas active?
            If areas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTITLE)

                VELBENO_COM.Release(areas)
                VELBENO_COM.Release(Range)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(wb)
                Return True
            End If

            'columns or rows count = 1
            column = Range.Columns
            row = Range.Rows
            ' A destination must be a single cell: both Columns.Count and Rows.Count must be 1, so
            ' A1:A5 is rejected.
            If destination = True Then
                'destination
                If column.Count > 1 Or row.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTITLE)

                    VELBENO_COM.Release(row)
                    VELBENO_COM.Release(column)
                    VELBENO_COM.Release(areas)
                    VELBENO_COM.Release(Range)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(wb)
                    Return True
                End If
            Else
                ' A source range only needs one dimension of 1: A1:A10 and A1:F1 pass, while A1:B2
                ' fails because both counts exceed 1.
                If column.Count > 1 And row.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTITLE)

                    VELBENO_COM.Release(row)
                    VELBENO_COM.Release(column)
                    VELBENO_COM.Release(areas)
                    VELBENO_COM.Release(Range)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(wb)
                    Return True
                End If
            End If

            'Return only address
            textbox.Text = "'" + ws.Name.Replace("'", "''") + "'" & "!" & Range.Address
        Catch ex As Exception

        Finally
            ' Releases run in reverse order of acquisition, from the row and column ranges back to
            ' the workbook; the Excel Application reference is not released here. Focus moves to
            ' BtnCreate once the form reappears.
            VELBENO_COM.Release(row)
            VELBENO_COM.Release(column)
            VELBENO_COM.Release(areas)
            VELBENO_COM.Release(Range)
            VELBENO_COM.Release(ws)
            VELBENO_COM.Release(wb)
            Me.Visible = True
            BtnCreate.Focus()
        End Try
        Return False
    End Function
#Region "ClickEvents"
    ''' <summary>
    ''' Each Add button passes its own textbox with destination False; the Try here catches
    ''' exceptions that escape ClickEvents' own Finally block.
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
    ''' The only handler passing True, so TxtDest gets the single-cell check.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ClickEvents(TxtDest, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

#End Region

#Region "Cancel Button Events"
    'cancel the BtnFrontAdd1_Click
    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        ' Each Cancel button only clears its paired textbox; checkbox states, combo selections and
        ' enabled states stay as they were.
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

    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub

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


#End Region

#End Region

End Class
