' Code-behind for a form that shows relative-variance charts for four scenarios, where the user
' sets line, marker and axis styles and colours. The constructor scales fonts by the DPI factor,
' shows a loading panel, prepares the picture box bitmaps and loads the saved custom colours. The
' Load handler then fills the style combo boxes, applies the settings for the current style, sets
' the shared language flag, redraws the charts and hides the loading panel. The wait cursor set in
' the constructor is reset by the Load handler's Finally block.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports NLog
Imports System.Drawing.Drawing2D
Partial Public Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbxAxisLineStyle2 As ComboBox
    Friend WithEvents BtnAxisColor2 As Button
    Friend WithEvents CbxAxisLinePattern2 As ComboBox
    Friend WithEvents UpDownAxis3 As NumericUpDown
    Friend WithEvents CbxAxisLineStyle3 As ComboBox
    Friend WithEvents BtnAxisColor3 As Button
    Friend WithEvents CbxAxisLinePattern3 As ComboBox
    Friend WithEvents UpDownMarker3 As NumericUpDown
    Friend WithEvents UpDownMarker4 As NumericUpDown
    Friend WithEvents UpDownAxis4 As NumericUpDown
    Friend WithEvents CbxAxisLineStyle4 As ComboBox
    Friend WithEvents BtnAxisColor4 As Button
    Friend WithEvents CbxAxisLinePattern4 As ComboBox
    Friend WithEvents UpDownMarker2 As NumericUpDown
    Friend WithEvents UpDownMarker1 As NumericUpDown
    Friend WithEvents LblScenario1 As GroupBox
    Friend WithEvents LblScenario2 As GroupBox
    Friend WithEvents LblScenario3 As GroupBox
    Friend WithEvents LblScenario4 As GroupBox
    Friend WithEvents UpDownLine1 As NumericUpDown
    Friend WithEvents PanelLoading As Panel
    Friend WithEvents LblNeutral As Label
    Friend WithEvents BtnFillNeutral As Button

    Private ReadOnly MyDialog As New ColorDialog
    ''' <summary>
    ''' Computed by the field initializer, so it is ready before the constructor body runs. It is
    ''' used as a multiplier for font sizes, so 1.25 turns an 8-point font into 10 points.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics())
    ''' <summary>
    ''' The NLog logger
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' If a step in the Try block throws, it is logged and construction goes on. The form still
    ''' opens, but the loading panel may stay shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Dim factor As Double = (1 - DPI) * 10

        'Loop through all controls and adjust for DPI
        Call VELBENO_DPI.LoopDPIThroughControls(Me)

        ' Rebuilds the font with the same name and style at size times DPI, in points, passing 238
        ' as the GDI character set. Each numeric up-down below gets the same treatment.
        UpDownLine1.Font = New Font(UpDownLine1.Font.Name, (UpDownLine1.Font.Size * DPI), UpDownLine1.Font.Style, GraphicsUnit.Point, 238)
        UpDownMarker1.Font = New Font(UpDownMarker1.Font.Name, (UpDownMarker1.Font.Size * DPI), UpDownMarker1.Font.Style, GraphicsUnit.Point, 238)
        UpDownAxis1.Font = New Font(UpDownAxis1.Font.Name, (UpDownAxis1.Font.Size * DPI), UpDownAxis1.Font.Style, GraphicsUnit.Point, 238)
        UpDownMarker2.Font = New Font(UpDownMarker2.Font.Name, (UpDownMarker2.Font.Size * DPI), UpDownMarker2.Font.Style, GraphicsUnit.Point, 238)
        UpDownAxis2.Font = New Font(UpDownAxis2.Font.Name, (UpDownAxis2.Font.Size * DPI), UpDownAxis2.Font.Style, GraphicsUnit.Point, 238)
        UpDownMarker3.Font = New Font(UpDownMarker3.Font.Name, (UpDownMarker3.Font.Size * DPI), UpDownMarker3.Font.Style, GraphicsUnit.Point, 238)
        UpDownAxis3.Font = New Font(UpDownAxis3.Font.Name, (UpDownAxis3.Font.Size * DPI), UpDownAxis3.Font.Style, GraphicsUnit.Point, 238)
        UpDownMarker4.Font = New Font(UpDownMarker4.Font.Name, (UpDownMarker4.Font.Size * DPI), UpDownMarker4.Font.Style, GraphicsUnit.Point, 238)
        UpDownAxis4.Font = New Font(UpDownAxis4.Font.Name, (UpDownAxis4.Font.Size * DPI), UpDownAxis4.Font.Style, GraphicsUnit.Point, 238)

        ' On success the wait cursor stays on until the Load handler's Finally block restores it.
        ' Only the Catch below resets it here.
        Cursor.Current = Cursors.WaitCursor
        Try
            'Show the loading panel
            PanelLoading.Visible = True
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            ' Covers the top-left 800 by 500 area while the form is prepared. The Load handler
            ' shrinks it to 1 by 1 and hides it.
            PanelLoading.Size = New Size(800, 500)

            'Adapt the PictureBoxes to the size of the empty charts that are getting copied
            'so that we don't need to resize them later on, which causes artefacts.
            PbScenario1.Image = New Bitmap(PbScenario1.Width, PbScenario1.Height)
            PbScenario2.Image = New Bitmap(PbScenario2.Width, PbScenario2.Height)
            PbScenario3.Image = New Bitmap(PbScenario3.Width, PbScenario3.Height)
            PbScenario4.Image = New Bitmap(PbScenario4.Width, PbScenario4.Height)

            'load custom colors
            MyDialog.CustomColors = My.Settings.CustomColors
        Catch ex As Exception
            ' The exception is swallowed, so later steps such as loading the custom colours are
            ' skipped without any sign to the user.
            Log.Error(ex, "Error in userform initialization event")
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' The order matters. Combo boxes are filled first, then settings for the current style are
    ''' applied, then the shared loaded flag is set, and only then are the charts refreshed.
    ''' </summary>
    Private Sub FrmChtVariancesRelative_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The last argument is True for every line pattern and line style list and False for
            ' every marker list. The two line combos are narrowed to 48 pixels after they are
            ' filled.
            PatternsLoad(CbxLinePattern1, ImageListLinePattern, True)
            CbxLinePattern1.Width = 48
            PatternsLoad(CbxLineStyle1, ImageListLineStyle, True)
            CbxLineStyle1.Width = 48
            PatternsLoad(CbxMarkerPattern1, ImageListMarkerPatterns, False)
            PatternsLoad(CbxMarkerPattern2, ImageListMarkerPatterns, False)
            PatternsLoad(CbxMarkerPattern3, ImageListMarkerPatterns, False)
            PatternsLoad(CbxMarkerPattern4, ImageListMarkerPatterns, False)
            PatternsLoad(CbxMarkerStyle1, ImageListMarkerStyles, False)
            PatternsLoad(CbxMarkerStyle2, ImageListMarkerStyles, False)
            PatternsLoad(CbxMarkerStyle3, ImageListMarkerStyles, False)
            PatternsLoad(CbxMarkerStyle4, ImageListMarkerStyles, False)

            PatternsLoad(CbxAxisLinePattern1, ImageListLinePattern, True)
            PatternsLoad(CbxAxisLinePattern2, ImageListLinePattern, True)
            PatternsLoad(CbxAxisLinePattern3, ImageListLinePattern, True)
            PatternsLoad(CbxAxisLinePattern4, ImageListLinePattern, True)
            PatternsLoad(CbxAxisLineStyle1, ImageListLineStyle, True)
            PatternsLoad(CbxAxisLineStyle2, ImageListLineStyle, True)
            PatternsLoad(CbxAxisLineStyle3, ImageListLineStyle, True)
            PatternsLoad(CbxAxisLineStyle4, ImageListLineStyle, True)

            'Load language specific terminology
            SettingsLoad(VELBENO_Language.CurrentStyle)
            ' This flag lives on VELBENO_Language, not on the form, so other code can read it. It
            ' is set just before the first chart refresh.
            VELBENO_Language.FrmLoaded = True
            RefreshCharts()

            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(1, 1)
            PanelLoading.Visible = False
        Catch ex As Exception
            ' A failure skips the rest of the block, including hiding the loading panel. The
            ' Finally block still restores the default cursor.
            Log.Error(ex, "Error in FrmChtVariancesRelative_Load event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
