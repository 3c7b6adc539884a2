Imports System.IO
Imports NLog

''' <summary>
''' The settings hub behind the ribbon's Settings button. The menu on the left shows one
''' page at a time in PanelContent: the style editors of the active style (FrmChtScenarios,
''' FrmChtFontSize, FrmChtStacked, FrmChtVariancesAbsolute/Relative, FrmChtComments, FrmTable,
''' FrmToolNotes), the shortcut editor FrmShortcuts, or the General page with the language, the
''' start pane switch, the export and import of the settings and the reset to defaults. The style
''' editors are borderless forms made to sit in this panel; each is built when its page is chosen
''' and closed when another page is, as they keep their state in shared flags.
''' </summary>
Partial Public Class FrmGeneralSettings
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>The languages VELBENO_Language.Load has texts for (only Reload.EN holds any), by the name it reads from My.Settings.Language.</summary>
    Private Shared ReadOnly Languages As String() = {"English"}

    ''' <summary>The editor shown in PanelContent, or Nothing while the General page is shown.</summary>
    Private CurrentPage As Form

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
        CbxLanguage.Items.AddRange(Languages)
    End Sub

    Private Sub FrmGeneralSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ShowPage(Nothing, BtnMenuGeneral)
        Catch ex As Exception
            Log.Error(ex, "Error in FrmGeneralSettings_Load event")
        End Try
    End Sub

    Private Sub FrmGeneralSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ClosePage()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub FrmGeneralSettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' A dialog the callers never dispose is finalized later; without an owner then, its
        ' finalizer leaves the window that opened it alone (Mono lays that window out again).
        Me.Owner = Nothing
    End Sub

    Private Sub FrmGeneralSettings_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

#Region "Pages"

    ''' <summary>
    ''' Each menu button builds its editor anew, so it opens with the stored values of the active
    ''' style.
    ''' </summary>
    Private Sub BtnMenu_Click(sender As Object, e As EventArgs) Handles BtnMenuScenarios.Click, BtnMenuFontSize.Click, BtnMenuStacked.Click,
            BtnMenuVariancesAbsolute.Click, BtnMenuVariancesRelative.Click, BtnMenuComments.Click, BtnMenuTable.Click, BtnMenuToolNotes.Click,
            BtnMenuShortcuts.Click, BtnMenuGeneral.Click
        Log.InfoExtended("BEG", "BtnMenu_Click " & CType(sender, Control).Name)
        Cursor.Current = Cursors.WaitCursor
        Try
            ' The page on show is closed first: the editors share VELBENO_Language.FrmLoaded and
            ' CurrentScenario, which the closing one resets.
            ClosePage()
            Dim page As Form = Nothing
            If sender Is BtnMenuScenarios Then
                page = New FrmChtScenarios()
            ElseIf sender Is BtnMenuFontSize Then
                page = New FrmChtFontSize()
            ElseIf sender Is BtnMenuStacked Then
                page = New FrmChtStacked()
            ElseIf sender Is BtnMenuVariancesAbsolute Then
                page = New FrmChtVariancesAbsolute()
            ElseIf sender Is BtnMenuVariancesRelative Then
                page = New FrmChtVariancesRelative()
            ElseIf sender Is BtnMenuComments Then
                page = New FrmChtComments()
            ElseIf sender Is BtnMenuTable Then
                page = New FrmTable()
            ElseIf sender Is BtnMenuToolNotes Then
                page = New FrmToolNotes()
            ElseIf sender Is BtnMenuShortcuts Then
                page = New FrmShortcuts()
            End If
            ShowPage(page, CType(sender, Button))
        Catch ex As Exception
            Log.Error(ex, "Error while opening a settings page")
            ShowPage(Nothing, BtnMenuGeneral)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnMenu_Click")
    End Sub

    ''' <summary>
    ''' Puts the editor into PanelContent as a child window, or shows the General page for Nothing.
    ''' The variance editors have no Save and Undo of their own: the hub's bottom buttons serve them.
    ''' </summary>
    Private Sub ShowPage(page As Form, menuButton As Button)
        ClosePage()
        If page Is Nothing Then
            LoadGeneral()
            PanelGeneral.Visible = True
        Else
            PanelGeneral.Visible = False
            page.TopLevel = False
            page.FormBorderStyle = FormBorderStyle.None
            page.Dock = DockStyle.Fill
            PanelContent.Controls.Add(page)
            page.Show()
            page.BringToFront()
        End If
        CurrentPage = page

        Dim isVariance As Boolean = TypeOf page Is FrmChtVariancesAbsolute OrElse TypeOf page Is FrmChtVariancesRelative
        BtnStyleSave.Visible = isVariance
        BtnStyleUndo.Visible = isVariance

        For Each ctl As Control In PanelMenu.Controls
            If TypeOf ctl Is Button Then
                ctl.BackColor = If(ctl Is menuButton, Color.FromArgb(210, 226, 214), Color.FromArgb(242, 242, 242))
            End If
        Next
        LblActiveStyle.Text = "Active style: " & My.Settings.ChartStyleActiveName
    End Sub

    Private Sub ClosePage()
        If CurrentPage Is Nothing Then Exit Sub
        Dim page As Form = CurrentPage
        CurrentPage = Nothing
        Try
            page.Close()
            PanelContent.Controls.Remove(page)
            page.Dispose()
        Catch ex As Exception
            Log.Error(ex, "Error while closing a settings page")
        End Try
    End Sub

    Private Sub BtnStyleSave_Click(sender As Object, e As EventArgs) Handles BtnStyleSave.Click
        Log.InfoExtended("BEG", "BtnStyleSave_Click")
        If TypeOf CurrentPage Is FrmChtVariancesAbsolute Then
            CType(CurrentPage, FrmChtVariancesAbsolute).Save_Click()
        ElseIf TypeOf CurrentPage Is FrmChtVariancesRelative Then
            CType(CurrentPage, FrmChtVariancesRelative).Save_Click()
        End If
        Log.InfoExtended("END", "BtnStyleSave_Click")
    End Sub

    Private Sub BtnStyleUndo_Click(sender As Object, e As EventArgs) Handles BtnStyleUndo.Click
        If TypeOf CurrentPage Is FrmChtVariancesAbsolute Then
            CType(CurrentPage, FrmChtVariancesAbsolute).Undo_Click()
        ElseIf TypeOf CurrentPage Is FrmChtVariancesRelative Then
            CType(CurrentPage, FrmChtVariancesRelative).Undo_Click()
        End If
    End Sub

#End Region

#Region "General page"

    Private Sub LoadGeneral()
        Dim language As String = My.Settings.Language
        CbxLanguage.SelectedIndex = Math.Max(0, Array.IndexOf(Languages, language))
        CheckStartPane.Checked = My.Settings.ChartsShowTaskPaneSTART
    End Sub

    ''' <summary>
    ''' Stores the language and the start pane switch. A new language is loaded at once
    ''' (VELBENO_Language.Load reads My.Settings.Language) and the ribbon's texts with it.
    ''' </summary>
    Private Sub BtnSaveGeneral_Click(sender As Object, e As EventArgs) Handles BtnSaveGeneral.Click
        Log.InfoExtended("BEG", "BtnSaveGeneral_Click")
        Try
            Dim language As String = CStr(CbxLanguage.SelectedItem)
            Dim languageChanged As Boolean = language IsNot Nothing AndAlso language <> My.Settings.Language
            If language IsNot Nothing Then My.Settings.Language = language
            My.Settings.ChartsShowTaskPaneSTART = CheckStartPane.Checked
            My.Settings.Save()
            If languageChanged Then
                VELBENO_Language.Load()
                VELBENO_Language.Reload.Ribbon()
            End If
            MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnSaveGeneral_Click event")
            MsgBox(VELBENO_Language.MsgSettingsSaveError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        End Try
        Log.InfoExtended("END", "BtnSaveGeneral_Click")
    End Sub

    Private Sub CheckImportVisualizations_CheckedChanged(sender As Object, e As EventArgs) Handles CheckImportVisualizations.CheckedChanged
        RbStylesAll.Enabled = CheckImportVisualizations.Checked
        RbStyleActive.Enabled = CheckImportVisualizations.Checked
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Using dialog As New OpenFileDialog()
            dialog.Filter = "Settings (*.config)|*.config"
            dialog.CheckFileExists = False
            dialog.FileName = "PelreZoSettings.config"
            If dialog.ShowDialog(Me) = DialogResult.OK Then TxtSettingsFile.Text = dialog.FileName
        End Using
    End Sub

    ''' <summary>
    ''' The file named in TxtSettingsFile; with the box empty the user picks one in a file dialog.
    ''' "" when the dialog is cancelled.
    ''' </summary>
    Private Function SettingsFile(forExport As Boolean) As String
        If TxtSettingsFile.Text.Trim() <> "" Then Return TxtSettingsFile.Text.Trim()
        Dim dialog As FileDialog
        If forExport Then
            dialog = New SaveFileDialog() With {.FileName = "PelreZoSettings.config", .DefaultExt = "config"}
        Else
            dialog = New OpenFileDialog()
        End If
        Using dialog
            dialog.Filter = "Settings (*.config)|*.config"
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return ""
            TxtSettingsFile.Text = dialog.FileName
            Return dialog.FileName
        End Using
    End Function

    ''' <summary>
    ''' Export: every shortcut, productivity and visualization setting goes to the chosen
    ''' .config file, signed so that an import can tell a tampered file.
    ''' </summary>
    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        Log.InfoExtended("BEG", "BtnExport_Click")
        Try
            Dim path As String = SettingsFile(True)
            If path = "" Then Exit Try
            If Not String.Equals(IO.Path.GetExtension(path), ".config", StringComparison.OrdinalIgnoreCase) Then
                MsgBox(VELBENO_Language.MsgSettingsConfigInvalidExtension, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If
            If Not Directory.Exists(IO.Path.GetDirectoryName(IO.Path.GetFullPath(path))) Then
                MsgBox(VELBENO_Language.MsgSettingsNoSettingFolder, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            Cursor.Current = Cursors.WaitCursor
            Dim failures = VELBENO_Settings.ExportSettings(path)
            Cursor.Current = Cursors.Default
            If failures.Count = 0 Then
                MsgBox(VELBENO_Language.MsgSettingsExported, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Else
                Dim parts As String = ""
                If failures.ContainsKey(VELBENO_Settings.CategoryShortcuts) Then parts &= VELBENO_Language.MsgSettingsExportedErrorShortcuts
                If failures.ContainsKey(VELBENO_Settings.CategoryProductivity) Then parts &= VELBENO_Language.MsgSettingsExportedErrorProductivity
                If failures.ContainsKey(VELBENO_Settings.CategoryVisualizations) Then parts &= VELBENO_Language.MsgSettingsExportedErrorVisualizations
                If MsgBox(VELBENO_Language.MsgSettingsExportedErrorGeneralBEG & parts & VELBENO_Language.MsgSettingsExportedErrorGeneralEND, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, VELBENO_Language.MsgBoxTITLE) = MsgBoxResult.Yes Then
                    OpenSettingsLog()
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnExport_Click event")
            MsgBox(VELBENO_Language.MsgSettingsErrorExport, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnExport_Click")
    End Sub

    ''' <summary>
    ''' Import: the file must be an absolute path to an existing .config file whose
    ''' signature (VELBENO_Settings.ValidateHMAC) matches; after the user confirms the parts ticked,
    ''' they are read into My.Settings. When some settings could not be read, the user chooses to
    ''' keep what was read or to drop it all. Imported visualizations close the hub, whose open
    ''' editors would show the old values.
    ''' </summary>
    Private Sub BtnImport_Click(sender As Object, e As EventArgs) Handles BtnImport.Click
        Log.InfoExtended("BEG", "BtnImport_Click")
        Try
            Dim path As String = SettingsFile(False)
            If path = "" Then Exit Try
            If path.Split("\"c, "/"c).Contains("..") Then
                MsgBox(VELBENO_Language.MsgSettingsConfigRelativePathsNotAllowed, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If
            If Not IO.Path.IsPathRooted(path) Then
                MsgBox(VELBENO_Language.MsgSettingsConfigPathMustBeAbsolute, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If
            If Not String.Equals(IO.Path.GetExtension(path), ".config", StringComparison.OrdinalIgnoreCase) Then
                MsgBox(VELBENO_Language.MsgSettingsConfigInvalidExtension, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If
            If Not File.Exists(path) Then
                MsgBox(VELBENO_Language.MsgSettingsConfigFileNotExist, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            Dim signed As Boolean
            Try
                signed = VELBENO_Settings.ValidateHMAC(path)
            Catch ex As Exception
                ' Not XML, or no Settings or Signature element.
                Log.Error(ex, "Settings file could not be validated")
                MsgBox(VELBENO_Language.MsgSettingsConfigHMACInvalid, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End Try
            If Not signed Then
                Log.Warn("Settings file refused, its signature does not match: " & path)
                MsgBox(VELBENO_Language.MsgSettingsWrongHMAC, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            Dim shortcuts As Boolean = CheckImportShortcuts.Checked
            Dim productivity As Boolean = CheckImportProductivity.Checked
            Dim visualizations As Boolean = CheckImportVisualizations.Checked
            Dim activeStyleOnly As Boolean = RbStyleActive.Checked
            If Not (shortcuts Or productivity Or visualizations) Then Exit Try

            Dim question As String = VELBENO_Language.MsgSettingImportQuestionGeneralBEG
            If shortcuts Then question &= VELBENO_Language.MsgSettingImportQuestionShortcuts
            If productivity Then question &= VELBENO_Language.MsgSettingImportQuestionProductivity
            If visualizations Then question &= If(activeStyleOnly, VELBENO_Language.MsgSettingImportQuestionVisOne, VELBENO_Language.MsgSettingImportQuestionVisAll)
            question &= VELBENO_Language.MsgSettingImportQuestionGeneralEND
            If MsgBox(question, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, VELBENO_Language.MsgBoxTITLE) <> MsgBoxResult.Yes Then Exit Try

            Cursor.Current = Cursors.WaitCursor
            Dim failures = VELBENO_Settings.ImportSettings(path, shortcuts, productivity, visualizations, activeStyleOnly)
            Cursor.Current = Cursors.Default

            If failures.Count > 0 Then
                Dim parts As String = ""
                If failures.ContainsKey(VELBENO_Settings.CategoryShortcuts) Then parts &= VELBENO_Language.MsgSettingsImportedErrorShortcuts
                If failures.ContainsKey(VELBENO_Settings.CategoryProductivity) Then parts &= VELBENO_Language.MsgSettingsImportedErrorProductivity
                If failures.ContainsKey(VELBENO_Settings.CategoryVisualizations) Then parts &= VELBENO_Language.MsgSettingsImportedErrorVisualizations
                If MsgBox(VELBENO_Language.MsgSettingsImportedErrorGeneralBEG & parts & VELBENO_Language.MsgSettingsImportedErrorGeneralEND, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, VELBENO_Language.MsgBoxTITLE) <> MsgBoxResult.Yes Then
                    ' Back to the stored values: nothing of the file is kept.
                    My.Settings.Reload()
                    Exit Try
                End If
            End If

            My.Settings.Save()
            ApplyImported(shortcuts, visualizations)

            If visualizations Then
                MsgBox(VELBENO_Language.MsgSettingsImportedCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Me.Close()
            Else
                MsgBox(VELBENO_Language.MsgSettingsImported, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnImport_Click event")
            MsgBox(VELBENO_Language.MsgSettingsErrorImport, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnImport_Click")
    End Sub

    ''' <summary>
    ''' Puts imported settings to work at once: the keyboard shortcuts and their tooltips, the
    ''' active style's working copy and the style names on the ribbon.
    ''' </summary>
    Private Shared Sub ApplyImported(shortcuts As Boolean, visualizations As Boolean)
        Try
            If shortcuts Then
                AddinModule.CurrentInstance.ShortcutAssignment()
                AddinModule.CurrentInstance.RibbonButtonTooltipLoad()
            End If
            If visualizations Then
                VELBENO_Language.CurrentStyle = My.Settings.ChartStyleActiveIndex
                VELBENO_Settings.LoadAsActiveBasedOnStyle()
                VELBENO_Language.Reload.Ribbon()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while applying imported settings")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the settings log (SettingsLogs.log beside the add-in's other logs, else its
    ''' application log), or says where it should be.
    ''' </summary>
    Private Shared Sub OpenSettingsLog()
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PelreZo", "Logs")
        Try
            For Each logName As String In {"SettingsLogs.log", "ApplicationLogs.log"}
                If File.Exists(Path.Combine(folder, logName)) Then
                    Process.Start(Path.Combine(folder, logName))
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            Log.Error(ex, "Error while opening the settings log")
        End Try
        MsgBox(VELBENO_Language.MsgSettingsCannotOpenSettingsLogs1 & folder & VELBENO_Language.MsgSettingsCannotOpenSettingsLogs2, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
    End Sub

    ''' <summary>After the user confirms, VELBENO_Settings.ResetToDefault (it reports the outcome).</summary>
    Private Sub BtnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click
        Log.InfoExtended("BEG", "BtnReset_Click")
        Try
            If MsgBox(VELBENO_Language.MsgSettingsToDefaultQuestion, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, VELBENO_Language.MsgBoxTITLE) = MsgBoxResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                VELBENO_Settings.ResetToDefault()
                AddinModule.CurrentInstance.ShortcutAssignment()
                VELBENO_Language.Reload.Ribbon()
                LoadGeneral()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BtnReset_Click event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnReset_Click")
    End Sub

#End Region

End Class
