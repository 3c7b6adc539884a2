' A chart font and size settings form: the constructor adapts the layout to screen scaling and
' covers the form with a loading panel, and the Load handler fills the controls and redraws the
' chart preview before hiding that panel. DPI is measured once and drives both the checkbox offset
' and the scaled NumericUpDown fonts. FormReloading is the shared path that loads settings for the
' current style and scenario and calls RefreshCharts. It also sets VELBENO_Language.FrmLoaded,
' which gates reloads from the scenario handler. The wait cursor set in the constructor is reset
' in Load's Finally block, or in the constructor's Catch if setup fails.
Partial Public Class FrmChtFontSize
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageListPatternScenarios As System.Windows.Forms.ImageList
    Friend WithEvents PanelLoading As System.Windows.Forms.Panel
    Friend WithEvents ImageListLineStyleScenarios As System.Windows.Forms.ImageList
    Friend WithEvents PbChartColumnScenarios As System.Windows.Forms.PictureBox
    Friend WithEvents ImageListLinePatternScenarios As System.Windows.Forms.ImageList
    Friend WithEvents ImageListMarkerStyleScenarios As System.Windows.Forms.ImageList
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GBoxFonts As System.Windows.Forms.GroupBox
    Friend WithEvents TxtDLFontName As System.Windows.Forms.TextBox
    Friend WithEvents BtnDLFontColor As System.Windows.Forms.Button
    Friend WithEvents CbxDLFontBold As System.Windows.Forms.CheckBox
    Friend WithEvents CbxDLFontItalic As System.Windows.Forms.CheckBox
    Friend WithEvents CbxDLFontUnderline As System.Windows.Forms.CheckBox
    Friend WithEvents CbxDLFontStrike As System.Windows.Forms.CheckBox
    Friend WithEvents TxtDLFontSize As System.Windows.Forms.TextBox
    Friend WithEvents TxtCATFontName As System.Windows.Forms.TextBox
    Friend WithEvents BtnCATFontColor As System.Windows.Forms.Button
    Friend WithEvents CbxCATFontBold As System.Windows.Forms.CheckBox
    Friend WithEvents CbxCATFontItalic As System.Windows.Forms.CheckBox
    Friend WithEvents CbxCATFontUnderline As System.Windows.Forms.CheckBox
    Friend WithEvents CbxCATFontStrike As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCATFontSize As System.Windows.Forms.TextBox
    Friend WithEvents LblCAT As System.Windows.Forms.Label
    Friend WithEvents LblDL As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents GBoxSize As System.Windows.Forms.GroupBox
    Friend WithEvents LblDesc As System.Windows.Forms.Label
    Friend WithEvents LblSize As System.Windows.Forms.Label
    Friend WithEvents LblHeight As System.Windows.Forms.Label
    Friend WithEvents UpDownChartSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownChartHeightWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnFontEditCAT As System.Windows.Forms.Button
    Friend WithEvents BtnFontEditDL As System.Windows.Forms.Button
    Friend WithEvents CheckOutline As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnOutlineColor As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UpDownOutlineRadius As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Private ReadOnly Font_Dialog As New System.Windows.Forms.FontDialog
    Private ReadOnly MyDialog As New System.Windows.Forms.ColorDialog
    Private ColorChecked As Color = Color.FromArgb(88, 88, 88)
    Private ColorUnChecked As Color = Color.FromArgb(210, 210, 210)

    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Measured once from a Graphics object for this form. The field initializer runs before the
    ''' constructor body, so the value is ready before InitializeComponent's controls are adjusted.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics())

    Public Sub New()
        InitializeComponent()

        Dim Zoom As Double = (1 - DPI) * 10

        ' Shifts the checkbox before LoopDPIThroughControls runs, so the offset is applied to the
        ' designer coordinates.
        CheckPosition(CheckOutline)

        VELBENO_DPI.LoopDPIThroughControls(Me)

        ' Rebuilds each NumericUpDown font with the same name and style, the size multiplied by
        ' DPI, and GdiCharSet 238 for all three.
        UpDownChartHeightWidth.Font = New Font(UpDownChartHeightWidth.Font.Name, UpDownChartHeightWidth.Font.Size * DPI, UpDownChartHeightWidth.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownChartSize.Font = New Font(UpDownChartSize.Font.Name, UpDownChartSize.Font.Size * DPI, UpDownChartSize.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownOutlineRadius.Font = New Font(UpDownOutlineRadius.Font.Name, UpDownOutlineRadius.Font.Size * DPI, UpDownOutlineRadius.Font.Style, GraphicsUnit.Point, CType(238, Byte))

        Cursor.Current = Cursors.WaitCursor
        Try
            PanelLoading.Visible = True
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            ' Sized to cover the whole form while setup runs; the Load handler shrinks it to 1x1
            ' and hides it.
            PanelLoading.Size = New Size(900, 700)

            ' Gives the preview picture box a blank bitmap of its own size to draw into.
            PbChartColumnScenarios.Image = New Bitmap(PbChartColumnScenarios.Width, PbChartColumnScenarios.Height) ' Initialize the image locally

            MyDialog.CustomColors = My.Settings.CustomColors

            ' FormReloading reads these two values in Load: the scenario always starts at 0 and
            ' the style comes from saved settings.
            VELBENO_Language.CurrentScenario = 0
            VELBENO_Language.CurrentStyle = My.Settings.ChartStyleActiveIndex
        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Zoom is (1 - DPI) * 10. At DPI 1.25, Zoom is -2.5, so Left moves right by 2.5 and Top moves
    ''' down by 1.25, each rounded by CInt. At DPI 1 the control does not move.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim Zoom As Double = (1 - DPI) * 10
        check.Left = CInt(check.Left - Zoom)

        check.Top = CInt(check.Top - Zoom / 2)

    End Sub

    ''' <summary>
    ''' FormReloading logs its own exceptions, so the loading panel is still hidden even if loading
    ''' settings fails.
    ''' </summary>
    Private Sub FrmChtFontSize_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FormReloading()

            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(1, 1)
            PanelLoading.Visible = False

        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtFontSize_Load event")

        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Settings must be loaded before RefreshCharts so the preview reflects them. FrmLoaded is set
    ''' only after both calls succeed.
    ''' </summary>
    Private Sub FormReloading()
        Try
            SettingsLoad(VELBENO_Language.CurrentStyle, VELBENO_Language.CurrentScenario)

            RefreshCharts()

            VELBENO_Language.FrmLoaded = True

        Catch ex As Exception
            Log.Error(ex, "Error while reloading the form")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only once FrmLoaded is true, so selection changes raised before the first successful
    ''' reload do nothing.
    ''' </summary>
    Private Sub CbxScenarios_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            If VELBENO_Language.FrmLoaded Then FormReloading()

        Catch ex As Exception
            Log.Error(ex, "Error in CbxScenarios_SelectedIndexChanged event")

        End Try
    End Sub

End Class
