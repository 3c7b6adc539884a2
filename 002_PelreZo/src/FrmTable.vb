' Form for editing table layout settings: row and column sizes, border line styles and fill
' patterns for the table's ranges. The constructor runs in a fixed order. It builds the controls,
' nudges the border check boxes by the measured DPI factor and enlarges the up-down fonts. It then
' fills the border and fill pattern combo boxes and the range list, and finally calls SettingsLoad
' to remove the loading panel that covered the form meanwhile. A wait cursor set in the
' constructor is reset by the Load event, and BtnSave writes My.Settings to storage.
Imports NLog

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    Private ReadOnly Font_Dialog As New FontDialog
    Private ReadOnly MyDialog As New ColorDialog
    Private boolReload As Boolean = True
    Private ColorChecked As Color = Color.FromArgb(88, 88, 88)
    Private ColorUnChecked As Color = Color.FromArgb(210, 210, 210)
    ''' <summary>
    ''' Field initializers run before the constructor body, so this scale factor is already set when
    ''' CheckPosition and the font rescaling use it.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(CreateGraphics())
    Private isProgrammaticNumberFormat As Boolean = False
    ''' <summary>
    ''' One logger shared by all instances, named after this class.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Declared WithEvents so methods in this class can attach to their events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents UpDownColREL As NumericUpDown
    Friend WithEvents UpDownColVarAbsRelGap As NumericUpDown
    Friend WithEvents UpDownColVarSectionsGap As NumericUpDown
    Friend WithEvents UpDownColDataVarGap As NumericUpDown
    Friend WithEvents UpDownColDataSectionsGap As NumericUpDown
    Friend WithEvents UpDownColDataGap As NumericUpDown
    Friend WithEvents UpDownColData As NumericUpDown
    Friend WithEvents UpDownColCategoriesGap As NumericUpDown
    Friend WithEvents UpDownColCategories As NumericUpDown
    Friend WithEvents CbxColumnsRows As ComboBox
    Friend WithEvents ImageListPatterns As ImageList
    Friend WithEvents CbxBorderStyleBottom As ComboBox
    Friend WithEvents CbxBorderStyleTop As ComboBox
    Friend WithEvents CbxBorderStyleRight As ComboBox
    Friend WithEvents CbxBorderStyleLeft As ComboBox
    Friend WithEvents ImageListPatternScenarios As ImageList
    Friend WithEvents CbxBorderStyleMiddle As ComboBox
    Friend WithEvents CheckBorderMiddle As CheckBox

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call. 

            CheckPosition(CheckBorderBottom)
            ' The border check boxes are moved only after InitializeComponent has given them their
            ' designed positions, because CheckPosition shifts relative to those positions.
            CheckPosition(CheckBorderTop)
            CheckPosition(CheckBorderLeft)
            CheckPosition(CheckBorderRight)
            CheckPosition(CheckBorderMiddle)

            VELBENO_DPI.LoopDPIThroughControls(Me)
            ' The loading panel is moved to the origin and made 1200 by 1200 so it covers the form
            ' while the lists are filled; SettingsLoad later shrinks it to 1 by 1 and hides it.
            PanelLoading.Visible = True
            PanelLoading.Location = New Point(0, 0)
            PanelLoading.Size = New Size(1200, 1200)
            ' Stays a wait cursor until FrmTable_Load or the catch block resets it.
            Cursor.Current = Cursors.WaitCursor

            ' Each up-down keeps its font name, style and character-set argument, and only the
            ' size is multiplied by DPI, e.g. 8.25 pt at DPI 1.25 becomes 10.3125 pt.
            UpDownRowStandard.Font = New Drawing.Font(UpDownRowStandard.Font.Name, UpDownRowStandard.Font.Size * DPI, UpDownRowStandard.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownRowHeader.Font = New Drawing.Font(UpDownRowHeader.Font.Name, UpDownRowHeader.Font.Size * DPI, UpDownRowHeader.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownRowHeaderGap.Font = New Drawing.Font(UpDownRowHeaderGap.Font.Name, UpDownRowHeaderGap.Font.Size * DPI, UpDownRowHeaderGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownRowTotal.Font = New Drawing.Font(UpDownRowTotal.Font.Name, UpDownRowTotal.Font.Size * DPI, UpDownRowTotal.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownRowTotalGap.Font = New Drawing.Font(UpDownRowTotalGap.Font.Name, UpDownRowTotalGap.Font.Size * DPI, UpDownRowTotalGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownRowGrandTotal.Font = New Drawing.Font(UpDownRowGrandTotal.Font.Name, UpDownRowGrandTotal.Font.Size * DPI, UpDownRowGrandTotal.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownRowGrandTotalGap.Font = New Drawing.Font(UpDownRowGrandTotalGap.Font.Name, UpDownRowGrandTotalGap.Font.Size * DPI, UpDownRowGrandTotalGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColCategories.Font = New Drawing.Font(UpDownColCategories.Font.Name, UpDownColCategories.Font.Size * DPI, UpDownColCategories.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColCategoriesGap.Font = New Drawing.Font(UpDownColCategoriesGap.Font.Name, UpDownColCategoriesGap.Font.Size * DPI, UpDownColCategoriesGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColData.Font = New Drawing.Font(UpDownColData.Font.Name, UpDownColData.Font.Size * DPI, UpDownColData.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColDataGap.Font = New Drawing.Font(UpDownColDataGap.Font.Name, UpDownColDataGap.Font.Size * DPI, UpDownColDataGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColDataSectionsGap.Font = New Drawing.Font(UpDownColDataSectionsGap.Font.Name, UpDownColDataSectionsGap.Font.Size * DPI, UpDownColDataSectionsGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColDataVarGap.Font = New Drawing.Font(UpDownColDataVarGap.Font.Name, UpDownColDataVarGap.Font.Size * DPI, UpDownColDataVarGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColVarSectionsGap.Font = New Drawing.Font(UpDownColVarSectionsGap.Font.Name, UpDownColVarSectionsGap.Font.Size * DPI, UpDownColVarSectionsGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColVarAbsRelGap.Font = New Drawing.Font(UpDownColVarAbsRelGap.Font.Name, UpDownColVarAbsRelGap.Font.Size * DPI, UpDownColVarAbsRelGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColABS.Font = New Drawing.Font(UpDownColABS.Font.Name, UpDownColABS.Font.Size * DPI, UpDownColABS.Font.Style, GraphicsUnit.Point, CType(238, Byte))
            UpDownColREL.Font = New Drawing.Font(UpDownColREL.Font.Name, UpDownColREL.Font.Size * DPI, UpDownColREL.Font.Style, GraphicsUnit.Point, CType(238, Byte))


            ' Restores the user's saved custom colours into the colour dialog.
            MyDialog.CustomColors = My.Settings.CustomColors
            ' All five border style combo boxes start disabled.
            CbxBorderStyleLeft.Enabled = False
            CbxBorderStyleRight.Enabled = False
            CbxBorderStyleTop.Enabled = False
            CbxBorderStyleBottom.Enabled = False
            CbxBorderStyleMiddle.Enabled = False

            ' Each border combo box is filled from the same line pattern image list, while the
            ' fill combo uses a separate image list.
            PatternsLineLoad(CbxBorderStyleLeft, ImageListPatterns)
            PatternsLineLoad(CbxBorderStyleRight, ImageListPatterns)
            PatternsLineLoad(CbxBorderStyleTop, ImageListPatterns)
            PatternsLineLoad(CbxBorderStyleBottom, ImageListPatterns)
            PatternsLineLoad(CbxBorderStyleMiddle, ImageListPatterns)
            PatternsFillLoad(CbxFillPattern, ImageListPatternScenarios, False)

            ' The range list is filled before SettingsLoad runs, and SettingsLoad is the step that
            ' hides the loading panel.
            CbxSettings_Initialization()
            SettingsLoad()

        Catch ex As Exception
            ' If a step before SettingsLoad throws, the loading panel stays visible and only the
            ' cursor is reset here.
            Log.Error(ex, "Error in userform initialization event")
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shifts a check box by ten times the difference between 1 and DPI, and shifts it vertically
    ''' by half that amount. At DPI 1.25, DPIScale is -2.5, so Left 100 becomes 102.5 and Top 100
    ''' becomes 101.25. Assigning these to the Integer properties rounds them to 102 and 101. At DPI
    ''' 1 nothing moves, and below 1 the box moves left and up.
    ''' </summary>
    Private Sub CheckPosition(check As CheckBox)
        Dim DPIScale As Double = (1 - DPI) * 10
        check.Left = check.Left - DPIScale
        check.Top = check.Top - DPIScale / 2
    End Sub

    ''' <summary>
    ''' Fills the range selector with 35 entries in five groups of seven: header, header gap, data,
    ''' total and grand total. Within a group the order is categories, the four active scenario
    ''' names, ABS, then REL. An entry's index is therefore group times seven plus its position in
    ''' the group.
    ''' </summary>
    Private Sub CbxSettings_Initialization()
        Try
            ' Clearing first keeps entries from doubling if this method runs again.
            CbxSettings.Items.Clear()
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderCategories)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeader & My.Settings.StyleActiveScenario1)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeader & My.Settings.StyleActiveScenario2)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeader & My.Settings.StyleActiveScenario3)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeader & My.Settings.StyleActiveScenario4)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderABS)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderREL)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderGapCategories)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderGap & My.Settings.StyleActiveScenario1)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderGap & My.Settings.StyleActiveScenario2)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderGap & My.Settings.StyleActiveScenario3)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderGap & My.Settings.StyleActiveScenario4)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderGapABS)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeHeaderGapREL)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeCategories)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeData & My.Settings.StyleActiveScenario1)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeData & My.Settings.StyleActiveScenario2)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeData & My.Settings.StyleActiveScenario3)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeData & My.Settings.StyleActiveScenario4)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeABS)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeREL)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeTotalCategories)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeTotal & My.Settings.StyleActiveScenario1)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeTotal & My.Settings.StyleActiveScenario2)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeTotal & My.Settings.StyleActiveScenario3)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeTotal & My.Settings.StyleActiveScenario4)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeTotalABS)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeTotalREL)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeGrandTotalCategories)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeGrandTotal & My.Settings.StyleActiveScenario1)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeGrandTotal & My.Settings.StyleActiveScenario2)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeGrandTotal & My.Settings.StyleActiveScenario3)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeGrandTotal & My.Settings.StyleActiveScenario4)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeGrandTotalABS)
            CbxSettings.Items.Add(VELBENO_Language.TableSettingsRangeGrandTotalREL)
            ' The list starts on the header categories entry.
            CbxSettings.SelectedIndex = 0
        Catch ex As Exception
            Log.Error(ex, "Error in CbxSettings_Initialization procedure")
        End Try
    End Sub
    ''' <summary>
    ''' Writes all current My.Settings values and tells the user whether saving succeeded.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Log.InfoExtended("BEG", "BtnSave_Click", 124)
        Try
            Cursor.Current = Cursors.WaitCursor
            My.Settings.Save()
            MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, vbInformation, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            ' A failed save is logged and reported in an exclamation message box, and the
            ' exception goes no further.
            Log.Error(ex, "Error saving table settings")
            MsgBox(VELBENO_Language.MsgSettingsSaveError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' The cursor is reset whether the save succeeded or failed.
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnSave_Click", 135)
    End Sub
    ''' <summary>
    ''' Selects the first columns/rows option and collapses and hides the loading panel, which
    ''' uncovers the form.
    ''' </summary>
    Private Sub SettingsLoad()
        Try
            CbxColumnsRows.SelectedIndex = 0
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(1, 1)
            PanelLoading.Visible = False
        Catch ex As Exception
            ' A failure here is only logged, and the panel may then stay visible.
            Log.Error(ex, "Error while loading settings")
        End Try
    End Sub
    ''' <summary>
    ''' Runs after the constructor has finished, so this is where the wait cursor from
    ''' initialization ends. The first columns/rows option is selected again as well.
    ''' </summary>
    Private Sub FrmTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.Default
        CbxColumnsRows.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Both closing events reset the cursor to the default.
    ''' </summary>
    Private Sub FrmTable_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub FrmTable_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Cursor.Current = Cursors.Default
    End Sub
End Class
