' Builds the dialog where the user picks the Excel ranges for a line chart and then selects them
' back from the workbook. There are four front series slots, four back series slots, four x-axis
' slots and one destination cell. The constructor scales fonts and nudges checkbox positions using
' the factor from DPI_check. It then folds the panels, leaves only the first front slot usable and
' fills every style combo with the same four saved styles. Each Add button routes through
' ClickEvents, which hides the form, lets the user pick a range in Excel, checks its shape and
' writes a sheet-qualified address into the matching text box. The help button shows ToolTip1,
' whose size and painting come from a bitmap resource.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Partial Public Class FrmChtCreatorLine
    Inherits System.Windows.Forms.Form

    'Initialization event
    Sub New()
        InitializeComponent()

        'Adjust form and control sizes based on screen resolution
        Dim resolutionScalingFactor As Single = DPI_check()
        ' The offset grows as the factor moves away from 1. A factor of 1 gives 0, so nothing
        ' moves. A factor of 1.25 gives -2.5, so subtracting it moves each checkbox 2.5 px right
        ' and 1.25 px down. The Double result is rounded when it is stored back into the Integer
        ' Left and Top properties.
        Dim delta As Double = (1.0F - resolutionScalingFactor) * 10

        'Small fine-tuning in element locations
        CheckFront2.Left = CheckFront2.Left - delta
        ' Only these seven checkboxes are shifted, each by the full delta horizontally and half of
        ' it vertically.
        CheckFront2.Top = CheckFront2.Top - delta / 2
        CheckFront3.Left = CheckFront3.Left - delta
        CheckFront3.Top = CheckFront3.Top - delta / 2
        CheckFront4.Left = CheckFront4.Left - delta
        CheckFront4.Top = CheckFront4.Top - delta / 2
        CheckBack1.Left = CheckBack1.Left - delta
        CheckBack1.Top = CheckBack1.Top - delta / 2
        CheckBack2.Left = CheckBack2.Left - delta
        CheckBack2.Top = CheckBack2.Top - delta / 2
        CheckBack3.Left = CheckBack3.Left - delta
        CheckBack3.Top = CheckBack3.Top - delta / 2
        CheckBack4.Left = CheckBack4.Left - delta
        CheckBack4.Top = CheckBack4.Top - delta / 2

        'Fonts
        TxtFront1.Font = New Font(TxtFront1.Font.Name, TxtFront1.Font.Size * resolutionScalingFactor, TxtFront1.Font.Style, GraphicsUnit.Point, 238)
        ' Each control gets a new Font with the same name and style and a point size multiplied by
        ' the factor, so a 9 pt font at factor 0.8 becomes 7.2 pt. The value 238 is passed as the
        ' character-set argument. These lines sit outside the Try below, so an exception here
        ' leaves the constructor instead of being logged.
        TxtFront2.Font = New Font(TxtFront2.Font.Name, TxtFront2.Font.Size * resolutionScalingFactor, TxtFront2.Font.Style, GraphicsUnit.Point, 238)
        TxtFront3.Font = New Font(TxtFront3.Font.Name, TxtFront3.Font.Size * resolutionScalingFactor, TxtFront3.Font.Style, GraphicsUnit.Point, 238)
        TxtFront4.Font = New Font(TxtFront4.Font.Name, TxtFront4.Font.Size * resolutionScalingFactor, TxtFront4.Font.Style, GraphicsUnit.Point, 238)
        TxtBack1.Font = New Font(TxtBack1.Font.Name, TxtBack1.Font.Size * resolutionScalingFactor, TxtBack1.Font.Style, GraphicsUnit.Point, 238)
        TxtBack2.Font = New Font(TxtBack2.Font.Name, TxtBack2.Font.Size * resolutionScalingFactor, TxtBack2.Font.Style, GraphicsUnit.Point, 238)
        TxtBack3.Font = New Font(TxtBack3.Font.Name, TxtBack3.Font.Size * resolutionScalingFactor, TxtBack3.Font.Style, GraphicsUnit.Point, 238)
        TxtBack4.Font = New Font(TxtBack4.Font.Name, TxtBack4.Font.Size * resolutionScalingFactor, TxtBack4.Font.Style, GraphicsUnit.Point, 238)
        TxtXaxis1.Font = New Font(TxtXaxis1.Font.Name, TxtXaxis1.Font.Size * resolutionScalingFactor, TxtXaxis1.Font.Style, GraphicsUnit.Point, 238)
        TxtXaxis2.Font = New Font(TxtXaxis2.Font.Name, TxtXaxis2.Font.Size * resolutionScalingFactor, TxtXaxis2.Font.Style, GraphicsUnit.Point, 238)
        TxtXaxis3.Font = New Font(TxtXaxis3.Font.Name, TxtXaxis3.Font.Size * resolutionScalingFactor, TxtXaxis3.Font.Style, GraphicsUnit.Point, 238)
        TxtXaxis4.Font = New Font(TxtXaxis4.Font.Name, TxtXaxis4.Font.Size * resolutionScalingFactor, TxtXaxis4.Font.Style, GraphicsUnit.Point, 238)
        CbxFront1.Font = New Font(CbxFront1.Font.Name, CbxFront1.Font.Size * resolutionScalingFactor, CbxFront1.Font.Style, GraphicsUnit.Point, 238)
        CbxFront2.Font = New Font(CbxFront2.Font.Name, CbxFront2.Font.Size * resolutionScalingFactor, CbxFront2.Font.Style, GraphicsUnit.Point, 238)
        CbxFront3.Font = New Font(CbxFront3.Font.Name, CbxFront3.Font.Size * resolutionScalingFactor, CbxFront3.Font.Style, GraphicsUnit.Point, 238)
        CbxFront4.Font = New Font(CbxFront4.Font.Name, CbxFront4.Font.Size * resolutionScalingFactor, CbxFront4.Font.Style, GraphicsUnit.Point, 238)
        CbxBack1.Font = New Font(CbxBack1.Font.Name, CbxBack1.Font.Size * resolutionScalingFactor, CbxBack1.Font.Style, GraphicsUnit.Point, 238)
        CbxBack2.Font = New Font(CbxBack2.Font.Name, CbxBack2.Font.Size * resolutionScalingFactor, CbxBack2.Font.Style, GraphicsUnit.Point, 238)
        CbxBack3.Font = New Font(CbxBack3.Font.Name, CbxBack3.Font.Size * resolutionScalingFactor, CbxBack3.Font.Style, GraphicsUnit.Point, 238)
        CbxBack4.Font = New Font(CbxBack4.Font.Name, CbxBack4.Font.Size * resolutionScalingFactor, CbxBack4.Font.Style, GraphicsUnit.Point, 238)
        LblScenariosFront.Font = New Font(LblScenariosFront.Font.Name, LblScenariosFront.Font.Size * resolutionScalingFactor, LblScenariosFront.Font.Style, GraphicsUnit.Point, 238)
        LblScenariosBack.Font = New Font(LblScenariosBack.Font.Name, LblScenariosBack.Font.Size * resolutionScalingFactor, LblScenariosBack.Font.Style, GraphicsUnit.Point, 238)
        LblChartDataFront.Font = New Font(LblChartDataFront.Font.Name, LblChartDataFront.Font.Size * resolutionScalingFactor, LblChartDataFront.Font.Style, GraphicsUnit.Point, 238)
        LblChartDataBack.Font = New Font(LblChartDataBack.Font.Name, LblChartDataBack.Font.Size * resolutionScalingFactor, LblChartDataBack.Font.Style, GraphicsUnit.Point, 238)
        LblXlabelsFront.Font = New Font(LblXlabelsFront.Font.Name, LblXlabelsFront.Font.Size * resolutionScalingFactor, LblXlabelsFront.Font.Style, GraphicsUnit.Point, 238)
        LblFront.Font = New Font(LblFront.Font.Name, LblFront.Font.Size * resolutionScalingFactor, LblFront.Font.Style, GraphicsUnit.Point, 238)
        LblBack.Font = New Font(LblBack.Font.Name, LblBack.Font.Size * resolutionScalingFactor, LblBack.Font.Style, GraphicsUnit.Point, 238)
        LblDest.Font = New Font(LblDest.Font.Name, LblDest.Font.Size * resolutionScalingFactor, LblDest.Font.Style, GraphicsUnit.Point, 238)
        BtnCreate.Font = New Font(BtnCreate.Font.Name, BtnCreate.Font.Size * resolutionScalingFactor, BtnCreate.Font.Style, GraphicsUnit.Point, 238)
        TxtDest.Font = New Font(TxtDest.Font.Name, TxtDest.Font.Size * resolutionScalingFactor, TxtDest.Font.Style, GraphicsUnit.Point, 238)
        LblSettings.Font = New Font(LblSettings.Font.Name, LblSettings.Font.Size * resolutionScalingFactor, LblSettings.Font.Style, GraphicsUnit.Point, 238)
        CheckFirstMarkers.Font = New Font(CheckFirstMarkers.Font.Name, CheckFirstMarkers.Font.Size * resolutionScalingFactor, CheckFirstMarkers.Font.Style, GraphicsUnit.Point, 238)
        CheckSecondMarkers.Font = New Font(CheckSecondMarkers.Font.Name, CheckSecondMarkers.Font.Size * resolutionScalingFactor, CheckSecondMarkers.Font.Style, GraphicsUnit.Point, 238)
        RadioFrontAll.Font = New Font(RadioFrontAll.Font.Name, RadioFrontAll.Font.Size * resolutionScalingFactor, RadioFrontAll.Font.Style, GraphicsUnit.Point, 238)
        RadioFrontLastPoint.Font = New Font(RadioFrontLastPoint.Font.Name, RadioFrontLastPoint.Font.Size * resolutionScalingFactor, RadioFrontLastPoint.Font.Style, GraphicsUnit.Point, 238)
        RadioFrontLastPoints.Font = New Font(RadioFrontLastPoints.Font.Name, RadioFrontLastPoints.Font.Size * resolutionScalingFactor, RadioFrontLastPoints.Font.Style, GraphicsUnit.Point, 238)
        RadioBackAll.Font = New Font(RadioBackAll.Font.Name, RadioBackAll.Font.Size * resolutionScalingFactor, RadioBackAll.Font.Style, GraphicsUnit.Point, 238)
        RadioBackLastPoint.Font = New Font(RadioBackLastPoint.Font.Name, RadioBackLastPoint.Font.Size * resolutionScalingFactor, RadioBackLastPoint.Font.Style, GraphicsUnit.Point, 238)
        RadioBackLastPoints.Font = New Font(RadioBackLastPoints.Font.Name, RadioBackLastPoints.Font.Size * resolutionScalingFactor, RadioBackLastPoints.Font.Style, GraphicsUnit.Point, 238)

        ' If anything in the remaining setup throws, the error is only logged and the form is
        ' still created, with whatever state had been set up to that point.
        Try
            'Control dimensions
            PanelFront.Size = New Size(PanelFront.Width, PanelFolded)
            ' Front and back panels both start at the PanelFolded height and the settings panel at
            ' 55 px.
            PanelBack.Size = New Size(PanelBack.Width, PanelFolded)
            PanelSettings.Size = New Size(PanelSettings.Width, 55)

            ' The form height is 345 px scaled by 1 + (1 - factor) / 10. A factor of 0.8 gives
            ' 1.02 and about 352 px; a factor of 1.25 gives 0.975 and about 336 px. A factor of
            ' exactly 1 yields 1.0 through the formula too, so the If only skips the arithmetic.
            Dim DPIfactorFormHeight As Double = 1.0
            If Not resolutionScalingFactor = 1 Then
                DPIfactorFormHeight = 1 + (1 - resolutionScalingFactor) / 10
            End If
            Me.Size = New Size(Me.Width, 345 * DPIfactorFormHeight)

            'Other element properties
            CheckFront2.Checked = False
            CheckFront3.Checked = False
            CheckFront4.Checked = False
            ' Front slots 2 to 4 start unchecked, with their text box, style combo, x-axis box and
            ' Add/Cancel buttons disabled. Slot 1 is not touched here, so it is the only front
            ' slot active at start.
            TxtFront2.Enabled = False
            TxtFront3.Enabled = False
            TxtFront4.Enabled = False
            CbxFront2.Enabled = False
            CbxFront3.Enabled = False
            CbxFront4.Enabled = False
            TxtXaxis2.Enabled = False
            TxtXaxis3.Enabled = False
            TxtXaxis4.Enabled = False
            BtnFrontAdd2.Enabled = False
            BtnFrontAdd3.Enabled = False
            BtnFrontAdd4.Enabled = False
            BtnFrontCancel2.Enabled = False
            BtnFrontCancel3.Enabled = False
            BtnFrontCancel4.Enabled = False
            BtnAxisAdd2.Enabled = False
            BtnAxisAdd3.Enabled = False
            BtnAxisAdd4.Enabled = False
            BtnAxisCancel2.Enabled = False
            BtnAxisCancel3.Enabled = False
            BtnAxisCancel4.Enabled = False

            ' Unlike the front side, every back slot including slot 1 starts unchecked and
            ' disabled, so no back series is active at start.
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

            ' The first marker option is available but off, and its three radio choices start
            ' disabled. The second marker checkbox and its radios all start disabled.
            CheckFirstMarkers.Enabled = True
            CheckFirstMarkers.Checked = False
            RadioFrontAll.Enabled = False
            RadioFrontLastPoint.Enabled = False
            RadioFrontLastPoints.Enabled = False

            CheckSecondMarkers.Enabled = False
            CheckSecondMarkers.Checked = False
            RadioBackAll.Enabled = False
            RadioBackLastPoint.Enabled = False
            RadioBackLastPoints.Enabled = False

            'Add data to combo boxes
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario1)
            ' All eight combos receive the same four style settings in the same order, so a given
            ' item index means the same style in every combo. Items are appended rather than
            ' replaced, which is fine because the constructor runs once per form.
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront1.Items.Add(My.Settings.StyleActiveScenario4)

            CbxFront2.Items.Add(My.Settings.StyleActiveScenario1)
            CbxFront2.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront2.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront2.Items.Add(My.Settings.StyleActiveScenario4)

            CbxFront3.Items.Add(My.Settings.StyleActiveScenario1)
            CbxFront3.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront3.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront3.Items.Add(My.Settings.StyleActiveScenario4)

            CbxFront4.Items.Add(My.Settings.StyleActiveScenario1)
            CbxFront4.Items.Add(My.Settings.StyleActiveScenario2)
            CbxFront4.Items.Add(My.Settings.StyleActiveScenario3)
            CbxFront4.Items.Add(My.Settings.StyleActiveScenario4)

            CbxBack1.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack1.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack1.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack1.Items.Add(My.Settings.StyleActiveScenario4)

            CbxBack2.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack2.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack2.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack2.Items.Add(My.Settings.StyleActiveScenario4)

            CbxBack3.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack3.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack3.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack3.Items.Add(My.Settings.StyleActiveScenario4)

            CbxBack4.Items.Add(My.Settings.StyleActiveScenario1)
            CbxBack4.Items.Add(My.Settings.StyleActiveScenario2)
            CbxBack4.Items.Add(My.Settings.StyleActiveScenario3)
            CbxBack4.Items.Add(My.Settings.StyleActiveScenario4)
        Catch ex As Exception
            ' The form is still shown after this is logged, possibly with some of the defaults
            ' above not applied.
            Log.Error(ex, "Error in userform initialization event")
        End Try
    End Sub

    ''' <summary>
    ''' Shows ToolTip1 on LblTooltip for 50 000 ms. The text "1" is not painted, because
    ''' ToolTip1_Draw draws the bitmap instead. Setting e.Cancel keeps the default help-button
    ''' behaviour from running after the tooltip is shown.
    ''' </summary>
    Private Sub FrmChtCreatorLine_HelpButtonClicked(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.HelpButtonClicked
        Try
            ToolTip1.Show("1", Me.LblTooltip, 50000)
            e.Cancel = True
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorLine_HelpButtonClicked event")
        End Try
    End Sub

    ''' <summary>
    ''' Sizes the tooltip to the bitmap plus 2 px in each direction, which leaves a 1 px border all
    ''' round. For example, a 300x200 image gives a 302x202 tooltip. This matches the (1, 1) drawing
    ''' offset in ToolTip1_Draw. The bitmap is disposed once it has been measured.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As PopupEventArgs) Handles ToolTip1.Popup
        Try
            'Create new size for the ToolTip1 based on the size of the image in the resx file
            Using tooltip As Bitmap = My.Resources.ColumnTp1
                Dim width As Integer = tooltip.Width
                Dim height As Integer = tooltip.Height
                e.ToolTipSize = New Size(width + 2, height + 2)
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in ToolTip1_Popup event")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the background and border first and then the image inset by 1 px, so the image sits
    ''' inside the border sized by ToolTip1_Popup.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As DrawToolTipEventArgs) Handles ToolTip1.Draw
        Try
            'Paint ToolTip1 using the image from the resx file
            Using tooltip As Image = My.Resources.ColumnTp1
                e.DrawBackground()
                e.DrawBorder()
                e.Graphics.DrawImage(tooltip, 1, 1)
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in Tooltip1_Draw event")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a range in Excel and writes it into the given text box. It returns True
    ''' when the pick was rejected with a message, and False after a successful write or after any
    ''' exception. If the user cancels, Excel's InputBox returns False rather than a Range, the
    ''' assignment throws and the function returns False with the text box unchanged. When
    ''' destination is True the pick must be a single cell; otherwise it must be a single row or
    ''' column. None of the Add handlers below use the return value.
    ''' </summary>
    Private Function ClickEvents(ByVal textbox As TextBox, ByVal destination As Boolean) As Boolean
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim xlRng As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlAreas As Microsoft.Office.Interop.Excel.Areas = Nothing
        Dim xlRngCols As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRngRows As Microsoft.Office.Interop.Excel.Range = Nothing

        Try
            xlBook = xlApp.ActiveWorkbook
            Dim FullPath As String = xlBook.Name
            ' Brings forward each Excel process whose window title contains the workbook name, so
            ' the InputBox is not hidden behind other windows. Workbook.Name has no path, so
            ' LastIndexOf("/") normally returns -1 and the whole name is used, for example
            ' "Book1.xlsx". Each Process object is disposed inside the loop.
            For Each p As Process In Process.GetProcessesByName("excel")
                If p.MainWindowTitle.Contains(FullPath.Substring(FullPath.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(p.MainWindowHandle)
                End If
                p.Dispose()
            Next
            ' Hides the form so the user can click the sheet; the Finally block shows it again on
            ' every path.
            Me.Visible = False

            If destination = True Then
                ' Type 8 makes the InputBox return a Range. The text box's current contents are
                ' offered as the default, so an existing address shows up preselected.
                xlRng = xlApp.InputBox(VELBENO_Language.MsgColumnInputBoxDest, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8) 'Type:=8 - select Range
            Else
                xlRng = xlApp.InputBox(VELBENO_Language.MsgColumnInputBox, VELBENO_Language.MsgBoxTITLE, textbox.Text, , , , , 8)
            End If

            ' A multi-area selection such as A1:A5,C1:C5 has two areas and is rejected, because
            ' only one contiguous block can become an address.
            xlSheet = xlRng.Worksheet
            xlAreas = xlRng.Areas
            If xlAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, vbInformation, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(xlAreas)
                VELBENO_COM.Release(xlRng)
                VELBENO_COM.Release(xlSheet)
                VELBENO_COM.Release(xlBook)
                Return True
            End If

            xlRngCols = xlRng.Columns
            xlRngRows = xlRng.Rows
            ' The destination must be exactly one cell, so B2 is accepted but B2:C2 is rejected
            ' because it has two columns.
            If destination = True Then
                If xlRngCols.Count > 1 Or xlRngRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgDestBox, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(xlRngRows)
                    VELBENO_COM.Release(xlRngCols)
                    VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(xlRng)
                    VELBENO_COM.Release(xlSheet)
                    VELBENO_COM.Release(xlBook)
                    Return True
                End If
            Else
                ' A data range is rejected only when it spans several rows and several columns.
                ' A1:A10 and A1:D1 pass, but A1:B10 fails.
                If xlRngCols.Count > 1 And xlRngRows.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxColRow, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    VELBENO_COM.Release(xlRngRows)
                    VELBENO_COM.Release(xlRngCols)
                    VELBENO_COM.Release(xlAreas)
                    VELBENO_COM.Release(xlRng)
                    VELBENO_COM.Release(xlSheet)
                    VELBENO_COM.Release(xlBook)
                    Return True
                End If
            End If

            ' The address is prefixed with the quoted sheet name, with embedded apostrophes
            ' doubled. A sheet named Q1's data with A1:A10 selected gives 'Q1''s data'!$A$1:$A$10.
            ' The $ signs come from Address' default absolute row and column arguments.
            textbox.Text = "'" & xlSheet.Name.Replace("'", "''") & "'!" &
                xlRng.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1, )
            Return False
        Catch ex As Exception
            Return False
        Finally
            ' Runs on success, rejection and exception alike, releasing the COM references in the
            ' reverse order they were taken. It then shows the form again and moves focus to
            ' BtnCreate.
            VELBENO_COM.Release(xlRngRows)
            VELBENO_COM.Release(xlRngCols)
            VELBENO_COM.Release(xlAreas)
            VELBENO_COM.Release(xlRng)
            VELBENO_COM.Release(xlSheet)
            VELBENO_COM.Release(xlBook)

            Me.Visible = True
            BtnCreate.Focus()
        End Try
    End Function

#Region "Add events"

    ''' <summary>
    ''' Each data Add handler passes its own text box with destination False, so front, back and
    ''' x-axis slots all follow the single-row-or-column rule.
    ''' </summary>
    Private Sub BtnFrontAdd1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFrontAdd1.Click
        Try
            ClickEvents(Me.TxtFront1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFrontAdd2.Click
        Try
            ClickEvents(Me.TxtFront2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFrontAdd3.Click
        Try
            ClickEvents(Me.TxtFront3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnFrontAdd4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFrontAdd4.Click
        Try
            ClickEvents(Me.TxtFront4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The x-axis slots share the same shape rule as the series slots.
    ''' </summary>
    Private Sub BtnAxisAdd1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAxisAdd1.Click
        Try
            ClickEvents(Me.TxtXaxis1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAxisAdd2.Click
        Try
            ClickEvents(Me.TxtXaxis2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAxisAdd3.Click
        Try
            ClickEvents(Me.TxtXaxis3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisAdd4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAxisAdd4.Click
        Try
            ClickEvents(Me.TxtXaxis4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' The back series slots are picked the same way as the front ones.
    ''' </summary>
    Private Sub BtnBackAdd1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBackAdd1.Click
        Try
            ClickEvents(Me.TxtBack1, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd1_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBackAdd2.Click
        Try
            ClickEvents(Me.TxtBack2, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd2_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBackAdd3.Click
        Try
            ClickEvents(Me.TxtBack3, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd3_Click event")
        End Try
    End Sub

    Private Sub BtnBackAdd4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBackAdd4.Click
        Try
            ClickEvents(Me.TxtBack4, False)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackAdd4_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Only the destination passes True, which restricts the pick to a single cell.
    ''' </summary>
    Private Sub BtnDestAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDestAdd.Click
        Try
            ClickEvents(Me.TxtDest, True)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        End Try
    End Sub

#End Region

#Region "Cancel events"

    ''' <summary>
    ''' Clears only the text box; the slot's checkbox and its enabled state stay as they were.
    ''' </summary>
    Private Sub BtnFrontCancel1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFrontCancel1.Click
        Try
            Me.TxtFront1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel1_Click event")
        End Try
    End Sub

#End Region

End Class
