' Routes keyboard-shortcut Action events to the chart-creation wizards and the chart tools. Each
' shortcut opens a modal dialog, shows a task pane, or calls a routine in VELBENO_ChartsMisc. A
' handler does its work only when the shared isWorking flag is True. It wraps that work in Try so
' any exception goes to Log.Error instead of the host, and brackets it with BEG and END entries
' through Log.InfoExtended. Most dialog handlers first leave when
' VELBENO_Language.IsFormLoadedVELBENO is True. Handlers that act on a chart usually also need
' CheckChart to return True before they do anything.
Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "KeyboardShortcuts - APP - other"

#Region "ChartCREATOR"

    ''' <summary>
    ''' Opens the variance wizard with the mode string VARVERABS, which the error text calls the
    ''' vertical absolute variance chart. The BEG entry is written before isWorking is tested, so it
    ''' is logged even when the handler does nothing. The END entry is written only inside the
    ''' isWorking branch, so a disabled add-in leaves a BEG with no matching END.
    ''' </summary>
    Private Sub AdxKeyboardShortcut126_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut126.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut126_Action")
        If isWorking Then
            Try
                ' Exit Try jumps past the Catch to the END log line, so a loaded form stops the
                ' wizard from opening without any error being logged.
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                Dim frmVariance As New FrmChtCreatorVarianceWIZ("VARVERABS")
                ' ShowDialog is modal, so the END entry below is written only after the user
                ' closes the wizard.
                frmVariance.ShowDialog()
            Catch ex As Exception
                ' Catches failures from both the form constructor and ShowDialog. The handler then
                ' still reaches the END log line, and the exception never reaches the host.
                Log.Error(ex, "Error while showing variance vertical absolute chart userform - shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut126_Action")
        End If
    End Sub

    ''' <summary>
    ''' Same wizard class and gates as shortcut 126. The only differences are the mode string
    ''' VARVERREL and the error text, which calls it the vertical relative variance chart.
    ''' </summary>
    Private Sub AdxKeyboardShortcut127_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut127.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut127_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                ' The mode string is the only input the wizard gets from this handler.
                Dim frmVariance As New FrmChtCreatorVarianceWIZ("VARVERREL")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance vertical relative chart userform - shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut127_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens a different wizard class, the waterfall variance wizard, and passes it the mode string
    ''' VERTICAL. The gates and logging are the same as for the other variance shortcuts.
    ''' </summary>
    Private Sub AdxKeyboardShortcut128_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut128.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut128_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                ' VERTICAL is the same literal that the football and stacked wizards receive from
                ' their shortcuts.
                Dim frmVariance As New FrmChtCreatorVarianceWaterfallWIZ("VERTICAL")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance waterfall vertical chart userform - shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut128_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens the football chart wizard in VERTICAL mode. It uses the same form-loaded check and
    ''' logging pattern as the variance shortcuts.
    ''' </summary>
    Private Sub AdxKeyboardShortcut129_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut129.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut129_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                ' The mode string is the only constructor argument this handler supplies.
                Dim frmFootball As New FrmChtCreatorFootballWIZ("VERTICAL")
                frmFootball.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing football vertical chart userform - shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut129_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens the tornado wizard. It is the only chart-creator shortcut here that calls a
    ''' parameterless constructor, so no mode string is chosen at this point.
    ''' </summary>
    Private Sub AdxKeyboardShortcut130_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut130.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut130_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                ' Built with no arguments, so any mode choice is made inside the form itself.
                Dim frmTornado As New FrmChtCreatorTornadoWIZ
                frmTornado.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing tornado chart userform - shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut130_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens the stacked wizard in vertical mode. Unlike the other wizard shortcuts, this one makes
    ''' no IsFormLoadedVELBENO check, so the wizard opens whatever that check would return.
    ''' </summary>
    Private Sub AdxKeyboardShortcut180_Action(sender As Object) Handles AdxKeyboardShortcut180.Action
        ' Here the BEG entry sits inside the isWorking test. When isWorking is False, nothing at
        ' all is logged, unlike the earlier handlers, which still log BEG.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxKeyboardShortcut180_Action")
            Try
                ' The same stacked wizard class serves shortcuts 180 and 181, and only the mode
                ' string differs.
                Dim frmSv As New FrmChtCreatorStackedWiz("VERTICAL")
                frmSv.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked vertical chart userform")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut180_Action")
        End If
    End Sub

    ''' <summary>
    ''' Matches shortcut 180 in structure: no form-loaded check, with BEG logged only when isWorking
    ''' is True. It passes VERTICAL100 instead of VERTICAL.
    ''' </summary>
    Private Sub AdxKeyboardShortcut181_Action(sender As Object) Handles AdxKeyboardShortcut181.Action
        If isWorking Then
            Log.InfoExtended("BEG", "AdxKeyboardShortcut181_Action")
            Try
                ' This mode string and the error text are all that set it apart from the plain
                ' vertical stacked shortcut.
                Dim frmSv100 As New FrmChtCreatorStackedWiz("VERTICAL100")
                frmSv100.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked vertical 100 chart userform")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut181_Action")
        End If
    End Sub

#End Region

#Region "ChartTools"

    ''' <summary>
    ''' Opens the chart scale-change dialog. The dialog is skipped when IsFormLoadedVELBENO is
    ''' True.
    ''' </summary>
    Private Sub AdxKeyboardShortcut131_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut131.Action
        ' BEG is logged before the isWorking test, as in the variance shortcuts. Scale-change
        ' failures are logged with their own error text.
        Log.InfoExtended("BEG", "AdxKeyboardShortcut131_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                ' CheckChart decides whether a chart context is present. When it returns False,
                ' the dialog is skipped silently, and only the BEG and END entries are written.
                If CheckChart() Then
                    ' Using disposes the dialog once ShowDialog returns. If ShowDialog throws, the
                    ' form is still disposed before control reaches the Catch.
                    Using frmScaleChange As New FrmScaleChange
                        frmScaleChange.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale change shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut131_Action")
        End If
    End Sub

    ''' <summary>
    ''' Resets the chart scale by calling VELBENO_Scale.Reset with False twice in a row. Unlike the
    ''' group shortcuts below, it does not consult CheckChart or the form-loaded flag.
    ''' </summary>
    Private Sub AdxKeyboardShortcut132_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut132.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut132_Action")
        If isWorking Then
            Try
                ' Both calls pass the same argument. Any exception from either call is logged
                ' under the scale reset error text.
                VELBENO_ChartsMisc.VELBENO_Scale.Reset(False)
                VELBENO_ChartsMisc.VELBENO_Scale.Reset(False)
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale reset shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut132_Action")
        End If
    End Sub

    ''' <summary>
    ''' Calls VELBENO_Scale.Unify with True and no CheckChart gate, so whatever Unify needs from the
    ''' selection is left to that routine.
    ''' </summary>
    Private Sub AdxKeyboardShortcut133_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut133.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut133_Action")
        If isWorking Then
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.Unify(True)
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale unify shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut133_Action")
        End If
    End Sub

    ''' <summary>
    ''' Shortcuts 134 to 151 come in pairs, and each handler passes one group code to
    ''' ChangeScaleGroup. Even numbers send R and odd numbers send F, and the error texts call these
    ''' Relative and Fixed. The digit is the pair's offset from 132. For example, shortcut 140 gives
    ''' (140 − 132) / 2 = 4 and sends R4, while 141 gives (141 − 133) / 2 = 4 and sends F4.
    ''' </summary>
    Private Sub AdxKeyboardShortcut134_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut134.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut134_Action")
        If isWorking Then
            Try
                ' The single-line If calls ChangeScaleGroup only when CheckChart returns True.
                ' Otherwise the handler just writes BEG and END.
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R1")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 1 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut134_Action")
        End If
    End Sub

    ''' <summary>
    ''' Fixed counterpart of shortcut 134: it sends F1 under the same CheckChart gate.
    ''' </summary>
    Private Sub AdxKeyboardShortcut135_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut135.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut135_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F1")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 1 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut135_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 2, following the pairing rule: (136 − 132) / 2 = 2.
    ''' </summary>
    Private Sub AdxKeyboardShortcut136_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut136.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut136_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R2")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 2 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut136_Action")
        End If
    End Sub

    ''' <summary>
    ''' Fixed group 2, paired with shortcut 136.
    ''' </summary>
    Private Sub AdxKeyboardShortcut137_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut137.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut137_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F2")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 2 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut137_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 3: (138 − 132) / 2 = 3.
    ''' </summary>
    Private Sub AdxKeyboardShortcut138_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut138.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut138_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R3")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 3 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut138_Action")
        End If
    End Sub

    ''' <summary>
    ''' Fixed group 3, paired with shortcut 138.
    ''' </summary>
    Private Sub AdxKeyboardShortcut139_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut139.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut139_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F3")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 3 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut139_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 4, the case traced in the example at shortcut 134's group handler.
    ''' </summary>
    Private Sub AdxKeyboardShortcut140_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut140.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut140_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R4")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 4 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut140_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut141_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut141.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut141_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F4")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 4 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut141_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 5: (142 − 132) / 2 = 5. The gate and logging are unchanged.
    ''' </summary>
    Private Sub AdxKeyboardShortcut142_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut142.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut142_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R5")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 5 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut142_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut143_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut143.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut143_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F5")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 5 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut143_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 6, paired with shortcut 145 for F6.
    ''' </summary>
    Private Sub AdxKeyboardShortcut144_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut144.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut144_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R6")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 6 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut144_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut145_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut145.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut145_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F6")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 6 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut145_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 7, paired with shortcut 147 for F7.
    ''' </summary>
    Private Sub AdxKeyboardShortcut146_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut146.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut146_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R7")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 7 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut146_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut147_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut147.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut147_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F7")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 7 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut147_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 8: (148 − 132) / 2 = 8.
    ''' </summary>
    Private Sub AdxKeyboardShortcut148_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut148.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut148_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R8")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 8 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut148_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut149_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut149.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut149_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F8")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 8 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut149_Action")
        End If
    End Sub

    ''' <summary>
    ''' Relative group 9, the last pair, ending at shortcut 151 with F9.
    ''' </summary>
    Private Sub AdxKeyboardShortcut150_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut150.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut150_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R9")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Relative 9 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut150_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut151_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut151.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut151_Action")
        If isWorking Then
            Try
                If CheckChart() Then VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F9")
            Catch ex As Exception
                Log.Error(ex, "Error in ChangeScaleGroup Fixed 9 shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut151_Action")
        End If
    End Sub

    ''' <summary>
    ''' Sends an empty group code to ChangeScaleGroup, and its error text names it
    ''' AdxRemoveScaleGroup. Unlike shortcuts 134 to 151, it does not call CheckChart first.
    ''' </summary>
    Private Sub AdxKeyboardShortcut152_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut152.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut152_Action")
        If isWorking Then
            Try
                ' The argument is a literal empty string instead of an R or F code built from the
                ' pairing rule.
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("")
            Catch ex As Exception
                Log.Error(ex, "Error in AdxRemoveScaleGroup")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut152_Action")
        End If
    End Sub

    ''' <summary>
    ''' Calls AutoScaleGroupsNEW with no arguments and no CheckChart or form-loaded gate. The error
    ''' text names it AdxScaleGroups.
    ''' </summary>
    Private Sub AdxKeyboardShortcut153_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut153.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut153_Action")
        If isWorking Then
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.AutoScaleGroupsNEW()
            Catch ex As Exception
                Log.Error(ex, "Error in AdxScaleGroups")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut153_Action")
        End If
    End Sub

    ''' <summary>
    ''' Selects all charts through VELBENO_Resize. BEG is written before the isWorking test, as in
    ''' the other chart-tool handlers.
    ''' </summary>
    Private Sub AdxKeyboardShortcut154_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut154.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut154_Action")
        If isWorking Then
            Try
                ' The select-all, copy-to-range, size-check and resize-to-default shortcuts call
                ' straight into VELBENO_Resize. None of them checks CheckChart or
                ' IsFormLoadedVELBENO, so whatever they require of the selection is left to those
                ' routines.
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts()
            Catch ex As Exception
                Log.Error(ex, "Error inside select all charts shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut154_Action")
        End If
    End Sub

    ''' <summary>
    ''' Shows the source-data pane instead of a modal dialog. Control therefore returns right away,
    ''' and END is logged while the pane is still open.
    ''' </summary>
    Private Sub AdxKeyboardShortcut155_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut155.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut155_Action")
        If isWorking Then
            Try
                If CheckChart() Then
                    ' The source-data pane is shown only when CheckChart returns True. It goes
                    ' through the shared VELBENOTaskPaneShow helper with the TaskPaneSourceChange
                    ' item declared on this class.
                    VELBENOTaskPaneShow(TaskPaneSourceChange, False)
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside charts source data shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut155_Action")
        End If
    End Sub

    ''' <summary>
    ''' Copies the chart to a range. Any exception from CopyChartToRange is caught and logged, and
    ''' END is still written.
    ''' </summary>
    Private Sub AdxKeyboardShortcut156_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut156.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut156_Action")
        If isWorking Then
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.CopyChartToRange()
            Catch ex As Exception
                Log.Error(ex, "Error inside chart copy to range shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut156_Action")
        End If
    End Sub

    ''' <summary>
    ''' Runs the size check. Like the other VELBENO_Resize calls, it takes no argument from this
    ''' handler.
    ''' </summary>
    Private Sub AdxKeyboardShortcut157_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut157.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut157_Action")
        If isWorking Then
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.CheckSize()
            Catch ex As Exception
                Log.Error(ex, "Error inside chart size check shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut157_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens the general resize dialog after the form-loaded and CheckChart gates.
    ''' </summary>
    Private Sub AdxKeyboardShortcut158_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut158.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut158_Action")
        If isWorking Then
            Try
                ' The resize and align/stack dialogs all use the same two gates as the scale
                ' dialog: the handler exits when IsFormLoadedVELBENO is True, and the form opens
                ' only when CheckChart returns True.
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                If CheckChart() Then
                    ' Disposed by Using when the dialog closes, so each shortcut press builds a
                    ' new FrmResize.
                    Using frmResize As New FrmResize
                        frmResize.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut158_Action")
        End If
    End Sub

    ''' <summary>
    ''' Resizes to the default size without opening a dialog, so nothing here waits on user input.
    ''' </summary>
    Private Sub AdxKeyboardShortcut159_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut159.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut159_Action")
        If isWorking Then
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Resize_To_Default()
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize to default shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut159_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens the align/stack-left dialog. It differs from shortcuts 161 and 162 only in the form
    ''' class and the error text.
    ''' </summary>
    Private Sub AdxKeyboardShortcut160_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut160.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut160_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                If CheckChart() Then
                    ' FrmResizeStackLeft is built fresh and disposed on each press, the same as
                    ' the other resize dialogs.
                    Using frmResizeLeft As New FrmResizeStackLeft
                        frmResizeLeft.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize align/stack left shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut160_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens the align/stack-top dialog under the same two gates.
    ''' </summary>
    Private Sub AdxKeyboardShortcut161_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut161.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut161_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                If CheckChart() Then
                    Using frmResizeTop As New FrmResizeStackTop
                        frmResizeTop.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize align/stack top shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut161_Action")
        End If
    End Sub

    ''' <summary>
    ''' Opens the stack-grid dialog, which uses the FrmResizeStack class with no Left or Top suffix.
    ''' </summary>
    Private Sub AdxKeyboardShortcut162_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut162.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut162_Action")
        If isWorking Then
            Try
                If VELBENO_Language.IsFormLoadedVELBENO Then Exit Try
                If CheckChart() Then
                    ' Modal, so END is logged only after the grid dialog closes and is disposed.
                    Using frmResGrid As New FrmResizeStack
                        frmResGrid.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize stack grid shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut162_Action")
        End If
    End Sub

#End Region

#End Region


End Class
