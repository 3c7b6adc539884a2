' A Windows Forms dialog with four parallel sets of note-style controls, each set having a
' border-style combo, a fill-pattern combo, a line-weight spinner and a font button: one set for
' "New" and three numbered ones. The constructor rescales the layout for the screen DPI, shows a
' full-size loading panel with a wait cursor, and seeds the colour dialog's custom colours from
' the settings. The Load event then fills the eight combos from their image lists, sets FrmLoaded
' and calls SettingsLoad. Its Finally block restores the cursor that the constructor set.
Option Explicit On
Option Strict On

Imports System.Collections.Generic

Imports ObroVik.MSO
Imports Microsoft.Office.Interop

Imports NLog

Partial Public Class FrmToolNotes
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelLoading As System.Windows.Forms.Panel
    Friend WithEvents LblFont0 As System.Windows.Forms.Label
    Friend WithEvents LblFont3 As System.Windows.Forms.Label
    Friend WithEvents LblFont2 As System.Windows.Forms.Label
    Friend WithEvents LblFont1 As System.Windows.Forms.Label
    Friend WithEvents LblFill3 As System.Windows.Forms.Label
    Friend WithEvents LblLine3 As System.Windows.Forms.Label
    Friend WithEvents LblFill2 As System.Windows.Forms.Label
    Friend WithEvents LblLine2 As System.Windows.Forms.Label
    Friend WithEvents GBoxStyle3 As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxStyle2 As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxStyle1 As System.Windows.Forms.GroupBox
    Friend WithEvents CbxStyleBorderNew As System.Windows.Forms.ComboBox
    Friend WithEvents CbxPatternFillNew As System.Windows.Forms.ComboBox
    Friend WithEvents CbxPatternFill3 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxStyleBorder3 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxPatternFill2 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxStyleBorder2 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxPatternFill1 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxStyleBorder1 As System.Windows.Forms.ComboBox
    Friend WithEvents ImageListPatternFill As System.Windows.Forms.ImageList
    Friend WithEvents ImageListPatternLine As System.Windows.Forms.ImageList
    Friend WithEvents UpDownLineWeightNew As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownLineWeight3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownLineWeight2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownLineWeight1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnFontEditNew As System.Windows.Forms.Button
    Friend WithEvents BtnFontEdit3 As System.Windows.Forms.Button
    Friend WithEvents BtnFontEdit2 As System.Windows.Forms.Button
    Friend WithEvents BtnFontEdit1 As System.Windows.Forms.Button

    Private ReadOnly Font_Dialog As New Windows.Forms.FontDialog
    Private ReadOnly MyDialog As New Windows.Forms.ColorDialog
    Dim ColorChecked As Color = Color.FromArgb(88, 88, 88)
    Dim ColorUnChecked As Color = Color.FromArgb(210, 210, 210)
    ''' <summary>
    ''' Field initializers run before the constructor body, so DPI already holds DPI_check's result
    ''' when CheckPosition and the font rescaling use it as a scale factor.
    ''' </summary>
    Dim DPI As Single = DPI_check(Me.CreateGraphics)
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    Public Sub New()

        ' Cette méthode est requise par le Concepteur Windows Form.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

        ' We first Change the checkbox layout position according to the DPI
        ' Tricks : I just realized that PIXEL = DPI * 10 / 72
        ' I still can not explain why this is an issue if we have already selected large fonts.
        ' But it was lost, maybe because autoscaling is only working with design position... 
        ' Looking forward to find a .NET 4+ " autoscale" runtime function...

        Dim PositionOffset As Double = ((1 - DPI) * 10)

        ' Each fit checkbox is nudged by its own offset before LoopDPIThroughControls adjusts
        ' every control on the form.
        CheckPosition(CbxFit1)
        CheckPosition(CbxFit2)
        CheckPosition(CbxFit3)
        CheckPosition(CbxFitNew)

        ' Simply Loop all controls and adjust them according to DPI
        ' I had to create a dedicated module
        LoopDPIThroughControls(Me)

        ' now we can set some specific controls

        UpDownLineWeightNew.Font = New System.Drawing.Font(UpDownLineWeightNew.Font.Name, UpDownLineWeightNew.Font.Size * DPI, UpDownLineWeightNew.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        ' Only the size is multiplied by DPI; name and style are kept, so an 8 pt font at DPI 1.5
        ' becomes 12 pt.
        UpDownLineWeight1.Font = New System.Drawing.Font(UpDownLineWeight1.Font.Name, UpDownLineWeight1.Font.Size * DPI, UpDownLineWeight1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownLineWeight2.Font = New System.Drawing.Font(UpDownLineWeight2.Font.Name, UpDownLineWeight2.Font.Size * DPI, UpDownLineWeight2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
        UpDownLineWeight3.Font = New System.Drawing.Font(UpDownLineWeight3.Font.Name, UpDownLineWeight3.Font.Size * DPI, UpDownLineWeight3.Font.Style, GraphicsUnit.Point, CType(238, Byte))

        ' The wait cursor stays on through construction and is reset only in the Catch below or in
        ' the Finally of FrmToolNotes_Load.
        Cursor.Current = Cursors.WaitCursor
        Try
            PanelLoading.Visible = True
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            ' The panel is placed at the origin at 900x700 so it covers the form while loading;
            ' nothing in this class hides it again.
            PanelLoading.Size = New Size(900, 700)
            ' The custom colours are copied from the settings into the dialog, and, as noted,
            ' changes made in the dialog are not written back.
            MyDialog.CustomColors = My.Settings.CustomColors 'don't save changes
        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The offset is (1 - DPI) * 10, applied whole to Left and halved for Top. At DPI 1.25 the
    ''' offset is -2.5, so Left 100 becomes CInt(102.5) = 102 (banker's rounding), and Top 100
    ''' becomes CInt(101.25) = 101. At DPI 1 nothing moves.
    ''' </summary>
    Private Sub CheckPosition(ByVal check As CheckBox)
        Dim PositionOffset As Double = ((1 - DPI) * 10)
        ' Adjust the control layout to DPI
        check.Left = CInt(check.Left - PositionOffset)
        check.Top = CInt(check.Top - PositionOffset / 2)
    End Sub
    ''' <summary>
    ''' Adds one placeholder caption per image ("Item 0" … "Item n-1"), so item index i matches
    ''' image index i in the list. With an empty image list, ReDim cap(-1) makes a zero-length
    ''' array, the loop is skipped and the combo ends up empty.
    ''' </summary>
    Private Sub PatternsLoad(ByVal cbx As System.Windows.Forms.ComboBox, ByVal img As System.Windows.Forms.ImageList, ByVal line As Boolean)
        Dim cap As String()
        Try
            cbx.Items.Clear()

            ReDim cap(img.Images.Count - 1)

            For i = 0 To img.Images.Count - 1
                cap(i) = "Item " + i.ToString()
            Next

            With cbx

                .Items.AddRange(cap)

                .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
                ' With owner-draw mode the combo does not paint its items itself, so the captions
                ' only supply indexes and count; the painting is left to the owner-draw events.
                .DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

                ' Line-style combos are exactly as wide as an image, while fill combos get 25
                ' extra pixels; the drop-down list is always image width.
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
            Log.Error(ex, "Error while loading patterns sub")
        End Try
    End Sub

#Region "FrmLoad"
    Private Sub FrmToolNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            'Reload PatternsLoad
            PatternsLoad(CbxStyleBorderNew, ImageListPatternLine, True)
            PatternsLoad(CbxStyleBorder1, ImageListPatternLine, True)
            PatternsLoad(CbxStyleBorder2, ImageListPatternLine, True)
            PatternsLoad(CbxStyleBorder3, ImageListPatternLine, True)
            PatternsLoad(CbxPatternFillNew, ImageListPatternFill, False)
            PatternsLoad(CbxPatternFill1, ImageListPatternFill, False)
            PatternsLoad(CbxPatternFill2, ImageListPatternFill, False)
            PatternsLoad(CbxPatternFill3, ImageListPatternFill, False)

            ' The flag is set after all combos are filled and before SettingsLoad, so it is
            ' already True while settings are applied, and it stays True even if SettingsLoad
            ' throws.
            FrmLoaded = True

            SettingsLoad()
        Catch ex As Exception
            Log.Error(ex, "Error in FrmToolNotes_Load event - loading settings and patterns")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region
End Class
