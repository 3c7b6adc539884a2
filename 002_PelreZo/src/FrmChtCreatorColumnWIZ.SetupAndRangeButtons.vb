Imports Excel = Microsoft.Office.Interop.Excel

Partial Class FrmChtCreatorColumnWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three pivot options start disabled in the constructor and are enabled only while a
    ''' non-empty pivot is selected. Their ticked states go to the chart call only in pivot mode.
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
    ''' Field initializers run before the constructor body, so DPI is already set when
    ''' CheckPosition, the font fields and the form-height factor read it.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics())
    ''' <summary>
    ''' Starts at 0 to match the step-0 layout the constructor builds. Next and Back add or subtract
    ''' one from it, and ShowStep stores the adjusted step.
    ''' </summary>
    Private currentStep As Integer = 0
    ''' <summary>
    ''' Exactly one step panel sits at ptStart. Every other panel is parked at ptRest, whose x of
    ''' 1000 equals the form width set in the constructor, so parked panels lie outside the visible
    ''' area.
    ''' </summary>
    Private ptStart As Point = New Point(220, 105)
    Private ptRest As Point = New Point(1000, 500)
    ''' <summary>
    ''' On the last step, Create is placed 12 pixels right of and below this point, in the spot Next
    ''' gives up.
    ''' </summary>
    Private ptNextBtnStart As Point = New Point(722, 547)
    ''' <summary>
    ''' The Back button turns grey when disabled, and its hover and pressed colours match that grey
    ''' so it gives no feedback. When enabled, the three shades darken from normal to hover to
    ''' pressed.
    ''' </summary>
    Private BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    Private BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Private BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Private BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)
    ''' <summary>
    ''' Both step-label fonts are scaled once by DPI. Only the current step's label gets the bold
    ''' font.
    ''' </summary>
    Private LabelFontDisabled As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Private LabelFontActive As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)

    ''' <summary>
    ''' InitializeComponent must run first because every control used below is created there. Front
    ''' slot 1 has no checkbox to reposition because it is always in use.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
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
        ' The checkbox shifts above run before this pass over all controls, so the two adjustments
        ' combine for those checkboxes.
        VELBENO_DPI.LoopDPIThroughControls(Me)
        Try
            ' This sets up step 0 to match ShowStep case 0, except that the arrow is not moved and
            ' the step labels keep their designer fonts.
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest
            PanelStep1.Location = ptRest
            PanelStep2_1.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep22_1.Location = ptRest
            PanelStep3_1.Location = ptRest
            PanelStep4.Location = ptRest
            ' All six panels get the same size, so moving one to ptStart covers the same area
            ' whichever step is shown.
            PanelStep1.Size = New Size(740, 440)
            PanelStep2_1.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep22_1.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)
            ' The height shrinks slightly as DPI rises. For example, DPI 1.25 gives factor 1 + (1
            ' - 1.25) / 10 = 0.975, so the height is CInt(650 × 0.975) = 634. At DPI 1 the height
            ' stays 650, and the width is always 1000.
            Dim factor As Double = 1
            If DPI <> 1 Then
                factor = 1 + (1 - DPI) / 10
            End If
            Me.Size = New Size(1000, CInt(650 * factor))
            ' Optional front and back slots start unticked, and their text boxes, format lists and
            ' buttons are disabled. Front slot 1 is left enabled. All four x-axis slots start
            ' disabled.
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
            CheckAxisPivot.Enabled = False
            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False
            ' Every format list receives the same four style entries in the same order.
            ' SelectedIndex 0 to 3 therefore means the same style in any list, and the create step
            ' passes these indices on.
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
            ' The pivot list is filled once here. Choosing an entry triggers the rebuild of both
            ' column lists. The loop runs from 1 over a 0-based list, hence i - 1.
            Dim pivotNames As New List(Of String)
            pivotNames = VELBENO_DataConnector.GetPivotTableNames()
            For i As Integer = 1 To pivotNames.Count
                CbxDataPivotName.Items.Add(pivotNames(i - 1))
            Next
            ' The back pivot controls start disabled and empty, matching an unticked
            ' CheckPivotBack. The back format index therefore stays -1 until the box is ticked and
            ' a format is chosen.
            CbxDataBackColumnName.Enabled = False
            CbxDataBackColumnName.SelectedIndex = -1
            CbxDataBackColumnName.Text = ""
            CbxDataBackPivotFormat.Enabled = False
            CbxDataBackPivotFormat.SelectedIndex = -1
            CbxDataBackPivotFormat.Text = ""
        Catch ex As Exception
            ' A failure partway through setup is only logged. The form still opens with whatever
            ' state was reached before the failure.
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub

    ''' <summary>
    ''' The shift is (1 - DPI) × 10 pixels left and half that upward, so it is negative, moving
    ''' right and down, when DPI is above 1. For example, at DPI 1.5 the shift is -5, so Left grows
    ''' by 5 and Top 20 becomes CInt(22.5) = 22 because CInt rounds halves to even. At DPI 1 nothing
    ''' moves. Each call shifts again, so each checkbox must be passed only once.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim shift As Double = (1 - DPI) * 10
        check.Left = CInt(check.Left - shift)
        check.Top = CInt(check.Top - shift / 2)
    End Sub

    ''' <summary>
    ''' Items are appended, not replaced, so a second call on the same list would duplicate the four
    ''' entries.
    ''' </summary>
    Private Sub CbxFormats(cbx As ComboBox)
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)
    End Sub

    ''' <summary>
    ''' The form is hidden so the user can pick cells, and Excel's InputBox with Type 8 returns the
    ''' selection as a Range. A refused selection shows a message and returns True. An accepted one
    ''' writes a sheet-qualified address into txtBox and returns False, as do cancel and errors.
    ''' Every caller ignores the result.
    ''' </summary>
    Private Function ClickEvents(txtBox As TextBox, destination As Boolean) As Boolean
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim wb As Excel.Workbook = Nothing
        Dim ws As Excel.Worksheet = Nothing
        Dim rng As Excel.Range = Nothing
        Dim rngAreas As Excel.Areas = Nothing
        Dim rngColumns As Excel.Range = Nothing
        Dim rngRows As Excel.Range = Nothing
        Try
            wb = xlApp.ActiveWorkbook
            Dim wbName As String = wb.Name
            ' Each Excel process whose window title contains the active workbook's name is brought
            ' to the front. When the name has no "/", LastIndexOf gives -1, so the whole name is
            ' used. Each Process object is disposed whether it matched or not.
            Dim processes() As Process = Process.GetProcessesByName("excel")
            For Each proc As Process In processes
                If proc.MainWindowTitle.Contains(wbName.Substring(wbName.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(proc.MainWindowHandle)
                End If
                proc.Dispose()
            Next
            Me.Visible = False
            If destination Then
                ' When the user cancels, InputBox returns False rather than a Range. The cast then
                ' throws, and the empty Catch leaves the text box unchanged.
                rng = CType(xlApp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, txtBox.Text, Type:=8), Excel.Range)
            Else
                rng = CType(xlApp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, txtBox.Text, Type:=8), Excel.Range)
            End If
            ws = rng.Worksheet
            rngAreas = rng.Areas
            ' A multi-area pick such as A1:A5,C1:C5 is refused. The Finally block still runs after
            ' this Return, so the form reappears.
            If rngAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(rngAreas)
                VELBENO_COM.Release(rng)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(wb)
                Return True
            End If
            rngColumns = rng.Columns
            rngRows = rng.Rows
            ' A destination must be a single cell, so B2:B3 is refused. A data range is refused
            ' only when it has more than one row and more than one column, so A1:A10 and A1:J1
            ' pass but A1:B10 does not.
            If destination Then
                If rngColumns.Count > 1 Or rngRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rngRows)
                    VELBENO_COM.Release(rngColumns)
                    VELBENO_COM.Release(rngAreas)
                    VELBENO_COM.Release(rng)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(wb)
                    Return True
                End If
            ElseIf rngColumns.Count > 1 And rngRows.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(rngRows)
                VELBENO_COM.Release(rngColumns)
                VELBENO_COM.Release(rngAreas)
                VELBENO_COM.Release(rng)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(wb)
                Return True
            End If
            ' The sheet name is quoted, with each apostrophe doubled. A sheet named Q1's data
            ' gives 'Q1''s data'!$A$1:$A$10. The address has no workbook part, so BtnCreate
            ' resolves it through the application's Range.
            txtBox.Text = "'" & ws.Name.Replace("'", "''") & "'!" & rng.Address(ReferenceStyle:=Excel.XlReferenceStyle.xlA1)
        Catch ex As Exception
        Finally
            VELBENO_COM.Release(rngRows)
            VELBENO_COM.Release(rngColumns)
            VELBENO_COM.Release(rngAreas)
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(ws)
            VELBENO_COM.Release(wb)
            ' Every exit restores the form, including refusals, cancel and errors, and focus
            ' returns to Create.
            Me.Visible = True
            BtnCreate.Focus()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Each Add handler passes its own text box and False, so the row-or-column rule applies. Only
    ''' the destination handler passes True.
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

    ''' <summary>
    ''' X-axis picks pass the same shape test as series picks. Their total cell count is compared
    ''' with the series lengths only when Create is pressed.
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
    ''' Passing True switches ClickEvents to the single-cell destination rule and its own prompt
    ''' text.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            ClickEvents(TxtDest, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing only empties the text box and leaves the slot's checkbox as it was. An emptied but
    ''' ticked slot is still sent to DataCheck on Create, while the length counts skip any empty
    ''' box.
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

    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' An emptied x-axis box drops out of the summed axis length that Create compares with the back
    ''' length.
    ''' </summary>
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

    ''' <summary>
    ''' An emptied back box drops out of the summed back length. That total is still raised to at
    ''' least the longest front range before the axis comparison.
    ''' </summary>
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
End Class
