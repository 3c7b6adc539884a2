' Drives a step-by-step wizard that collects Excel ranges and settings for a variance chart of the
' kind named by the string passed to the constructor. The constructor scales the check boxes and
' the window for the screen DPI, parks the step panels out of view, disables the optional series
' and axis slots, fills the style combo boxes and loads the pivot table names. Each Add button
' passes its text box to ClickEvents, which hides the form, lets the user pick a range in Excel,
' checks its shape and writes a sheet-qualified address back into that text box. The Cancel
' buttons clear their text box.
Imports Microsoft.Office.Interop
Imports PelreZo.VELBENO_assets
Imports System.Math
Imports PelreZo.VELBENO_Settings

Partial Public Class FrmChtCreatorVarianceWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls declared WithEvents here so that the Handles clauses on the event procedures below
    ''' can bind to them.
    ''' </summary>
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

#Region "declaration"
    'Main declarations
    Dim DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics)
    ''' <summary>
    ''' Starts at 0 before any step has been shown.
    ''' </summary>
    Dim currentStep As Integer = 0
    ''' <summary>
    ''' Two anchor points for the step panels: ptRest at x 1000 lies at the right edge of the
    ''' 1000-wide form, so a panel placed there is out of view.
    ''' </summary>
    Dim ptStart As New System.Drawing.Point(220, 105)
    Dim ptRest As New System.Drawing.Point(1000, 500)
    ''' <summary>
    ''' Start position of the Next button on the first step.
    ''' </summary>
    Dim ptNextBtnStart As New System.Drawing.Point(722, 547)
    ''' <summary>
    ''' Back colours for the navigation buttons: grey when disabled, then darker shades of green for
    ''' the normal, hover and pressed states.
    ''' </summary>
    Dim BtnBackColorDisabled As Color = Drawing.Color.FromArgb(210, 210, 210)
    Dim BtnBackColorEnabledMain As Color = Drawing.Color.FromArgb(56, 114, 70)
    Dim BtnBackColorEnabledOver As Color = Drawing.Color.FromArgb(43, 92, 55)
    Dim BtnBackColorEnabledDown As Color = Drawing.Color.FromArgb(33, 74, 47)
    ''' <summary>
    ''' The label fonts differ only in weight, regular or bold, and both are passed through the DPI
    ''' font helper so they match the scaled controls.
    ''' </summary>
    Dim LabelFontDisabled As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Dim LabelFontActive As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)
    '''DECLARE function variance
    Dim ChartTypeName As String
#End Region


#Region "FrmChtCreatorVarianceWIZ Load and Exit - Initialization of form components and declaration of events"

    '''  1.  USER FORM  INITIALIZE
    Public Sub New(ChartTypeString As String)
        InitializeComponent()
        ' Computed but not used in the constructor; CheckPosition computes the same value itself.
        Dim DPI_adjusted_progressbar As Double = (1 - DPI) * 10
        ' Each check box is shifted by the DPI offset before the control-wide DPI pass below.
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
        ' Any failure during setup is logged and the form is still created, with whatever setup
        ' steps ran before the failure.
        Try
            ' Back stays disabled on the first step, and its hover and pressed colours are set to
            ' the same grey so that it shows no visual reaction.
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart

            ' Create is hidden and parked at ptRest until the wizard reaches the end.
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            ' All step panels start out of view at ptRest; each is given the same 740 by 440 size.
            PanelStep1.Location = ptRest
            PanelStep2_11.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep22_1.Location = ptRest
            PanelStep3_1.Location = ptRest
            PanelStep4.Location = ptRest
            PanelStep5.Location = ptRest

            PanelStep1.Size = New System.Drawing.Size(740, 440)
            PanelStep2_11.Size = New System.Drawing.Size(740, 440)
            PanelStep2_12.Size = New System.Drawing.Size(740, 440)
            PanelStep2_2.Size = New System.Drawing.Size(740, 440)
            PanelStep22_1.Size = New System.Drawing.Size(740, 440)
            PanelStep3_1.Size = New System.Drawing.Size(740, 440)
            PanelStep4.Size = New System.Drawing.Size(740, 440)
            PanelStep5.Size = New System.Drawing.Size(740, 440)
            ChartTypeName = ChartTypeString
            ' Only these four codes set a preview image; any other string leaves PictureBox1 with
            ' its designer image.
            Select Case ChartTypeName
                Case "VARHORABS"
                    PictureBox1.Image = My.Resources.velbenoVARHOR
                Case "VARHORREL"
                    PictureBox1.Image = My.Resources.velbenoVARHORRELnew
                Case "VARVERABS"
                    PictureBox1.Image = My.Resources.velbenoVARVER
                Case "VARVERREL"
                    PictureBox1.Image = My.Resources.velbenoVARVERREL
            End Select

            ' Height is scaled by 1 + (1 - DPI) / 10 while the width stays 1000, e.g. DPI 1.25
            ' gives 0.975 and a height of CInt(633.75) = 634.
            Dim DPIsize As Double = 1
            If DPI <> 1 Then
                DPIsize = 1 + ((1 - DPI) / 10)
            End If
            Dim NewSize As New System.Drawing.Size(1000, CInt(650 * DPIsize))
            Me.Size = NewSize
            ' Only the first slot of each series group starts active: optional front and back
            ' slots 2 to 4 are unchecked and their text boxes, combo boxes and buttons are
            ' disabled, and every axis field and button is disabled.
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

            CheckBack2.Checked = False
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

            ' The pivot-related options start disabled.
            CheckAxisPivot.Enabled = False
            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False

            ' Positive is the default variance orientation.
            RadioVarPositive.Checked = True
            ' Each style combo box gets the same four entries in the same order, so item index 0
            ' to 3 always maps to scenario 1 to 4.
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
            ' 20220225 Data Connector Pivot -------------------------------
            Dim selected As New List(Of String)
            selected = VELBENO_DataConnector.GetPivotTableNames()
            ' Adds the names in list order by converting the 1-based counter to a 0-based index;
            ' an empty list adds nothing.
            For i = 1 To selected.Count
                CbxDataPivotName.Items.Add(selected(i - 1))
            Next
            '------------------------------------------------------------------------------
        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub

    ' Check boxes positioning
    Private Sub CheckPosition(check As CheckBox)
        ' With DPI 1.25 the offset is (1 - 1.25) * 10 = -2.5, so the box moves 2.5 right and 1.25
        ' down; CInt rounds half to even, so Left 100 becomes 102.
        Dim DPI_adjusted_progressbar As Double = (1 - DPI) * 10
        check.Left = CInt(check.Left - DPI_adjusted_progressbar)
        check.Top = CInt(check.Top - DPI_adjusted_progressbar / 2)
    End Sub

    ' Formats items
    Private Sub CbxFormats(cbx As ComboBox)
        ' Reads the four style names from the user settings at call time, so later changes to the
        ' settings are not reflected in combo boxes already filled.
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)
    End Sub

    ''' <summary>
    ''' Lets the user pick a range in Excel for txtTarget and returns True only when the pick was
    ''' rejected: more than one area, a destination larger than one cell, or a source that spans
    ''' several rows and several columns. It returns False on success and also on any exception,
    ''' including Cancel in the input box, and leaves the text unchanged in those cases.
    ''' </summary>
    Private Function ClickEvents(txtTarget As TextBox, destination As Boolean) As Boolean
        Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim wb As Excel.Workbook = Nothing
        Dim userRng As Excel.Range = Nothing
        Dim ws As Excel.Worksheet = Nothing
        Dim areas As Excel.Areas = Nothing
        Dim columns As Excel.Range = Nothing
        Dim rows As Excel.Range = Nothing
        Dim rowCount As Integer
        Dim columnCount As Integer
        Try
            wb = app.ActiveWorkbook
            Dim workbookName As String = wb.Name
            ' Brings forward each Excel process window whose title contains the workbook name (the
            ' part after the last "/", or the whole name when there is none), so the input box
            ' appears in front of the user.
            Dim proc() As Process = Process.GetProcessesByName("excel")
            Dim filename As String = workbookName.Substring(workbookName.LastIndexOf("/") + 1)
            For Each p In proc
                If p.MainWindowTitle.Contains(filename) Then
                    SetForegroundWindow(p.MainWindowHandle)
                End If
            Next
            ' The wizard is hidden while the user selects cells; the Finally block shows it again
            ' on every path.
            Me.Visible = False
            If destination = True Then
                ' Type 8 makes Excel return a Range; on Cancel Excel returns False instead, the
                ' assignment to a Range throws, and the empty Catch takes over.
                userRng = app.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, txtTarget.Text, Type:=8)
            Else
                userRng = app.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, txtTarget.Text, Type:=8)
            End If
            ws = userRng.Worksheet
            areas = userRng.Areas
            ' Non-contiguous selections such as A1:A3,C1:C3 have two areas and are rejected.
            If areas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(areas)
                VELBENO_COM.Release(userRng)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(wb)
                Return True
            End If
            columns = userRng.Columns
            columnCount = columns.Count
            rows = userRng.Rows
            rowCount = rows.Count
            ' A destination must be exactly one cell, because a single extra row or column is
            ' enough to reject it (Or); a source is rejected only when both counts exceed one
            ' (And), so A1:A10 or A1:J1 passes and A1:B2 does not.
            If destination = True Then
                If columnCount > 1 Or rowCount > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rows)
                    VELBENO_COM.Release(columns)
                    VELBENO_COM.Release(areas)
                    VELBENO_COM.Release(userRng)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(wb)
                    Return True
                End If
            Else
                If columnCount > 1 And rowCount > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(rows)
                    VELBENO_COM.Release(columns)
                    VELBENO_COM.Release(areas)
                    VELBENO_COM.Release(userRng)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(wb)
                    Return True
                End If
            End If
            ' Builds a quoted, sheet-qualified absolute address, doubling any apostrophe in the
            ' sheet name, e.g. sheet Q1'24 with A1:A10 becomes 'Q1''24'!$A$1:$A$10.
            txtTarget.Text = "'" & ws.Name.Replace("'", "''") & "'!" & userRng.Address(ReferenceStyle:=Excel.XlReferenceStyle.xlA1)
        Catch
        Finally
            ' COM references are released in reverse order of acquisition, and the form is shown
            ' again with focus on the Create button whether the pick succeeded, was rejected or
            ' failed.
            VELBENO_COM.Release(rows)
            VELBENO_COM.Release(columns)
            VELBENO_COM.Release(areas)
            VELBENO_COM.Release(userRng)
            VELBENO_COM.Release(ws)
            VELBENO_COM.Release(wb)
            Me.Visible = True
            BtnCreate.Focus()
        End Try
        Return False
    End Function

    ' Set Front values and positions
    Private Sub BtnFrontAdd1_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd1.Click
        ' Each Add handler below follows the same pattern: it calls ClickEvents with its own text
        ' box as a source (destination False), and a rejected pick ends the handler with the text
        ' box left as it was.
        Try
            If ClickEvents(TxtFront1, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd2_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd2.Click
        Try
            If ClickEvents(TxtFront2, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnFrontAdd3_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd3.Click
        Try
            If ClickEvents(TxtFront3, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnFrontAdd4_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd4.Click
        Try
            If ClickEvents(TxtFront4, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd4_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd1_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd1.Click
        Try
            If ClickEvents(TxtXaxis1, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd1_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd2_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd2.Click
        Try
            If ClickEvents(TxtXaxis2, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd3_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd3.Click
        Try
            If ClickEvents(TxtXaxis3, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnAxisAdd4_Click(sender As Object, e As EventArgs) Handles BtnAxisAdd4.Click
        Try
            If ClickEvents(TxtXaxis4, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub
    Private Sub BtnBackAdd1_Click(sender As Object, e As EventArgs) Handles BtnBackAdd1.Click
        Try
            If ClickEvents(TxtBack1, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd1_Click event")
        End Try
    End Sub
    Private Sub BtnBackAdd2_Click(sender As Object, e As EventArgs) Handles BtnBackAdd2.Click
        Try
            If ClickEvents(TxtBack2, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnBackAdd3_Click(sender As Object, e As EventArgs) Handles BtnBackAdd3.Click
        Try
            If ClickEvents(TxtBack3, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnBackAdd4_Click(sender As Object, e As EventArgs) Handles BtnBackAdd4.Click
        Try
            If ClickEvents(TxtBack4, False) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Only the destination picker passes True, which restricts the selection to a single cell and
    ''' uses the destination prompt text.
    ''' </summary>
    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Try
            If ClickEvents(TxtDest, True) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the text box; the matching style combo box keeps its selection.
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

#End Region

End Class
