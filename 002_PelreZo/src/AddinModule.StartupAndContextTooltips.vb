' Finishes add-in startup and fills in the screen tips and super tips of the ribbon context-menu
' buttons. The startup handler creates a hidden WinForms control and forces its window handle, so
' the control is bound to the thread that raises AddinStartupComplete; it then creates the
' system-events listener. Both objects are stored in fields of the partial class that are declared
' elsewhere. ContextMenuTooltipLoad makes three passes over the same 36 buttons, in a fixed order.
' First every screen tip is reset to the "shortcut disabled" text. Then each screen tip whose
' shortcut is enabled and non-blank is overwritten. Last, every super tip is set from the language
' resources.
Imports System.Windows.Forms
Imports ObroVik.MSO
Imports NLog

Partial Public Class AddinModule
    Inherits ADXAddinModule

    ''' <summary>
    ''' Runs once the host reports that the add-in has finished loading. The whole body is wrapped
    ''' in one Try, so a failure is logged and never propagates back to the host.
    ''' </summary>
    Private Sub AddinModule_AddinStartupComplete(sender As Object, e As EventArgs) Handles Me.AddinStartupComplete
        ' The BEG and END entries bracket the handler in the log, so a missing END points to a
        ' failure that escaped the Catch.
        Log.InfoExtended("BEG")
        Try
            ' A plain Control with no parent or form, used only as an object that can marshal
            ' calls back to the thread running this handler.
            uiThreadInvoker = New Control()
            ' Reading Handle forces the window handle to be created now, on this thread. Until a
            ' handle exists, Invoke and BeginInvoke on the control cannot marshal work to this
            ' thread. The result is discarded on purpose; only the side effect matters.
            Dim unused = uiThreadInvoker.Handle

            ' Created after the invoker inside the same Try. If the control setup throws, this
            ' line never runs and listener keeps its previous value.
            listener = New SystemEventsListener()
        Catch ex As Exception
            ' The exception is swallowed after logging, so the add-in keeps running even when
            ' uiThreadInvoker or listener is left unset; later code that uses them must tolerate
            ' that.
            Log.Error(ex, "Error in AddinModule_AddinStartupComplete event.")
        End Try
        ' Reached whether or not the Try body failed, because the Catch does not rethrow.
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Fills in the screen tips and super tips of the 36 context-menu buttons from the language
    ''' resources and the user settings. Each button has a fixed number from 131 to 166. That number
    ''' selects both its AdxShortcutEnabledN/AdxShortcutN settings and its ButtonTipN resource.
    ''' Every button is rewritten on each call, so running it again after a shortcut setting changes
    ''' leaves no stale tip behind.
    ''' </summary>
    Private Sub ContextMenuTooltipLoad()
        ' First pass: every screen tip gets the disabled text unconditionally. The second pass
        ' only overwrites buttons that have a usable shortcut. Without this reset, a button whose
        ' shortcut was later turned off or cleared would keep showing its old shortcut text.
        Me.AdxRContextButtonScaleChange.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleReset.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleUnify.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative1.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed1.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative2.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed2.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative3.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed3.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative4.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed4.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative5.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed5.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative6.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed6.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative7.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed7.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative8.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed8.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleRelative9.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleFixed9.ScreenTip = VELBENO_Language.ShortcutDisabledText
        ' The two group buttons take numbers 152 and 153. Their position in this list must stay in
        ' step with the matching lines of the later passes.
        Me.AdxRContextButtonScaleGroupRemove.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonScaleGroupAuto.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeSelectAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSourceChange.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeCopyToRange.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeCheck.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeSetCustom.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeResizeToDefault.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeResizeAndAlignLeft.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeResizeAndAlignTop.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonSizeResizeAndStack.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonFormat.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonLabels.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonVLAdd.ScreenTip = VELBENO_Language.ShortcutDisabledText
        Me.AdxRContextButtonVLEdit.ScreenTip = VELBENO_Language.ShortcutDisabledText

        ' Second pass: for button 131, the shortcut text replaces the default only when the
        ' enabled flag is True and the stored shortcut is not blank. VB's And evaluates both
        ' operands. VB string comparison also treats a Nothing setting as equal to "", so an unset
        ' shortcut falls back to the disabled text as well. Example: if the flag is True and
        ' AdxShortcut131 holds "Ctrl+Alt+1", the screen tip becomes ShortcutText followed directly
        ' by "Ctrl+Alt+1", with no separator added here. If the flag is False, the text from the
        ' first pass stays.
        If My.Settings.AdxShortcutEnabled131 And My.Settings.AdxShortcut131 <> "" Then Me.AdxRContextButtonScaleChange.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut131
        If My.Settings.AdxShortcutEnabled132 And My.Settings.AdxShortcut132 <> "" Then Me.AdxRContextButtonScaleReset.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut132
        If My.Settings.AdxShortcutEnabled133 And My.Settings.AdxShortcut133 <> "" Then Me.AdxRContextButtonScaleUnify.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut133
        ' The numbered scale buttons alternate Relative then Fixed. So Relative1 uses 134 and
        ' Fixed1 uses 135, up to Relative9 at 150 and Fixed9 at 151. Inserting a button means
        ' renumbering consistently across all three passes.
        If My.Settings.AdxShortcutEnabled134 And My.Settings.AdxShortcut134 <> "" Then Me.AdxRContextButtonScaleRelative1.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut134
        If My.Settings.AdxShortcutEnabled135 And My.Settings.AdxShortcut135 <> "" Then Me.AdxRContextButtonScaleFixed1.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut135
        If My.Settings.AdxShortcutEnabled136 And My.Settings.AdxShortcut136 <> "" Then Me.AdxRContextButtonScaleRelative2.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut136
        If My.Settings.AdxShortcutEnabled137 And My.Settings.AdxShortcut137 <> "" Then Me.AdxRContextButtonScaleFixed2.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut137
        If My.Settings.AdxShortcutEnabled138 And My.Settings.AdxShortcut138 <> "" Then Me.AdxRContextButtonScaleRelative3.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut138
        If My.Settings.AdxShortcutEnabled139 And My.Settings.AdxShortcut139 <> "" Then Me.AdxRContextButtonScaleFixed3.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut139
        If My.Settings.AdxShortcutEnabled140 And My.Settings.AdxShortcut140 <> "" Then Me.AdxRContextButtonScaleRelative4.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut140
        If My.Settings.AdxShortcutEnabled141 And My.Settings.AdxShortcut141 <> "" Then Me.AdxRContextButtonScaleFixed4.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut141
        If My.Settings.AdxShortcutEnabled142 And My.Settings.AdxShortcut142 <> "" Then Me.AdxRContextButtonScaleRelative5.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut142
        If My.Settings.AdxShortcutEnabled143 And My.Settings.AdxShortcut143 <> "" Then Me.AdxRContextButtonScaleFixed5.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut143
        If My.Settings.AdxShortcutEnabled144 And My.Settings.AdxShortcut144 <> "" Then Me.AdxRContextButtonScaleRelative6.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut144
        If My.Settings.AdxShortcutEnabled145 And My.Settings.AdxShortcut145 <> "" Then Me.AdxRContextButtonScaleFixed6.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut145
        If My.Settings.AdxShortcutEnabled146 And My.Settings.AdxShortcut146 <> "" Then Me.AdxRContextButtonScaleRelative7.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut146
        If My.Settings.AdxShortcutEnabled147 And My.Settings.AdxShortcut147 <> "" Then Me.AdxRContextButtonScaleFixed7.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut147
        If My.Settings.AdxShortcutEnabled148 And My.Settings.AdxShortcut148 <> "" Then Me.AdxRContextButtonScaleRelative8.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut148
        If My.Settings.AdxShortcutEnabled149 And My.Settings.AdxShortcut149 <> "" Then Me.AdxRContextButtonScaleFixed8.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut149
        If My.Settings.AdxShortcutEnabled150 And My.Settings.AdxShortcut150 <> "" Then Me.AdxRContextButtonScaleRelative9.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut150
        If My.Settings.AdxShortcutEnabled151 And My.Settings.AdxShortcut151 <> "" Then Me.AdxRContextButtonScaleFixed9.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut151
        If My.Settings.AdxShortcutEnabled152 And My.Settings.AdxShortcut152 <> "" Then Me.AdxRContextButtonScaleGroupRemove.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut152
        If My.Settings.AdxShortcutEnabled153 And My.Settings.AdxShortcut153 <> "" Then Me.AdxRContextButtonScaleGroupAuto.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut153
        If My.Settings.AdxShortcutEnabled154 And My.Settings.AdxShortcut154 <> "" Then Me.AdxRContextButtonSizeSelectAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut154
        ' SourceChange sits at 155, between SizeSelectAll and SizeCopyToRange. The numbering
        ' follows this list order, not the button names.
        If My.Settings.AdxShortcutEnabled155 And My.Settings.AdxShortcut155 <> "" Then Me.AdxRContextButtonSourceChange.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut155
        If My.Settings.AdxShortcutEnabled156 And My.Settings.AdxShortcut156 <> "" Then Me.AdxRContextButtonSizeCopyToRange.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut156
        If My.Settings.AdxShortcutEnabled157 And My.Settings.AdxShortcut157 <> "" Then Me.AdxRContextButtonSizeCheck.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut157
        If My.Settings.AdxShortcutEnabled158 And My.Settings.AdxShortcut158 <> "" Then Me.AdxRContextButtonSizeSetCustom.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut158
        If My.Settings.AdxShortcutEnabled159 And My.Settings.AdxShortcut159 <> "" Then Me.AdxRContextButtonSizeResizeToDefault.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut159
        If My.Settings.AdxShortcutEnabled160 And My.Settings.AdxShortcut160 <> "" Then Me.AdxRContextButtonSizeResizeAndAlignLeft.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut160
        If My.Settings.AdxShortcutEnabled161 And My.Settings.AdxShortcut161 <> "" Then Me.AdxRContextButtonSizeResizeAndAlignTop.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut161
        If My.Settings.AdxShortcutEnabled162 And My.Settings.AdxShortcut162 <> "" Then Me.AdxRContextButtonSizeResizeAndStack.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut162
        If My.Settings.AdxShortcutEnabled163 And My.Settings.AdxShortcut163 <> "" Then Me.AdxRContextButtonFormat.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut163
        If My.Settings.AdxShortcutEnabled164 And My.Settings.AdxShortcut164 <> "" Then Me.AdxRContextButtonLabels.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut164
        ' VLAdd and VLEdit use 165 and 166, the last two numbers. Any new button would need its
        ' own setting pair and ButtonTip resource, with the next number.
        If My.Settings.AdxShortcutEnabled165 And My.Settings.AdxShortcut165 <> "" Then Me.AdxRContextButtonVLAdd.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut165
        ' The last override, for number 166. After this line each screen tip holds either the
        ' disabled text or ShortcutText plus the user's shortcut, never a mix.
        If My.Settings.AdxShortcutEnabled166 And My.Settings.AdxShortcut166 <> "" Then Me.AdxRContextButtonVLEdit.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut166

        ' Third pass: the super tips do not depend on the shortcut settings and are set
        ' unconditionally. ButtonTipN uses the same number N as the button's shortcut settings, so
        ' 131 here matches AdxShortcut131 above.
        Me.AdxRContextButtonScaleChange.SuperTip = VELBENO_Language.ButtonTip131
        Me.AdxRContextButtonScaleReset.SuperTip = VELBENO_Language.ButtonTip132
        Me.AdxRContextButtonScaleUnify.SuperTip = VELBENO_Language.ButtonTip133
        Me.AdxRContextButtonScaleRelative1.SuperTip = VELBENO_Language.ButtonTip134
        Me.AdxRContextButtonScaleFixed1.SuperTip = VELBENO_Language.ButtonTip135
        Me.AdxRContextButtonScaleRelative2.SuperTip = VELBENO_Language.ButtonTip136
        Me.AdxRContextButtonScaleFixed2.SuperTip = VELBENO_Language.ButtonTip137
        Me.AdxRContextButtonScaleRelative3.SuperTip = VELBENO_Language.ButtonTip138
        Me.AdxRContextButtonScaleFixed3.SuperTip = VELBENO_Language.ButtonTip139
        Me.AdxRContextButtonScaleRelative4.SuperTip = VELBENO_Language.ButtonTip140
        Me.AdxRContextButtonScaleFixed4.SuperTip = VELBENO_Language.ButtonTip141
        Me.AdxRContextButtonScaleRelative5.SuperTip = VELBENO_Language.ButtonTip142
        Me.AdxRContextButtonScaleFixed5.SuperTip = VELBENO_Language.ButtonTip143
        Me.AdxRContextButtonScaleRelative6.SuperTip = VELBENO_Language.ButtonTip144
        Me.AdxRContextButtonScaleFixed6.SuperTip = VELBENO_Language.ButtonTip145
        Me.AdxRContextButtonScaleRelative7.SuperTip = VELBENO_Language.ButtonTip146
        Me.AdxRContextButtonScaleFixed7.SuperTip = VELBENO_Language.ButtonTip147
        Me.AdxRContextButtonScaleRelative8.SuperTip = VELBENO_Language.ButtonTip148
        Me.AdxRContextButtonScaleFixed8.SuperTip = VELBENO_Language.ButtonTip149
        ' Relative9 and Fixed9 take ButtonTip150 and ButtonTip151. This keeps the same alternating
        ' Relative/Fixed numbering as the two screen tip passes.
        Me.AdxRContextButtonScaleRelative9.SuperTip = VELBENO_Language.ButtonTip150
        Me.AdxRContextButtonScaleFixed9.SuperTip = VELBENO_Language.ButtonTip151
        Me.AdxRContextButtonScaleGroupRemove.SuperTip = VELBENO_Language.ButtonTip152
        Me.AdxRContextButtonScaleGroupAuto.SuperTip = VELBENO_Language.ButtonTip153
        Me.AdxRContextButtonSizeSelectAll.SuperTip = VELBENO_Language.ButtonTip154
        Me.AdxRContextButtonSourceChange.SuperTip = VELBENO_Language.ButtonTip155
        Me.AdxRContextButtonSizeCopyToRange.SuperTip = VELBENO_Language.ButtonTip156
        Me.AdxRContextButtonSizeCheck.SuperTip = VELBENO_Language.ButtonTip157
        Me.AdxRContextButtonSizeSetCustom.SuperTip = VELBENO_Language.ButtonTip158
        Me.AdxRContextButtonSizeResizeToDefault.SuperTip = VELBENO_Language.ButtonTip159
        Me.AdxRContextButtonSizeResizeAndAlignLeft.SuperTip = VELBENO_Language.ButtonTip160
        Me.AdxRContextButtonSizeResizeAndAlignTop.SuperTip = VELBENO_Language.ButtonTip161
        Me.AdxRContextButtonSizeResizeAndStack.SuperTip = VELBENO_Language.ButtonTip162
        Me.AdxRContextButtonFormat.SuperTip = VELBENO_Language.ButtonTip163
        Me.AdxRContextButtonLabels.SuperTip = VELBENO_Language.ButtonTip164
        Me.AdxRContextButtonVLAdd.SuperTip = VELBENO_Language.ButtonTip165
        ' The last of the 36 super tips. The super tips need no reset pass because each one is
        ' overwritten on every call.
        Me.AdxRContextButtonVLEdit.SuperTip = VELBENO_Language.ButtonTip166
    End Sub
End Class
