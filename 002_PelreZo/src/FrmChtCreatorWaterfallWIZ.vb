' Multi-step chart creation wizard form whose constructor prepares it for the first step. It
' nudges the listed checkboxes by a DPI-based offset and stacks every step panel at one location
' and size. It disables the optional input rows, pivot options and the Back button, shows Next and
' hides Create. It chooses a header picture from the chart type string and fills the format and
' pivot table combo boxes. Any exception during this setup is logged rather than rethrown.
Partial Public Class FrmChtCreatorWaterfallWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets event handlers declared with Handles clauses attach to these controls.
    ''' </summary>
    Friend WithEvents BtnCreate As Button
    Friend WithEvents BtnFrontAdd1 As Button
    Friend WithEvents BtnFrontCancel1 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LblStep5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents RadioPivot As RadioButton
    Friend WithEvents RadioStandard As RadioButton
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanelStep21_1 As Panel
    Friend WithEvents PanelStep5 As Panel
    Friend WithEvents PanelStep3_1 As Panel
    Friend WithEvents Label12 As Label
    Friend WithEvents CheckAxis4 As CheckBox
    Friend WithEvents CheckAxis3 As CheckBox
    Friend WithEvents CheckAxis2 As CheckBox
    Friend WithEvents CheckAxis1 As CheckBox
    Friend WithEvents PboxArrow As PictureBox
    Friend WithEvents PanelStep2_2 As Panel
    Friend WithEvents Label20 As Label
    Friend WithEvents CheckAxisPivot As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents CheckGrandTotal As CheckBox
    Friend WithEvents CheckSmartSort As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents CbxDataFrontPivotFormat As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents CbxDataFrontColumnName As ComboBox
    Friend WithEvents CbxDataPivotName As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label19 As Label
    Friend WithEvents LblStep4 As Label
    Friend WithEvents PanelStep4 As Panel
    Friend WithEvents PanelVar As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents RadioVarianceColors As RadioButton
    Friend WithEvents RadioScenarioColors As RadioButton
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents RadioVarNeutral As RadioButton
    Friend WithEvents RadioVarPositive As RadioButton
    Friend WithEvents RadioVarNegative As RadioButton

    ' Constructor; set defaults
    Public Sub New(ChartTypeString As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Position checkboxes
        CheckPosition(CheckFront2)
        CheckPosition(CheckFront3)
        CheckPosition(CheckFront4)
        CheckPosition(CheckAxis1)
        CheckPosition(CheckAxis2)
        CheckPosition(CheckAxis3)
        CheckPosition(CheckAxis4)
        CheckPosition(CheckAxisPivot)
        CheckPosition(CheckGrandTotal)
        CheckPosition(CheckSmartSort)

        ' Runs with the form itself as the root, after InitializeComponent has created the
        ' controls.
        LoopDPIThroughControls(Me)

        ' Failures from here on are only logged, so the form can still open with its defaults
        ' partly applied.
        Try
            ' Defaults
            BtnBack.Enabled = False
            ' Back starts disabled, and its hover and pressed colors match the disabled color so
            ' it gives no visual feedback.
            BtnBack.BackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseOverBackColor = BtnBackColorDisabled
            BtnBack.FlatAppearance.MouseDownBackColor = BtnBackColorDisabled

            ' Next is shown at its start point while Create is hidden at the rest point.
            BtnNext.Visible = True
            BtnNext.Location = ptNextBtnStart
            BtnCreate.Visible = False
            BtnCreate.Location = ptRest

            ' Place panels
            PanelStep1.Location = ptRest
            PanelStep2_11.Location = ptRest
            PanelStep2_2.Location = ptRest
            PanelStep3_1.Location = ptRest
            PanelStep4.Location = ptRest
            PanelStep5.Location = ptRest

            PanelStep1.Size = New Size(740, 440)
            PanelStep2_11.Size = New Size(740, 440)
            PanelStep2_2.Size = New Size(740, 440)
            PanelStep3_1.Size = New Size(740, 440)
            PanelStep4.Size = New Size(740, 440)
            PanelStep5.Size = New Size(740, 440)

            ' Only "HORIZONTAL" and "VERTICAL" set a header image; any other string leaves
            ' PictureBox1 as designed.
            ChartTypeName = ChartTypeString

            ' Header picture
            Select Case ChartTypeName

                Case Is = "HORIZONTAL"
                    PictureBox1.Image = My.Resources.velbenoWATHOR

                Case Is = "VERTICAL"
                    PictureBox1.Image = My.Resources.velbenoWATVER

            End Select

            ' DPI adjustments
            Dim DPIx As Double = 1
            If DPI <> 1 Then
                ' For a DPI of 1.25, DPIx = 1 + (-0.25 / 10) = 0.975, so the form height becomes
                ' 650 * 0.975 = 633.75, which is stored as an integer size; the width stays 1000.
                DPIx = 1 + ((1 - DPI) / 10)
            End If

            Me.Size = New Size(1000, 650 * DPIx)

            ' Only the first front row keeps its inputs enabled; rows 2 to 4 and all four axis
            ' rows start disabled.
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

            ' The pivot options start disabled.
            CheckAxisPivot.Enabled = False
            CheckGrandTotal.Enabled = False
            CheckSmartSort.Enabled = False

            ' Default radio selections; the variance panel starts hidden.
            RadioVarPositive.Checked = True
            RadioScenarioColors.Checked = True
            PanelVar.Visible = False


            ' Each front format combo and the pivot format combo are filled by the same routine.
            CbxFormats(CbxFront1)
            CbxFormats(CbxFront2)
            CbxFormats(CbxFront3)
            CbxFormats(CbxFront4)
            CbxFormats(CbxDataFrontPivotFormat)

            Dim pvt_names As New List(Of String)
            ' The empty list created above is replaced by the returned list; an empty result adds
            ' no pivot names.
            pvt_names = VELBENO_DataConnector.GetPivotTableNames()

            For i As Integer = 1 To pvt_names.Count
                CbxDataPivotName.Items.Add(pvt_names(i - 1))
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
        End Try

    End Sub

    ' Position checkboxes
    Private Sub CheckPosition(ByVal check As CheckBox)
        ' For a DPI of 1.25, leftdiff is -2.5, so the checkbox moves 2.5 right and 1.25 down
        ' before the integer properties round the result; at DPI 1 it does not move.
        Dim leftdiff As Double = (1 - DPI) * 10
        check.Left = check.Left - leftdiff
        check.Top = check.Top - leftdiff / 2
    End Sub

End Class
