' A multi-step Windows Forms wizard that collects Excel range references and display options for a
' chart, with each step held on its own panel. The constructor adjusts the layout for screen DPI,
' moves every step panel out of sight, sets which inputs start enabled, and fills the format and
' pivot table lists. ClickEvents is the shared path for the range buttons: it hides the form,
' brings Excel to the front, and asks for a range through Excel's InputBox. It then checks the
' shape of the selection and writes a sheet-qualified address into the given textbox. Each button
' handler only calls ClickEvents and logs any exception.
Imports XL = Microsoft.Office.Interop.Excel
Imports NLog

Partial Public Class FrmChtCreatorTornadoWIZ
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents BtnLeftAdd As Button
    Friend WithEvents BtnRightAdd As Button
    Friend WithEvents BtnLeftCancel As Button
    Friend WithEvents BtnRightCancel As Button
    Friend WithEvents CheckPlotInside As CheckBox
    Friend WithEvents CheckPlotGap As CheckBox
    Friend WithEvents LblLabelRight As Label
    Friend WithEvents TxtLabelRight As TextBox
    Friend WithEvents LblLabelLeft As Label
    Friend WithEvents TxtLabelLeft As TextBox
    Friend WithEvents CheckTopLabel As CheckBox
    Friend WithEvents CheckPivotLabels As CheckBox

    ''' <summary>
    ''' DPI is read once, while the form is being constructed, and is used below for checkbox
    ''' offsets, label fonts and the form height.
    ''' </summary>
    Dim DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics())
    Dim currentStep As Int16 = 0
    Dim ptStart As New Point(220, 105)
    ''' <summary>
    ''' The form is 1000 wide, so a panel or button moved to ptRest lies outside the visible client
    ''' area; this is how steps are hidden instead of setting Visible.
    ''' </summary>
    Dim ptRest As New Point(1000, 500)
    Dim ptNextBtnStart As New Point(722, 547)
    ''' <summary>
    ''' When disabled, the normal, hover and pressed colours are all set to this one grey, so a
    ''' disabled button gives no hover or click feedback.
    ''' </summary>
    Dim BtnBackColorDisabled As Color = Color.FromArgb(210, 210, 210)
    Dim BtnBackColorEnabledMain As Color = Color.FromArgb(56, 114, 70)
    Dim BtnBackColorEnabledOver As Color = Color.FromArgb(43, 92, 55)
    Dim BtnBackColorEnabledDown As Color = Color.FromArgb(33, 74, 47)
    ''' <summary>
    ''' These are two DPI-scaled versions of the same 11pt Segoe UI font, one regular and one bold.
    ''' </summary>
    Dim LabelFontDisabled As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Regular), DPI)
    Dim LabelFontActive As Font = VELBENO_DPI.DPI_SetFont(New Font("Segoe UI", 11, FontStyle.Bold), DPI)
    Public Sub New()
        InitializeComponent()
        Dim OffsetLeft As Double = (1 - DPI) * 10

        'Check and set the location of Checkboxes (offset)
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

        Try
            'Disable BackBtn
            BtnBack.Enabled = False
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

            'Hide Create Btn
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            'Hide the all panels
            PanelStep1.Location = ptRest
            PanelStep2_11.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep22_1.Location = ptRest
            PanelStep3_1.Location = ptRest

            PanelStep4.Location = ptRest
            PanelStep5.Location = ptRest

            'Resize Panels
            PanelStep1.Size = New Size(740, 440)
            PanelStep2_11.Size = New Size(740, 440)
            PanelStep2_12.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep22_1.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)
            PanelStep5.Size = New Size(740, 440)

            Dim Faktor As Double = 1
            ' For example, DPI 1.25 gives Faktor 1 + (-0.25/10) = 0.975, so the height becomes 650
            ' * 0.975 = 633.75, which converts to 634. The width stays at 1000.
            If DPI <> 1 Then Faktor = 1 + (((1 - DPI) / 10))
            'Resize Form
            Me.Size = New Size(1000, 650 * Faktor)

            'Disable Textbox & Buttons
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

            ' The pivot-related checkboxes and the left and right label inputs all start disabled.
            CheckAxisPivot.Enabled = False

            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False

            TxtLabelLeft.Enabled = False
            TxtLabelRight.Enabled = False
            BtnLeftAdd.Enabled = False
            BtnLeftCancel.Enabled = False
            BtnRightAdd.Enabled = False
            BtnRightCancel.Enabled = False
            CheckPlotInside.Enabled = False
            CheckPivotLabels.Enabled = False


            'Init cbx with formats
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

            'Pivot Name
            Dim bereichsName As New List(Of String)
            bereichsName = VELBENO_DataConnector.GetPivotTableNames

            ' The loop counts from 1 and reads i - 1, so every name is added in list order. An
            ' empty list adds nothing.
            For i As Integer = 1 To bereichsName.Count
                CbxDataPivotName.Items.Add(bereichsName(i - 1))
            Next


        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub

    ''' <summary>
    ''' Example: at DPI 1.25, OffsetLeft = (1 - 1.25) * 10 = -2.5 and OffsetTop = -1.25. A checkbox
    ''' at (100, 50) moves to 102.5 and 51.25, which convert to 102 (banker's rounding) and 51. At
    ''' DPI 1 it does not move.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim OffsetLeft As Double = ((1 - DPI) * 10)
        Dim OffsetTop As Double = OffsetLeft / 2
        check.Left = (check.Left - OffsetLeft)
        check.Top = (check.Top - OffsetTop)
    End Sub

    ''' <summary>
    ''' Items are appended, so a second call on the same combobox would duplicate the four entries;
    ''' the constructor calls it once per combobox.
    ''' </summary>
    Private Sub CbxFormats(cbx As ComboBox)
        cbx.Items.Add(My.Settings.StyleActiveScenario1)
        cbx.Items.Add(My.Settings.StyleActiveScenario2)
        cbx.Items.Add(My.Settings.StyleActiveScenario3)
        cbx.Items.Add(My.Settings.StyleActiveScenario4)
    End Sub
    ''' <summary>
    ''' Returns True when a selection was rejected with a message box, and False otherwise. A
    ''' cancelled Type 8 InputBox returns False instead of a Range, so the assignment throws, the
    ''' empty Catch swallows it, and the method returns False with the textbox unchanged.
    ''' </summary>
    Private Function ClickEvents(textbox As TextBox, destination As Boolean, Optional toplabel As Boolean = False) As Boolean
        Dim xlApp As XL.Application = CType(AddinModule.CurrentInstance.ExcelApp, XL.Application)
        Dim xlBook As XL.Workbook = Nothing
        Dim xlSheet As XL.Worksheet = Nothing
        Dim xlRange As XL.Range = Nothing
        Dim xlAreas As XL.Areas = Nothing
        Dim Columns As XL.Range = Nothing
        Dim Rows As XL.Range = Nothing

        Try
            xlBook = xlApp.ActiveWorkbook
            Dim xlWorkbookName As String = xlBook.Name
            ' Every Excel process whose window title contains the workbook name (the part after
            ' the last "/") is brought to the foreground, so the InputBox is not hidden behind
            ' other windows. Each Process object is disposed.
            For Each p As Process In Process.GetProcessesByName("excel")
                If p.MainWindowTitle.Contains(xlWorkbookName.Substring(xlWorkbookName.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(p.MainWindowHandle)
                End If
                p.Dispose()
            Next

            ' The form stays hidden while the user selects cells; Finally makes it visible again
            ' on every path.
            Me.Visible = False


            If destination = True Then
                ' Type:=8 makes the InputBox return a Range. The textbox's current text is passed
                ' as the default, so an earlier selection is prefilled.
                xlRange = xlApp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, textbox.Text, Type:=8)
            Else
                If toplabel Then
                    xlRange = xlApp.InputBox(VELBENO_Language.MsgInputTornadoTopLabel, VELBENO_Language.MsgBoxTITLE, textbox.Text, Type:=8)
                Else
                    xlRange = xlApp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, textbox.Text, Type:=8)
                End If
            End If


            xlSheet = xlRange.Worksheet

            xlAreas = xlRange.Areas

            ' A selection made of several separate areas cannot become one address and is rejected
            ' in every mode.
            If xlAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Release(xlAreas)
                Release(xlRange)
                Release(xlSheet)
                Release(xlBook)
                Return True
            End If

            Columns = xlRange.Columns
            Rows = xlRange.Rows

            ' Destination and top-label selections must be a single cell, so either dimension
            ' above 1 is rejected.
            If destination = True Then
                If Columns.Count > 1 Or Rows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Release(Rows)
                    Release(Columns)
                    Release(xlAreas)
                    Release(xlRange)
                    Release(xlSheet)
                    Release(xlBook)
                    Return True
                End If
            ElseIf toplabel = True Then
                If Columns.Count > 1 Or Rows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTopLabelBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Release(Rows)
                    Release(Columns)
                    Release(xlAreas)
                    Release(xlRange)
                    Release(xlSheet)
                    Release(xlBook)
                    Return True
                End If
            Else
                ' Data selections are checked with And, so only a block with more than one column
                ' and more than one row is rejected. For example, A1:A10 or A1:J1 is accepted, but
                ' A1:B10 is not.
                If Columns.Count > 1 And Rows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    Release(Rows)
                    Release(Columns)
                    Release(xlAreas)
                    Release(xlRange)
                    Release(xlSheet)
                    Release(xlBook)
                    Return True
                End If
            End If

            ' Single quotes in the sheet name are doubled, which is Excel's escaping rule, and the
            ' name is wrapped in quotes. For example, sheet Q1's and range A1:A10 give
            ' 'Q1''s'!$A$1:$A$10.
            textbox.Text = "'" & xlSheet.Name.Replace("'", "''") & "'!" & xlRange.Address

        Catch ex As Exception
        Finally
            ' COM references are released in reverse order of acquisition. Then the form is shown
            ' again and focus moves to BtnCreate.
            Release(Rows)
            Release(Columns)
            Release(xlAreas)
            Release(xlRange)
            Release(xlSheet)
            Release(xlBook)
            Me.Visible = True
            BtnCreate.Focus()
        End Try
        Return False
    End Function


    ''' <summary>
    ''' The return value is ignored here. Passing False as destination applies the column-or-row
    ''' rule, so a single column or a single row is accepted.
    ''' </summary>
    Private Sub BtnFrontAdd1_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd1.Click
        Try
            ClickEvents(TxtFront1, False)


        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the first front row, but it writes into TxtFront2.
    ''' </summary>
    Private Sub BtnFrontAdd2_Click(sender As Object, e As EventArgs) Handles BtnFrontAdd2.Click
        Try
            ClickEvents(TxtFront2, False)


        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd2_Click event")
        End Try
    End Sub
End Class
