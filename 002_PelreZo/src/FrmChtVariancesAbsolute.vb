' Code-behind for a chart form with four numbered scenarios, each having its own line, fill and
' column-line controls. The constructor scales the form for the screen DPI, covers it with a
' loading panel, gives each scenario picture box a blank bitmap and seeds the shared colour dialog
' from saved settings. Load then fills every pattern and style combo box, applies the current
' style's settings, redraws the charts and hides the panel. The wait cursor set in the constructor
' is reset in Load's Finally block, or in the constructor's Catch if construction fails.
Imports System.Drawing
Imports NLog

Partial Public Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The column controls come in four parallel sets (style, pattern, number box) numbered 1 to 4,
    ''' matching the four scenario picture boxes.
    ''' </summary>
    Friend WithEvents BtnFillNeutral As Button
    Friend WithEvents LblArea As Label
    Friend WithEvents BtnFillArea As Button
    Friend WithEvents CbxColumnLineStyle1 As ComboBox
    Friend WithEvents CbxColumnLinePattern1 As ComboBox
    Friend WithEvents UpDownColumn1 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents CbxColumnLineStyle2 As ComboBox
    Friend WithEvents CbxColumnLinePattern2 As ComboBox
    Friend WithEvents UpDownColumn2 As NumericUpDown
    Friend WithEvents CbxColumnLineStyle3 As ComboBox
    Friend WithEvents CbxColumnLinePattern3 As ComboBox
    Friend WithEvents UpDownColumn3 As NumericUpDown
    Friend WithEvents CbxColumnLineStyle4 As ComboBox
    Friend WithEvents CbxColumnLinePattern4 As ComboBox
    Friend WithEvents UpDownColumn4 As NumericUpDown

    Private ReadOnly MyDialog As New ColorDialog
    ''' <summary>
    ''' Read once as the form is built, then used as the multiplier for the font sizes in the
    ''' constructor.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics)
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()


    Public Sub New()

        'InitializeComponent() is required by the form designer and must be called
        'first thing after the call To New().
        InitializeComponent()

        'Add any initialization code after InitializeComponent() is called.
        VELBENO_DPI.LoopDPIThroughControls(Me)


        ' Each font is rebuilt with the same name and style and its size multiplied by DPI, so
        ' with a DPI of 1.5 a 9-point font becomes 13.5 points; only these four number boxes are
        ' resized this way here.
        UpDown1.Font = New Font(UpDown1.Font.Name, UpDown1.Font.Size * DPI, UpDown1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDown2.Font = New Font(UpDown2.Font.Name, UpDown2.Font.Size * DPI, UpDown2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDown3.Font = New Font(UpDown3.Font.Name, UpDown3.Font.Size * DPI, UpDown3.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDown4.Font = New Font(UpDown4.Font.Name, UpDown4.Font.Size * DPI, UpDown4.Font.Style, GraphicsUnit.Point, CType(238, Byte))


        Cursor.Current = Cursors.WaitCursor

        Try
            'All code Try-Catch-ed. When VELBENO_DPI not working, disable the Loop command above

            PanelLoading.Visible = True
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            ' The panel sits at the origin and grows to 800 by 500 to hide the form while it
            ' loads; Load shrinks it to 1 by 1 and hides it again.
            PanelLoading.Size = New Size(800, 500)

            ' Each bitmap takes its picture box's size at this moment, after DPI scaling, so it
            ' does not follow later resizes.
            PbScenario1.Image = New Bitmap(PbScenario1.Width, PbScenario1.Height)
            PbScenario2.Image = New Bitmap(PbScenario2.Width, PbScenario2.Height)
            PbScenario3.Image = New Bitmap(PbScenario3.Width, PbScenario3.Height)
            PbScenario4.Image = New Bitmap(PbScenario4.Width, PbScenario4.Height)

            MyDialog.CustomColors = My.Settings.CustomColors

        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
            Cursor.Current = Cursors.Default
        End Try

    End Sub


    Private Sub FrmChtVariancesAbsolute_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' The third argument is True for the line pattern and line style lists and False only
            ' for the fill pattern lists.
            PatternsLoad(CbxLinePattern1, ImageListLinePattern, True)
            PatternsLoad(CbxLinePattern2, ImageListLinePattern, True)
            PatternsLoad(CbxLinePattern3, ImageListLinePattern, True)
            PatternsLoad(CbxLinePattern4, ImageListLinePattern, True)

            PatternsLoad(CbxLineStyle1, ImageListLineStyle, True)
            PatternsLoad(CbxLineStyle2, ImageListLineStyle, True)
            PatternsLoad(CbxLineStyle3, ImageListLineStyle, True)
            PatternsLoad(CbxLineStyle4, ImageListLineStyle, True)

            PatternsLoad(CbxFillPattern1, ImageListPatterns, False)
            PatternsLoad(CbxFillPattern2, ImageListPatterns, False)
            PatternsLoad(CbxFillPattern3, ImageListPatterns, False)
            PatternsLoad(CbxFillPattern4, ImageListPatterns, False)

            PatternsLoad(CbxColumnLinePattern1, ImageListLinePattern, True)
            PatternsLoad(CbxColumnLinePattern2, ImageListLinePattern, True)
            PatternsLoad(CbxColumnLinePattern3, ImageListLinePattern, True)
            PatternsLoad(CbxColumnLinePattern4, ImageListLinePattern, True)

            PatternsLoad(CbxColumnLineStyle1, ImageListLineStyle, True)
            PatternsLoad(CbxColumnLineStyle2, ImageListLineStyle, True)
            PatternsLoad(CbxColumnLineStyle3, ImageListLineStyle, True)
            PatternsLoad(CbxColumnLineStyle4, ImageListLineStyle, True)


            SettingsLoad(VELBENO_Language.CurrentStyle)

            VELBENO_Language.FrmLoaded = True

            RefreshCharts()

            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(1, 1)
            PanelLoading.Visible = False

        Catch ex As Exception
            ' The error is logged and not rethrown, so the form still opens, and if it happens
            ' before the panel is hidden the panel stays visible over the form.
            Log.Error(ex, "Error in FrmChtVariancesAbsolute_Load event")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

End Class
