' Sets up a stacked-chart styling form with eight numbered layers, each with a fill-pattern,
' border-pattern and border-style combo box. The constructor puts a loading panel over the form,
' and the Load handler fills all 24 combo boxes through PatternsLoad. It then applies the current
' style's settings, sets the shared VELBENO_Language.FrmLoaded flag, refreshes the charts and
' hides the panel. FormClosing clears the flag again, so it is True only while this form is open.
Imports NLog

Partial Public Class FrmChtStacked
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckOutline5 As Windows.Forms.CheckBox
    Friend WithEvents BtnFontColor6 As Windows.Forms.Button
    Friend WithEvents CheckOutline6 As Windows.Forms.CheckBox
    Friend WithEvents BtnFontColor7 As Windows.Forms.Button
    Friend WithEvents CheckOutline7 As Windows.Forms.CheckBox
    Friend WithEvents BtnFontColor8 As Windows.Forms.Button
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents PictureBox2 As Windows.Forms.PictureBox
    Friend WithEvents LblTitle As Windows.Forms.Label
    Friend WithEvents ImageListLinePatternScenarios As Windows.Forms.ImageList
    Friend WithEvents ImageListLineStyleScenarios As Windows.Forms.ImageList
    Friend WithEvents BtnUndo As Windows.Forms.Button
    Friend WithEvents BtnSave As Windows.Forms.Button
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents BtnLayerName8 As Windows.Forms.Button
    Friend WithEvents TxtLayerName8 As Windows.Forms.TextBox
    Friend WithEvents BtnLayerName7 As Windows.Forms.Button
    Friend WithEvents TxtLayerName7 As Windows.Forms.TextBox
    Friend WithEvents BtnLayerName6 As Windows.Forms.Button
    Friend WithEvents TxtLayerName6 As Windows.Forms.TextBox
    Friend WithEvents BtnLayerName5 As Windows.Forms.Button
    Friend WithEvents TxtLayerName5 As Windows.Forms.TextBox
    Friend WithEvents BtnLayerName4 As Windows.Forms.Button
    Friend WithEvents TxtLayerName4 As Windows.Forms.TextBox
    Friend WithEvents BtnLayerName3 As Windows.Forms.Button
    Friend WithEvents TxtLayerName3 As Windows.Forms.TextBox
    Friend WithEvents BtnLayerName2 As Windows.Forms.Button
    Friend WithEvents TxtLayerName2 As Windows.Forms.TextBox
    Friend WithEvents BtnLayerName1 As Windows.Forms.Button
    Friend WithEvents TxtLayerName1 As Windows.Forms.TextBox


    ''' <summary>
    ''' One color dialog serves the whole form, so its custom colors carry over between picks; the
    ''' constructor seeds them from the saved settings.
    ''' </summary>
    Private ReadOnly MyDialog As New ColorDialog
    Private ReadOnly Font_Dialog As New FontDialog
    ''' <summary>
    ''' Field initializers run before the constructor body, so the DPI is measured before
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics())
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()



    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Default value when loading
        PanelLoading.Visible = True
        ' The panel starts at the top-left corner with an 800x500 size, covering the controls
        ' while the Load handler fills and configures them.
        PanelLoading.Top = 0
        PanelLoading.Left = 0
        PanelLoading.Size = New Size(800, 500)

        ' The blank bitmap matches the picture box's designer size, which is only known after
        ' InitializeComponent has run.
        PictureBox1.Image = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        MyDialog.CustomColors = My.Settings.CustomColors
    End Sub

    Private Sub FrmChtStacked_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fill-pattern combos pass line = False, so PatternsLoad adds 25 pixels to their width
        ' beyond the image width.
        PatternsLoad(CbxFillPattern8, ImageListPatternScenarios, False)
        PatternsLoad(CbxFillPattern7, ImageListPatternScenarios, False)
        PatternsLoad(CbxFillPattern6, ImageListPatternScenarios, False)
        PatternsLoad(CbxFillPattern5, ImageListPatternScenarios, False)
        PatternsLoad(CbxFillPattern4, ImageListPatternScenarios, False)
        PatternsLoad(CbxFillPattern3, ImageListPatternScenarios, False)
        PatternsLoad(CbxFillPattern2, ImageListPatternScenarios, False)
        PatternsLoad(CbxFillPattern1, ImageListPatternScenarios, False)


        ' Border-pattern and border-style combos pass line = True, so their width equals the image
        ' width exactly.
        PatternsLoad(CbxBorderPattern8, ImageListLinePatternScenarios, True)
        PatternsLoad(CbxBorderPattern7, ImageListLinePatternScenarios, True)
        PatternsLoad(CbxBorderPattern6, ImageListLinePatternScenarios, True)
        PatternsLoad(CbxBorderPattern5, ImageListLinePatternScenarios, True)
        PatternsLoad(CbxBorderPattern4, ImageListLinePatternScenarios, True)
        PatternsLoad(CbxBorderPattern3, ImageListLinePatternScenarios, True)
        PatternsLoad(CbxBorderPattern2, ImageListLinePatternScenarios, True)
        PatternsLoad(CbxBorderPattern1, ImageListLinePatternScenarios, True)


        PatternsLoad(CbxBorderStyle8, ImageListLineStyleScenarios, True)
        PatternsLoad(CbxBorderStyle7, ImageListLineStyleScenarios, True)
        PatternsLoad(CbxBorderStyle6, ImageListLineStyleScenarios, True)
        PatternsLoad(CbxBorderStyle5, ImageListLineStyleScenarios, True)
        PatternsLoad(CbxBorderStyle4, ImageListLineStyleScenarios, True)
        PatternsLoad(CbxBorderStyle3, ImageListLineStyleScenarios, True)
        PatternsLoad(CbxBorderStyle2, ImageListLineStyleScenarios, True)
        PatternsLoad(CbxBorderStyle1, ImageListLineStyleScenarios, True)

        ' This runs only after all 24 combo boxes have been filled.
        SettingsLoad(VELBENO_Language.CurrentStyle)

        ' The flag is set before RefreshCharts and cleared in FormClosing.
        VELBENO_Language.FrmLoaded = True
        RefreshCharts()

        ' The panel is reduced to 1x1 before being hidden, so it no longer covers the finished
        ' form.
        PanelLoading.Top = 0
        PanelLoading.Left = 0
        PanelLoading.Size = New Size(1, 1)
        PanelLoading.Visible = False
    End Sub

    Private Sub FrmChtStacked_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        VELBENO_Language.FrmLoaded = False

    End Sub

    ''' <summary>
    ''' Adds one placeholder entry per image in img to cbx and sizes the combo to the image
    ''' dimensions. For example, four images give "Item 0" to "Item 3".
    ''' </summary>
    Private Sub PatternsLoad(cbx As ComboBox, img As ImageList, line As Boolean)
        Try
            cbx.Items.Clear()
            ' With an empty image list the upper bound is -1, which creates a zero-length array,
            ' so the combo is left with no items.
            Dim arr(img.Images.Count - 1) As String
            For i As Integer = 0 To img.Images.Count - 1
                arr(i) = "Item " & i.ToString()
            Next
            With cbx
                .Items.AddRange(arr)
                .DropDownStyle = ComboBoxStyle.DropDownList
                ' With owner-draw mode the control does not paint the item text itself, so the
                ' placeholder strings act only as item slots.
                .DrawMode = DrawMode.OwnerDrawVariable
                If line Then
                    .Width = img.ImageSize.Width
                Else
                    ' For example, a 100-pixel-wide image gives a width of 100 for line combos and
                    ' 125 for fill combos.
                    .Width = img.ImageSize.Width + 25
                End If
                .ItemHeight = img.ImageSize.Height
                .DropDownWidth = img.ImageSize.Width
                .MaxDropDownItems = 5
            End With
        Catch ex As Exception
            ' On failure the error is logged and the combo stays in whatever state it had reached,
            ' possibly with its items already cleared.
            Log.Error(ex, "Error while loading patterns")
        End Try
    End Sub

End Class
