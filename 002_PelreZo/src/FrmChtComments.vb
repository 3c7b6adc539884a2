' Sets up a dialog that previews how numbered markers and comment shapes will look, drawing each
' preview into a bitmap held by a picture box. The constructor scales control fonts by the DPI
' factor and covers the form with a loading panel. The Load handler then calls FormReloading,
' which fills the pattern combo boxes, loads the stored settings for the current style, redraws
' both previews and only then marks the form as loaded in VELBENO_Language. RefreshDrawings reads
' the current control values and passes them to DrawNumber and DrawComment. Closing the form
' resets that shared VELBENO_Language state.
Imports System.Drawing.Drawing2D

Partial Public Class FrmChtComments
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbxCommentRounderCorners As CheckBox
    Friend WithEvents LblSizeNumber As Label
    Friend WithEvents UpDownNumberSize As NumericUpDown
    Friend WithEvents LblHeightComment As Label
    Friend WithEvents LblWidthComment As Label
    Friend WithEvents UpDownCommentHeight As NumericUpDown
    Friend WithEvents LblSizeComment As Label
    Friend WithEvents UpDownCommentWidth As NumericUpDown
    Friend WithEvents UpDownNumberNCount As NumericUpDown
    Friend WithEvents LblDescNumber As Label
    Friend WithEvents UpDownCommentNCount As NumericUpDown
    Friend WithEvents LblDescComment As Label
    Friend WithEvents BtnFontEditNumber As Button
    Friend WithEvents BtnFontEditComment As Button

    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' One font dialog and one color dialog are kept for the form's lifetime, so the custom colors
    ''' set in the constructor stay in place between openings.
    ''' </summary>
    Private ReadOnly Font_Dialog As New FontDialog
    Private ReadOnly Color_Dialog As New ColorDialog

    Private ColorChecked As Color = Color.FromArgb(88, 88, 88)
    Private ColorUnChecked As Color = Color.FromArgb(210, 210, 210)

    ''' <summary>
    ''' This field initializer runs before the constructor body, so DPI is already set when the
    ''' constructor uses it to scale fonts and offsets. It also feeds DPI_SetFont in DrawNumber.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Dim DPI_PosPt As Double = (1 - DPI) * 10

        ' Add any initialization after the InitializeComponent() call.
        VELBENO_DPI.LoopDPIThroughControls(Me)
        ' CheckPosition is called after LoopDPIThroughControls, so it shifts the checkbox from its
        ' already adjusted position.
        Me.CheckPosition(Me.CbxCommentRounderCorners)

        ' Each numeric box's font is rebuilt with its size multiplied by DPI, keeping its name and
        ' style and passing the same charset byte each time. For example, 8.25 pt at a DPI of 1.25
        ' becomes 10.3125 pt.
        UpDownNumberLineWeight.Font = New Font(UpDownNumberLineWeight.Font.Name, UpDownNumberLineWeight.Font.Size * DPI, UpDownNumberLineWeight.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownNumberSize.Font = New Font(UpDownNumberSize.Font.Name, UpDownNumberSize.Font.Size * DPI, UpDownNumberSize.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownNumberNCount.Font = New Font(UpDownNumberNCount.Font.Name, UpDownNumberNCount.Font.Size * DPI, UpDownNumberNCount.Font.Style, GraphicsUnit.Point, CType(238, Byte))

        UpDownCommentLineWeight.Font = New Font(UpDownCommentLineWeight.Font.Name, UpDownCommentLineWeight.Font.Size * DPI, UpDownCommentLineWeight.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownCommentNCount.Font = New Font(UpDownCommentNCount.Font.Name, UpDownCommentNCount.Font.Size * DPI, UpDownCommentNCount.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownCommentHeight.Font = New Font(UpDownCommentHeight.Font.Name, UpDownCommentHeight.Font.Size * DPI, UpDownCommentHeight.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownCommentWidth.Font = New Font(UpDownCommentWidth.Font.Name, UpDownCommentWidth.Font.Size * DPI, UpDownCommentWidth.Font.Style, GraphicsUnit.Point, CType(238, Byte))

        ' The wait cursor stays on until the Load handler's Finally block, or the Catch below,
        ' puts back the default cursor.
        Cursor.Current = Cursors.WaitCursor
        Try
            ' The panel covers a 900x700 area from the form's corner while loading runs.
            ' FrmChtComments_Load later shrinks it to 1x1 and hides it.
            PanelLoading.Visible = True
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(900, 700)

            ' The blank bitmaps match the picture box sizes. RefreshDrawings draws nothing unless
            ' both images exist.
            PbNumber.Image = New Bitmap(PbNumber.Width, PbNumber.Height)
            PbComment.Image = New Bitmap(PbComment.Width, PbComment.Height)

            ' Custom colors are restored from application settings, so the color dialog starts
            ' with them.
            Color_Dialog.CustomColors = My.Settings.CustomColors

        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ' Check position
    Private Sub CheckPosition(check As CheckBox)
        ' The offset is (1 - DPI) * 10. At DPI 1.25 that gives -2.5, so the checkbox moves right
        ' by 2.5 and down by 1.25, rounded when stored in the integer Left and Top. At DPI 1 it
        ' does not move.
        Dim DPI_PosPt As Double = (1 - DPI) * 10
        check.Left = check.Left - DPI_PosPt
        check.Top = check.Top - DPI_PosPt / 2
    End Sub

    ' This event is called when a form is Loaded
    Private Sub FrmChtComments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The combo boxes, settings and previews are built before the loading panel is hidden.
            ' If FormReloading throws, its own Catch logs the error, so the panel is still hidden
            ' afterwards.
            Me.FormReloading()
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(1, 1)
            PanelLoading.Visible = False
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtComments_Load event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ' This event is called when a form is Closed - also CLOSE button X
    Private Sub FrmChtComments_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' This undoes the loaded state that FormReloading sets, so shared code sees no
            ' scenario and no loaded form once the dialog is gone.
            VELBENO_Language.CurrentScenario = "0"
            VELBENO_Language.FrmLoaded = False
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtComments_FormClosed event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ' Patterns Loading
    Private Sub PatternsLoad(cbx As ComboBox, img As ImageList, line As Boolean)
        ' Clearing first lets the method run again without doubling the items.
        Try
            cbx.Items.Clear()
            ' One placeholder string is added per image, so an item's index equals its image's
            ' index. With zero images the array is empty and nothing is added.
            Dim patterns(img.Images.Count - 1) As String
            For i As Integer = 0 To img.Images.Count - 1
                patterns(i) = "Item " & i.ToString
            Next

            With cbx
                .Items.AddRange(patterns)
                .DropDownStyle = ComboBoxStyle.DropDownList
                ' OwnerDrawVariable makes the combo box raise its DrawItem and MeasureItem events.
                ' The text is never drawn by default, so the images can be painted in its place.
                .DrawMode = DrawMode.OwnerDrawVariable
                ' Line style combos are exactly as wide as an image. Fill pattern combos get 25
                ' extra pixels, so a 100 px image gives a 125 px box. The drop-down list itself is
                ' always as wide as an image.
                If line Then
                    .Width = img.ImageSize.Width
                Else
                    .Width = img.ImageSize.Width + 25
                End If
                .ItemHeight = img.ImageSize.Height
                .DropDownWidth = img.ImageSize.Width
                .MaxDropDownItems = 5
            End With
        Catch ex As Exception
            Log.Error(ex, "Error while patterns loading")
        End Try
    End Sub

    ' Form Reloading
    Private Sub FormReloading()
        Try
            ' Both fill pattern combos share one image list, and both line style combos share
            ' another. The selected indices are the numbers DrawNumber maps to hatch and dash
            ' styles.
            PatternsLoad(CbxNumberFillPattern, ImageListPatternComments, False)
            PatternsLoad(CbxCommentFillPattern, ImageListPatternComments, False)
            PatternsLoad(CbxNumberLineStyle, ImageListLinePatternComments, True)
            PatternsLoad(CbxCommentLineStyle, ImageListLinePatternComments, True)
            ' Settings are loaded before RefreshDrawings so the first preview shows the stored
            ' values. FrmLoaded is set last, so it stays unset if any step throws.
            SettingsLoad(VELBENO_Language.CurrentStyle)
            RefreshDrawings()
            VELBENO_Language.FrmLoaded = True
        Catch ex As Exception
            Log.Error(ex, "Error while form reloading")
        End Try
    End Sub

    ' Font Creator
    Private Function FontCreator(ByVal Name As String, ByVal Size As Single, ByVal Bold As CheckBox, ByVal Italic As CheckBox, ByVal Underline As CheckBox, ByVal Strikeout As CheckBox)
        ' Each unchecked style stays Regular, which is zero, so it adds nothing when the four are
        ' combined with Or. For example, Bold and Underline checked gives Bold Or Underline.
        Dim B As FontStyle = FontStyle.Regular
        Dim I As FontStyle = FontStyle.Regular
        Dim U As FontStyle = FontStyle.Regular
        Dim S As FontStyle = FontStyle.Regular

        If Bold.Checked = True Then
            B = FontStyle.Bold
        End If

        If Italic.Checked = True Then
            I = FontStyle.Italic
        End If

        If Underline.Checked = True Then
            U = FontStyle.Underline
        End If

        If Strikeout.Checked = True Then
            S = FontStyle.Strikeout
        End If

        Dim F As FontStyle = B Or I Or U Or S

        Return New Font(Name, Size, F)

    End Function

    Private Sub FontAssignment(ByVal Textbox As TextBox, ByVal Size As TextBox, ByVal Bold As CheckBox, ByVal Italic As CheckBox, ByVal Underline As CheckBox, ByVal Strike As CheckBox)
        Try
            ' Only an OK result copies the chosen font into the controls. Cancelling leaves them
            ' unchanged.
            If Font_Dialog.ShowDialog() = DialogResult.OK Then
                Textbox.Text = Font_Dialog.Font.Name
                ' Math.Round rounds halves to even, so 10.5 pt becomes 10 and 11.5 pt becomes 12.
                ' The result is then stored as text.
                Size.Text = Math.Round(Font_Dialog.Font.Size)
                Bold.Checked = Font_Dialog.Font.Bold
                Italic.Checked = Font_Dialog.Font.Italic
                Underline.Checked = Font_Dialog.Font.Underline
                Strike.Checked = Font_Dialog.Font.Strikeout
            End If

        Catch ex As Exception
            Log.Error(ex, "Error while assigning the font")
        End Try
    End Sub

    Private Sub RefreshDrawings()
        Try
            ' Both previews are drawn into their bitmaps through temporary Graphics objects. Each
            ' picture box is refreshed afterwards, because drawing into its Image does not repaint
            ' the control.
            If PbNumber.Image IsNot Nothing And PbComment.Image IsNot Nothing Then
                Using PbNumberGraphics As Graphics = Graphics.FromImage(PbNumber.Image)
                    DrawNumber(PbNumberGraphics,
                               New Point(0, 0),
                               BtnNumberFillColor.BackColor,
                               CbxNumberFillPattern.SelectedIndex,
                               BtnNumberLineColor.BackColor,
                               CbxNumberLineStyle.SelectedIndex,
                               BtnNumberFontColor.BackColor,
                               TxtNumberFontName.Text,
                               CbxNumberFontBold.Checked,
                               CbxNumberFontItalic.Checked,
                               CbxNumberFontUnderline.Checked,
                               CbxNumberFontStrike.Checked)
                    PbNumber.Refresh()
                End Using

                Using PbCommentGraphics As Graphics = Graphics.FromImage(PbComment.Image)
                    DrawComment(PbCommentGraphics,
                                New Point(0, 0),
                                CbxCommentRounderCorners.Checked,
                                BtnCommentFillColor.BackColor,
                                CbxCommentFillPattern.SelectedIndex,
                                BtnCommentLineColor.BackColor,
                                CbxCommentLineStyle.SelectedIndex,
                                BtnCommentFontColor.BackColor,
                                TxtCommentFontName.Text,
                                CbxCommentFontBold.Checked,
                                CbxCommentFontItalic.Checked,
                                CbxCommentFontUnderline.Checked,
                                CbxCommentFontStrike.Checked)
                    PbComment.Refresh()
                End Using
            End If

        Catch ex As Exception
            Log.Error(ex, "Error while refreshing drawings")
        End Try
    End Sub

    ' Drawing of numbers
    Private Sub DrawNumber(g As Graphics, Pos As Point, FillColor As Color, FillPatternInteger As Integer, LineColor As Color, LineStyleInteger As Integer, FontColor As Color, FontName As String, FontBold As Boolean, FontItalic As Boolean, FontUnderline As Boolean, FontStrike As Boolean)
        Try
            ' The bitmap is cleared to white each time, so the previous preview never shows
            ' through.
            g.Clear(Color.White)
            g.SmoothingMode = SmoothingMode.AntiAlias

            Dim FillPattern As HatchStyle

            ' Indices 2 to 49 map to hatch styles. Indices 0 and 1 are empty here because the
            ' brush choice below handles them. Any other index, such as -1 with no selection,
            ' leaves FillPattern at the enum's zero value, which the hatch brush branch then uses.
            Select Case FillPatternInteger
                Case 2 : FillPattern = HatchStyle.DarkDownwardDiagonal
                Case 3 : FillPattern = HatchStyle.DarkHorizontal
                Case 4 : FillPattern = HatchStyle.DarkUpwardDiagonal
                Case 5 : FillPattern = HatchStyle.DarkVertical
                Case 6 : FillPattern = HatchStyle.DashedDownwardDiagonal
                Case 7 : FillPattern = HatchStyle.DashedHorizontal
                Case 8 : FillPattern = HatchStyle.DashedUpwardDiagonal
                Case 9 : FillPattern = HatchStyle.DashedVertical
                Case 10 : FillPattern = HatchStyle.DiagonalBrick
                Case 11 : FillPattern = HatchStyle.Divot
                Case 12 : FillPattern = HatchStyle.DottedDiamond
                Case 13 : FillPattern = HatchStyle.DottedGrid
                Case 14 : FillPattern = HatchStyle.Horizontal
                Case 15 : FillPattern = HatchStyle.HorizontalBrick
                Case 16 : FillPattern = HatchStyle.LargeCheckerBoard
                Case 17 : FillPattern = HatchStyle.LargeConfetti
                Case 18 : FillPattern = HatchStyle.Cross
                Case 19 : FillPattern = HatchStyle.LightDownwardDiagonal
                Case 20 : FillPattern = HatchStyle.LightUpwardDiagonal
                Case 21 : FillPattern = HatchStyle.NarrowHorizontal
                Case 22 : FillPattern = HatchStyle.NarrowVertical
                Case 23 : FillPattern = HatchStyle.OutlinedDiamond
                Case 24 : FillPattern = HatchStyle.Percent05
                Case 25 : FillPattern = HatchStyle.Percent10
                Case 26 : FillPattern = HatchStyle.Percent20
                Case 27 : FillPattern = HatchStyle.Percent25
                Case 28 : FillPattern = HatchStyle.Percent30
                Case 29 : FillPattern = HatchStyle.Percent40
                Case 30 : FillPattern = HatchStyle.Percent50
                Case 31 : FillPattern = HatchStyle.Percent60
                Case 32 : FillPattern = HatchStyle.Percent70
                Case 33 : FillPattern = HatchStyle.Percent75
                Case 34 : FillPattern = HatchStyle.Percent80
                Case 35 : FillPattern = HatchStyle.Percent90
                Case 36 : FillPattern = HatchStyle.Plaid
                Case 37 : FillPattern = HatchStyle.Shingle
                Case 38 : FillPattern = HatchStyle.SmallCheckerBoard
                Case 39 : FillPattern = HatchStyle.SmallConfetti
                Case 40 : FillPattern = HatchStyle.SmallGrid
                Case 41 : FillPattern = HatchStyle.SolidDiamond
                Case 42 : FillPattern = HatchStyle.Sphere
                Case 43 : FillPattern = HatchStyle.Trellis
                Case 44 : FillPattern = HatchStyle.Vertical
                Case 45 : FillPattern = HatchStyle.Wave
                Case 46 : FillPattern = HatchStyle.Weave
                Case 47 : FillPattern = HatchStyle.WideDownwardDiagonal
                Case 48 : FillPattern = HatchStyle.WideUpwardDiagonal
                Case 49 : FillPattern = HatchStyle.ZigZag
                Case 0
                Case 1
            End Select

            ' The outline pen is 3 units wide. Line style indices 0 to 4 pick a dash style, and
            ' any other index keeps the pen's default solid line.
            Dim LinePen As New Pen(LineColor, 3.0F)

            Select Case LineStyleInteger
                Case 0 : LinePen.DashStyle = Drawing2D.DashStyle.Solid
                Case 1 : LinePen.DashStyle = Drawing2D.DashStyle.Dot
                Case 2 : LinePen.DashStyle = Drawing2D.DashStyle.Dash
                Case 3 : LinePen.DashStyle = Drawing2D.DashStyle.DashDot
                Case 4 : LinePen.DashStyle = Drawing2D.DashStyle.DashDotDot
            End Select

            Dim FS As FontStyle

            ' These nested branches give the same result as combining with Or each style whose
            ' flag is True. For example, Italic and Strikeout alone give Italic Or Strikeout, and
            ' no flags give Regular.
            If FontBold = True Then
                If FontItalic = True Then
                    If FontUnderline = True Then
                        If FontStrike = True Then
                            FS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            FS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If FontStrike = True Then
                            FS = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            FS = FontStyle.Bold Or FontStyle.Italic
                        End If
                    End If
                Else
                    If FontUnderline = True Then
                        If FontStrike = True Then
                            FS = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            FS = FontStyle.Bold Or FontStyle.Underline
                        End If
                    Else
                        If FontStrike = True Then
                            FS = FontStyle.Bold Or FontStyle.Strikeout
                        Else
                            FS = FontStyle.Bold
                        End If
                    End If
                End If
            Else
                If FontItalic = True Then
                    If FontUnderline = True Then
                        If FontStrike = True Then
                            FS = FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            FS = FontStyle.Italic Or FontStyle.Underline
                        End If
                    Else
                        If FontStrike = True Then
                            FS = FontStyle.Italic Or FontStyle.Strikeout
                        Else
                            FS = FontStyle.Italic
                        End If
                    End If
                Else
                    If FontUnderline = True Then
                        If FontStrike = True Then
                            FS = FontStyle.Underline Or FontStyle.Strikeout
                        Else
                            FS = FontStyle.Underline
                        End If
                    Else
                        If FontStrike = True Then
                            FS = FontStyle.Strikeout
                        Else
                            FS = FontStyle.Regular
                        End If
                    End If
                End If
            End If

            Dim Text As String = "1"
            ' The preview font starts at 20 pt in the chosen face and style and is passed through
            ' DPI_SetFont with the form's DPI factor.
            Dim Font As Font = VELBENO_DPI.DPI_SetFont(New Font(FontName, 20.0F, FS), DPI)
            Dim TextBrush As Brush = New SolidBrush(FontColor)
            Dim StrFormat As New StringFormat
            ' Centering both ways puts the "1" in the middle of the circle's bounding box.
            StrFormat.Alignment = StringAlignment.Center
            StrFormat.LineAlignment = StringAlignment.Center
            Dim FillBrush As Brush

            ' Index 0 fills with the chosen color, and index 1 fills with plain white. Every other
            ' index uses a hatch in the fill color on a white background.
            If FillPatternInteger = 0 Then
                FillBrush = New SolidBrush(FillColor)
            ElseIf FillPatternInteger = 1 Then
                FillBrush = New SolidBrush(Color.White)
            Else
                FillBrush = New HatchBrush(FillPattern, FillColor, Color.White)
            End If

            ' The 36x36 circle is inset by 2, so the outer 1.5 units of the 3-unit stroke still
            ' fall inside the bitmap at its top-left edge.
            Dim Rect As New Rectangle(Pos.X + 2, Pos.Y + 2, 36, 36)

            ' The outline is drawn before the fill, so the fill paints over the inner half of the
            ' stroke and only the outer half stays visible.
            g.DrawEllipse(LinePen, Rect)
            g.FillEllipse(FillBrush, Rect)
            g.DrawString(Text, Font, TextBrush, Rect, StrFormat)

            ' The pen, brushes, font and format are created on every call, so they are disposed
            ' here once the drawing is finished.
            LinePen.Dispose()
            FillBrush.Dispose()
            Font.Dispose()
            TextBrush.Dispose()
            StrFormat.Dispose()

        Catch ex As Exception
            Log.Error(ex, "Error while drawing number")
        End Try
    End Sub

End Class
