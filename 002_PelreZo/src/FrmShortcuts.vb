' Lets the user edit the keyboard shortcuts listed in LvShortcuts, where the third column
' (SubItems(2)) of each row holds text such as "CTRL+SHIFT+F5". Selecting a row splits that text
' into the three modifier checkboxes and a key picked in CbxList. Any later change to those
' controls rebuilds the text through ShortcutUpdater and writes it back into the first selected
' row. ShortcutTranslator converts key names between the displayed form and a stored form in both
' directions, and the two check functions validate the rows. ComboLoad has to fill CbxList before
' rows are selected, or no key can be matched.
Imports NLog

Partial Public Class FrmShortcuts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One shared logger for the form; every handler catches its own exceptions and logs them here
    ''' instead of letting them reach the message loop.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' WithEvents is required for the Handles clauses below to attach the handlers to these
    ''' controls.
    ''' </summary>
    Friend WithEvents CbxShift As CheckBox
    Friend WithEvents CbxCtrl As CheckBox
    Friend WithEvents CbxAlt As CheckBox
    Friend WithEvents CbxList As ComboBox
    Friend WithEvents LvShortcuts As ListView

#Region "GUI"
    ''' <summary>
    ''' Copies the shortcut text of the first selected row into the checkboxes and the combobox.
    ''' </summary>
    Private Sub LvShortcuts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvShortcuts.SelectedIndexChanged
        Try
            Dim item As ListViewItem
            ' With no row selected, clearing the key first makes the checkbox handlers skip
            ' writing, since they all require SelectedIndex <> -1.
            If LvShortcuts.SelectedItems.Count = 0 Then
                CbxList.SelectedIndex = -1
            End If
            Dim itemstring As String = ""
            ' The text is read before any checkbox changes, because each Checked change can fire a
            ' handler that rewrites column 2 of the selected row.
            For Each item In LvShortcuts.Items
                If item.Selected Then
                    itemstring = item.SubItems(2).Text
                    Exit For
                End If
            Next
            ' The match is case-sensitive, and none of the key names in CbxList contain these
            ' uppercase words, so only the modifier prefix can match.
            If itemstring.Contains("CTRL") Then
                CbxCtrl.Checked = True
            Else
                CbxCtrl.Checked = False
            End If
            If itemstring.Contains("SHIFT") Then
                CbxShift.Checked = True
            Else
                CbxShift.Checked = False
            End If
            If itemstring.Contains("ALT") Then
                CbxAlt.Checked = True
            Else
                CbxAlt.Checked = False
            End If

            ' Stripping the prefixes leaves only the key, e.g. "CTRL+SHIFT+F5" becomes "F5" with
            ' Ctrl and Shift checked and Alt cleared.
            itemstring = Replace(Replace(Replace(itemstring, "CTRL+", ""), "SHIFT+", ""), "ALT+", "")
            'A selection in the combobox will be made that fits with the shortcut.
            Dim index As Integer = 0
            ' The position of the matching entry becomes the selection; "F5" is the 41st entry
            ' added by ComboLoad, so SelectedIndex becomes 40. If nothing matches, the selection
            ' is left as it was.
            For Each comboitem As String In CbxList.Items
                If itemstring = comboitem Then
                    CbxList.SelectedIndex = index
                    Exit For
                End If
                index = index + 1
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in LvShortcuts_SelectedIndexChanged event")
        End Try
    End Sub

    'This is a manual solution to make the combobox fully manual and not keep a text box active..
    Private Sub CbxList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxList.KeyPress
        ' Every typed character is marked handled, so the key can only change by picking an entry
        ' from the list.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fills CbxList with the displayed key names. Their spelling has to equal what ShortcutUpdater
    ''' writes and what ShortcutTranslator produces when loading, or the selection handler cannot
    ''' find a match.
    ''' </summary>
    Private Sub ComboLoad()
        Try
            'Specific keys need to be checked on possible conflicts with comboboxes.. Tab for example would be a problem. Same with the arrow keys..
            CbxList.Items.Add("1")
            CbxList.Items.Add("2")
            CbxList.Items.Add("3")
            CbxList.Items.Add("4")
            CbxList.Items.Add("5")
            CbxList.Items.Add("6")
            CbxList.Items.Add("7")
            CbxList.Items.Add("8")
            CbxList.Items.Add("9")
            CbxList.Items.Add("0")
            CbxList.Items.Add("A")
            CbxList.Items.Add("B")
            CbxList.Items.Add("C")
            CbxList.Items.Add("D")
            CbxList.Items.Add("E")
            CbxList.Items.Add("F")
            CbxList.Items.Add("G")
            CbxList.Items.Add("H")
            CbxList.Items.Add("I")
            CbxList.Items.Add("J")
            CbxList.Items.Add("K")
            CbxList.Items.Add("L")
            CbxList.Items.Add("M")
            CbxList.Items.Add("N")
            CbxList.Items.Add("O")
            CbxList.Items.Add("P")
            CbxList.Items.Add("Q")
            CbxList.Items.Add("R")
            CbxList.Items.Add("S")
            CbxList.Items.Add("T")
            CbxList.Items.Add("U")
            CbxList.Items.Add("V")
            CbxList.Items.Add("W")
            CbxList.Items.Add("X")
            CbxList.Items.Add("Y")
            CbxList.Items.Add("Z")
            CbxList.Items.Add("F1")
            CbxList.Items.Add("F2")
            CbxList.Items.Add("F3")
            CbxList.Items.Add("F4")
            CbxList.Items.Add("F5")
            CbxList.Items.Add("F6")
            CbxList.Items.Add("F7")
            CbxList.Items.Add("F8")
            CbxList.Items.Add("F9")
            CbxList.Items.Add("F10")
            CbxList.Items.Add("F11")
            CbxList.Items.Add("F12")
            CbxList.Items.Add("\")
            CbxList.Items.Add("]")
            CbxList.Items.Add("[")
            CbxList.Items.Add(",")
            CbxList.Items.Add(".")
            CbxList.Items.Add("-")
            CbxList.Items.Add("+")
            CbxList.Items.Add("?")
            ' This entry is two single quotes, the same text that ShortcutTranslator maps to and
            ' from OemQuotes.
            CbxList.Items.Add("''")
            CbxList.Items.Add(";")
            CbxList.Items.Add("~")
            CbxList.Items.Add("Delete")
            CbxList.Items.Add("End")
            CbxList.Items.Add("Enter")
            CbxList.Items.Add("Home")
            CbxList.Items.Add("Insert")
            CbxList.Items.Add("Page Down")
            CbxList.Items.Add("Page Up")
            CbxList.Items.Add("Space")
            CbxList.Items.Add("Left win")
            CbxList.Items.Add("Right win")
            CbxList.Items.Add("Up arrow")
            CbxList.Items.Add("Right arrow")
            CbxList.Items.Add("Left arrow")
            CbxList.Items.Add("Down arrow")
            CbxList.Items.Add("Numeric /")
            CbxList.Items.Add("Numeric *")
            CbxList.Items.Add("Numeric -")
            CbxList.Items.Add("Numeric +")
        Catch ex As Exception
            Log.Error(ex, "Error while adding items to combo box list")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the shortcut text from the current controls. Modifiers always appear in the order
    ''' CTRL, SHIFT, ALT, each followed by "+", which is the form the selection handler strips.
    ''' </summary>
    Private Function ShortcutUpdater() As String
        Dim ctrl As Boolean = CbxCtrl.Checked
        Dim shift As Boolean = CbxShift.Checked
        Dim alt As Boolean = CbxAlt.Checked
        Dim controlstring As String = ""
        ' Each of the eight checkbox combinations has its own branch; with none checked the prefix
        ' stays empty.
        Try
            If ctrl Then
                If shift Then
                    If alt Then
                        controlstring = "CTRL+SHIFT+ALT+"
                    Else
                        controlstring = "CTRL+SHIFT+"
                    End If
                Else
                    If alt Then
                        controlstring = "CTRL+ALT+"
                    Else
                        controlstring = "CTRL+"
                    End If
                End If
            Else
                If shift Then
                    If alt Then
                        controlstring = "SHIFT+ALT+"
                    Else
                        controlstring = "SHIFT+"
                    End If
                Else
                    If alt Then
                        controlstring = "ALT+"
                    End If
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in shortcut updater sub")
        End Try

        Dim returnstring As String = ""
        ' With no key selected the result is an empty string, so the row is blanked rather than
        ' left with only modifiers. Example: Ctrl and Alt checked with "Page Up" selected gives
        ' "CTRL+ALT+Page Up".
        If Not IsNothing(CbxList.SelectedItem) Then
            returnstring = controlstring + CbxList.SelectedItem.ToString
        End If
        Return returnstring
    End Function

    ''' <summary>
    ''' Rewrites the selected row when Ctrl is toggled, but only while a key is chosen.
    ''' </summary>
    Private Sub CbxCtrl_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCtrl.CheckedChanged
        Try
            If CbxList.SelectedIndex <> -1 Then
                Dim item As ListViewItem
                For Each item In LvShortcuts.Items
                    If item.Selected Then
                        ' Unchecking the last modifier shows an information message and checks the
                        ' box again. That assignment re-enters this handler, which now finds a
                        ' modifier and writes the text; the outer call then writes the same text
                        ' again.
                        If (CbxShift.Checked Or CbxAlt.Checked Or CbxCtrl.Checked) = False Then
                            MsgBox(VELBENO_Language.MsgShortcutsAtLeastOneButton, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            CbxCtrl.Checked = True
                        End If
                        item.SubItems(2).Text = ShortcutUpdater()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxCtrl_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the Ctrl handler, but restores Shift when it was the last modifier
    ''' checked.
    ''' </summary>
    Private Sub CbxShift_CheckedChanged(sender As Object, e As EventArgs) Handles CbxShift.CheckedChanged
        Try
            If CbxList.SelectedIndex <> -1 Then
                Dim item As ListViewItem
                For Each item In LvShortcuts.Items
                    If item.Selected Then
                        If (CbxShift.Checked Or CbxAlt.Checked Or CbxCtrl.Checked) = False Then
                            MsgBox(VELBENO_Language.MsgShortcutsAtLeastOneButton, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            CbxShift.Checked = True
                        End If
                        item.SubItems(2).Text = ShortcutUpdater()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxShift_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the Ctrl handler, but restores Alt when it was the last modifier
    ''' checked.
    ''' </summary>
    Private Sub CbxAlt_CheckedChanged(sender As Object, e As EventArgs) Handles CbxAlt.CheckedChanged
        Try
            If CbxList.SelectedIndex <> -1 Then
                Dim item As ListViewItem
                For Each item In LvShortcuts.Items
                    If item.Selected Then
                        If (CbxShift.Checked Or CbxAlt.Checked Or CbxCtrl.Checked) = False Then
                            MsgBox(VELBENO_Language.MsgShortcutsAtLeastOneButton, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            CbxAlt.Checked = True
                        End If
                        item.SubItems(2).Text = ShortcutUpdater()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAlt_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the first selected row whenever a key is picked. This path does not require a
    ''' modifier; ShortcutButtonCheck covers that case.
    ''' </summary>
    Private Sub CbxList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxList.SelectedIndexChanged
        Try
            If CbxList.SelectedIndex <> -1 Then
                Dim item As ListViewItem
                For Each item In LvShortcuts.Items
                    If item.Selected Then
                        item.SubItems(2).Text = ShortcutUpdater()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxList_SelectedIndexChanged event")
        End Try
    End Sub

#End Region

#Region "Saving operations"

    'This function translates shortcuts into shortcuts that can be saved.
    Private Function ShortcutTranslator(Shortcutstring As String, Saving As Boolean) As String
        Try
            If Saving Then
                ' Patterns that need no rewrite are skipped by the Contains test, and text with no
                ' known name passes through as it is, e.g. "ALT+F4".
                If Shortcutstring.Contains("+\") Then Shortcutstring = Replace(Shortcutstring, "+\", "+OemBackslash")
                If Shortcutstring.Contains("+]") Then Shortcutstring = Replace(Shortcutstring, "+]", "+OemCloseBrackets")
                If Shortcutstring.Contains("+[") Then Shortcutstring = Replace(Shortcutstring, "+[", "+OemOpenBrackets")
                If Shortcutstring.Contains("+,") Then Shortcutstring = Replace(Shortcutstring, "+,", "+Oemcomma")
                If Shortcutstring.Contains("+.") Then Shortcutstring = Replace(Shortcutstring, "+.", "+OemPeriod")
                If Shortcutstring.Contains("+-") Then Shortcutstring = Replace(Shortcutstring, "+-", "+OemMinus")
                ' "++" is safe to match here because the numeric pad names contain a space before
                ' their symbol, e.g. "+Numeric +".
                If Shortcutstring.Contains("++") Then Shortcutstring = Replace(Shortcutstring, "++", "+OemPlus")
                If Shortcutstring.Contains("+?") Then Shortcutstring = Replace(Shortcutstring, "+?", "+OemQuestion")
                If Shortcutstring.Contains("+''") Then Shortcutstring = Replace(Shortcutstring, "+''", "+OemQuotes")
                If Shortcutstring.Contains("+;") Then Shortcutstring = Replace(Shortcutstring, "+;", "+OemSemicolon")
                If Shortcutstring.Contains("+~") Then Shortcutstring = Replace(Shortcutstring, "+~", "+Oemtilde")
                If Shortcutstring.Contains("+Page Down") Then Shortcutstring = Replace(Shortcutstring, "+Page Down", "+PgDn")
                If Shortcutstring.Contains("+Page Up") Then Shortcutstring = Replace(Shortcutstring, "+Page Up", "+PgUp")
                If Shortcutstring.Contains("+Left win") Then Shortcutstring = Replace(Shortcutstring, "+Left win", "+LWin")
                If Shortcutstring.Contains("+Right win") Then Shortcutstring = Replace(Shortcutstring, "+Right win", "+RWin")
                If Shortcutstring.Contains("+Up arrow") Then Shortcutstring = Replace(Shortcutstring, "+Up arrow", "+Up")
                If Shortcutstring.Contains("+Right arrow") Then Shortcutstring = Replace(Shortcutstring, "+Right arrow", "+Right")
                If Shortcutstring.Contains("+Left arrow") Then Shortcutstring = Replace(Shortcutstring, "+Left arrow", "+Left")
                If Shortcutstring.Contains("+Down arrow") Then Shortcutstring = Replace(Shortcutstring, "+Down arrow", "+Down")
                If Shortcutstring.Contains("+Numeric /") Then Shortcutstring = Replace(Shortcutstring, "+Numeric /", "+Divide")
                If Shortcutstring.Contains("+Numeric *") Then Shortcutstring = Replace(Shortcutstring, "+Numeric *", "+Multiply")
                If Shortcutstring.Contains("+Numeric -") Then Shortcutstring = Replace(Shortcutstring, "+Numeric -", "+Subtract")
                If Shortcutstring.Contains("+Numeric +") Then Shortcutstring = Replace(Shortcutstring, "+Numeric +", "+Add")
                If Shortcutstring.Contains("+Numeric ,") Then Shortcutstring = Replace(Shortcutstring, "+Numeric ,", "+Decimal")
            Else
                ' Order matters in this direction. PgDn and PgUp become "Page Down" and "Page Up"
                ' before the arrow checks run, and those results contain " Down" and " Up" rather
                ' than "+Down" and "+Up", so they are not turned into arrows.
                If Shortcutstring.Contains("+OemBackslash") Then Shortcutstring = Replace(Shortcutstring, "+OemBackslash", "+\")
                If Shortcutstring.Contains("+OemCloseBrackets") Then Shortcutstring = Replace(Shortcutstring, "+OemCloseBrackets", "+]")
                If Shortcutstring.Contains("+OemOpenBrackets") Then Shortcutstring = Replace(Shortcutstring, "+OemOpenBrackets", "+[")
                If Shortcutstring.Contains("+Oemcomma") Then Shortcutstring = Replace(Shortcutstring, "+Oemcomma", "+,")
                If Shortcutstring.Contains("+OemPeriod") Then Shortcutstring = Replace(Shortcutstring, "+OemPeriod", "+.")
                If Shortcutstring.Contains("+OemMinus") Then Shortcutstring = Replace(Shortcutstring, "+OemMinus", "+-")
                If Shortcutstring.Contains("+OemPlus") Then Shortcutstring = Replace(Shortcutstring, "+OemPlus", "++")
                If Shortcutstring.Contains("+OemQuestion") Then Shortcutstring = Replace(Shortcutstring, "+OemQuestion", "+?")
                If Shortcutstring.Contains("+OemQuotes") Then Shortcutstring = Replace(Shortcutstring, "+OemQuotes", "+''")
                If Shortcutstring.Contains("+OemSemicolon") Then Shortcutstring = Replace(Shortcutstring, "+OemSemicolon", "+;")
                If Shortcutstring.Contains("+Oemtilde") Then Shortcutstring = Replace(Shortcutstring, "+Oemtilde", "+~")
                If Shortcutstring.Contains("+PgDn") Then Shortcutstring = Replace(Shortcutstring, "+PgDn", "+Page Down")
                If Shortcutstring.Contains("+PgUp") Then Shortcutstring = Replace(Shortcutstring, "+PgUp", "+Page Up")
                If Shortcutstring.Contains("+LWin") Then Shortcutstring = Replace(Shortcutstring, "+LWin", "+Left win")
                If Shortcutstring.Contains("+RWin") Then Shortcutstring = Replace(Shortcutstring, "+RWin", "+Right win")
                If Shortcutstring.Contains("+Up") Then Shortcutstring = Replace(Shortcutstring, "+Up", "+Up arrow")
                ' RWin has already been turned into "+Right win" two lines earlier. The extra test
                ' stops it from becoming "+Right arrow win", while "CTRL+Right" still becomes
                ' "CTRL+Right arrow".
                If Shortcutstring.Contains("+Right") AndAlso Not Shortcutstring.Contains("+Right win") Then Shortcutstring = Replace(Shortcutstring, "+Right", "+Right arrow")
                ' The same guard keeps "+Left win" intact.
                If Shortcutstring.Contains("+Left") AndAlso Not Shortcutstring.Contains("+Left win") Then Shortcutstring = Replace(Shortcutstring, "+Left", "+Left arrow")
                If Shortcutstring.Contains("+Down") Then Shortcutstring = Replace(Shortcutstring, "+Down", "+Down arrow")
                If Shortcutstring.Contains("+Divide") Then Shortcutstring = Replace(Shortcutstring, "+Divide", "+Numeric /")
                If Shortcutstring.Contains("+Multiply") Then Shortcutstring = Replace(Shortcutstring, "+Multiply", "+Numeric *")
                If Shortcutstring.Contains("+Subtract") Then Shortcutstring = Replace(Shortcutstring, "+Subtract", "+Numeric -")
                If Shortcutstring.Contains("+Add") Then Shortcutstring = Replace(Shortcutstring, "+Add", "+Numeric +")
                If Shortcutstring.Contains("+Decimal") Then Shortcutstring = Replace(Shortcutstring, "+Decimal", "+Numeric ,")
            End If
        Catch ex As Exception
            ' If an exception occurs, the text is returned as far as it was converted; a Nothing
            ' argument fails on Contains and Nothing is returned.
            Log.Error(ex, "Error in shortcut translator sub")
        End Try
        Return Shortcutstring
    End Function

    'This function checks if each selected shortcut has atleast one key that has to be shift/ctrl/alt
    Private Function ShortcutButtonCheck() As Boolean
        Dim allowedtouse As Boolean = True
        Try
            Dim item As ListViewItem
            For Each item In LvShortcuts.Items
                If item.Selected Then
                    If item.SubItems(2).Text <> "" Then
                        If item.SubItems(2).Text.Contains("CTRL") Or item.SubItems(2).Text.Contains("SHIFT") Or item.SubItems(2).Text.Contains("ALT") Then
                            allowedtouse = True
                        Else
                            allowedtouse = False
                            Exit For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in shortcut button check sub")
        End Try

        If allowedtouse Then
            Return True
        Else
            Return False
        End If
    End Function

    'This function checks if there are duplicate assignments for different options.
    Private Function ShortcutDuplicateCheck() As Boolean
        ' Compares the shortcut text of every row, selected or not, and returns True when any
        ' non-empty text appears more than once.
        Dim duplicatechecker As Boolean = False
        Try
            Dim ControlString As List(Of String) = New List(Of String)
            Dim DuplicatedStrings As List(Of String) = New List(Of String)
            Dim Item As ListViewItem
            For Each Item In LvShortcuts.Items
                ControlString.Add(Item.SubItems.Item(2).Text)
            Next

            Dim seen As HashSet(Of String) = New HashSet(Of String)()

            For Each s As String In ControlString
                ' HashSet.Add returns False for a text it has already seen, and the Contains test
                ' records each repeated text only once. Example: "CTRL+A", "", "", "CTRL+A" leaves
                ' "" and "CTRL+A" in the list.
                If Not seen.Add(s) AndAlso Not DuplicatedStrings.Contains(s) Then
                    DuplicatedStrings.Add(s)
                End If
            Next s

            ' Several unassigned rows share the empty text; removing it keeps them from counting
            ' as a clash, so the example above still returns True through "CTRL+A". The comparison
            ' is exact and case-sensitive.
            DuplicatedStrings.Remove("")
            If DuplicatedStrings.Count > 0 Then
                duplicatechecker = True
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in shortcut duplicated checker")
        End Try

        If duplicatechecker Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
