' Binds a set of add-in keyboard shortcuts to spreadsheet productivity routines and to
' chart-creation wizards. Every handler has the same shape: it writes a "BEG" log entry, acts only
' while the module-level isWorking flag is True, and runs its single action inside Try so that any
' exception is written through Log.Error instead of escaping into the host's shortcut event. It
' then writes "END". The first group forwards straight to parameterless routines on
' VELBENO_Productivity for view, fill, formula audit, formula edits, notes and page setup. The
' second group builds a new wizard form, usually with a mode string, and shows it modally. Besides
' logging, the handlers read only isWorking, My.Settings and VELBENO_Language.IsFormLoadedVELBENO,
' so each can be changed or moved without affecting the others.
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

    ''' <summary>
    ''' Handles requires AdxKeyboardShortcut89 to be a WithEvents member of this class. The sender
    ''' argument is ignored here and in every handler below.
    ''' </summary>
    Private Sub AdxKeyboardShortcut89_Action(sender As System.Object) Handles AdxKeyboardShortcut89.Action
        ' BEG is written before the isWorking test, so a press while the add-in is inactive leaves
        ' a BEG entry with no matching END. Shortcuts 178 and 179 are the exceptions.
        Log.InfoExtended("BEG")
        ' When isWorking is False the keystroke is swallowed: nothing runs, nothing is shown and
        ' no error is logged.
        If isWorking Then
            Try
                ' No argument is passed, so whatever decides the next step of the cycle lives
                ' inside the called routine and not in this handler.
                VELBENO_Productivity.VIEW.Freeze_Unfreeze_Panes_Cycle()
            Catch ex As Exception
                ' The exception is logged and not rethrown, so this layer shows the user no
                ' message and control still reaches the END line.
                Log.Error(ex, "Error inside freeze panes shortcut")
            End Try
            ' END sits after End Try, so it is written on both the success and the failure path,
            ' but only while isWorking is True.
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut90_Action(sender As System.Object) Handles AdxKeyboardShortcut90.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Like the freeze-panes handler, this passes nothing in, and repeated presses rely
                ' on Split_Unsplit_Cycle to pick the next state.
                VELBENO_Productivity.VIEW.Split_Unsplit_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside split/unsplit shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut91_Action(sender As System.Object) Handles AdxKeyboardShortcut91.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Right and Down (the next handler) are separate shortcuts rather than one handler
                ' with a direction argument, so each direction needs its own binding.
                VELBENO_Productivity.FAST_FILL.Right()
            Catch ex As Exception
                Log.Error(ex, "Error inside fast fill right shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut92_Action(sender As System.Object) Handles AdxKeyboardShortcut92.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.FAST_FILL.Down()
            Catch ex As Exception
                Log.Error(ex, "Error inside fast fill down shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut93_Action(sender As System.Object) Handles AdxKeyboardShortcut93.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Show_All_Precedents, Show_All_Dependents and Clear_Arrows are independent
                ' shortcuts. Nothing here records whether arrows were drawn, so Clear_Arrows is
                ' called whenever its key is pressed.
                VELBENO_Productivity.FORMULA_AUDIT.Show_All_Precedents()
            Catch ex As Exception
                Log.Error(ex, "Error inside show precedents shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut94_Action(sender As System.Object) Handles AdxKeyboardShortcut94.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.FORMULA_AUDIT.Show_All_Dependents()
            Catch ex As Exception
                Log.Error(ex, "Error inside show dependents shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut95_Action(sender As System.Object) Handles AdxKeyboardShortcut95.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.FORMULA_AUDIT.Clear_Arrows()
            Catch ex As Exception
                Log.Error(ex, "Error inside clear arrows shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut96_Action(sender As System.Object) Handles AdxKeyboardShortcut96.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                ' The mode is recomputed from the current settings on every press, so a change in
                ' the options takes effect on the next keystroke.
                Dim modeToUse As String
                ' The settings are tested in order, so Empty wins over Zero. Empty=True with
                ' Zero=True gives "EMPTY". Empty=False with Zero=True gives "ZERO". Both False
                ' gives "CUSTOM".
                If My.Settings.ToolsOthersIfErrorEmpty = True Then
                    modeToUse = "EMPTY"
                ElseIf My.Settings.ToolsOthersIfErrorZero = True Then
                    modeToUse = "ZERO"
                Else
                    ' "CUSTOM" is the fallback for every combination not caught above, including
                    ' the case where neither flag is set.
                    modeToUse = "CUSTOM"
                End If

                ' The mode is a plain String, so a misspelling in any of the three literals still
                ' compiles and reaches IfError_Wrap unchanged.
                VELBENO_Productivity.MODIFY_FORMULAS.IfError_Wrap(modeToUse)
            Catch ex As Exception
                Log.Error(ex, "Error inside iferror wrap shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut97_Action(sender As System.Object) Handles AdxKeyboardShortcut97.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' As with the other MODIFY_FORMULAS shortcuts, no range or option is passed, so
                ' what gets changed is decided inside the called routine.
                VELBENO_Productivity.MODIFY_FORMULAS.Anchor_Formulas()
            Catch ex As Exception
                Log.Error(ex, "Error inside anchor formula shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut98_Action(sender As System.Object) Handles AdxKeyboardShortcut98.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The Log.Error text is the only thing that tells these near-identical handlers
                ' apart in the log, so each message names its own action.
                VELBENO_Productivity.MODIFY_FORMULAS.Comment_Cell()
            Catch ex As Exception
                Log.Error(ex, "Error inside comment cell shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut99_Action(sender As System.Object) Handles AdxKeyboardShortcut99.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' A failure inside Clean_Cells is logged here and not retried. Any cells it
                ' changed before the exception are left as they are by this handler.
                VELBENO_Productivity.MODIFY_FORMULAS.Clean_Cells()
            Catch ex As Exception
                Log.Error(ex, "Error inside clean cell shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut100_Action(sender As System.Object) Handles AdxKeyboardShortcut100.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Flip_Sign takes no argument, so the handler cannot limit which cells are
                ' affected. That choice belongs entirely to the routine.
                VELBENO_Productivity.MODIFY_FORMULAS.Flip_Sign()
            Catch ex As Exception
                Log.Error(ex, "Error inside flip sign shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut101_Action(sender As System.Object) Handles AdxKeyboardShortcut101.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' UnApply_Names follows the same wrapper pattern. Any confirmation or undo
                ' handling would have to come from the called routine, since this handler provides
                ' none.
                VELBENO_Productivity.MODIFY_FORMULAS.UnApply_Names()
            Catch ex As Exception
                Log.Error(ex, "Error inside unapply names shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut102_Action(sender As System.Object) Handles AdxKeyboardShortcut102.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The NOTES shortcuts are plain one-call wrappers. Add, Format, Delete and
                ' Delete_Empty each get their own key and their own error message.
                VELBENO_Productivity.NOTES.Add()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes add shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut103_Action(sender As System.Object) Handles AdxKeyboardShortcut103.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.NOTES.Format()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes format shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut104_Action(sender As System.Object) Handles AdxKeyboardShortcut104.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.NOTES.Delete()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes delete shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut105_Action(sender As System.Object) Handles AdxKeyboardShortcut105.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Delete_Empty is a separate entry point from Delete, so the choice between
                ' removing all notes and removing only empty ones is made by which key is pressed,
                ' not by a parameter.
                VELBENO_Productivity.NOTES.Delete_Empty()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes delete empty shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut106_Action(sender As System.Object) Handles AdxKeyboardShortcut106.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Visibility has four separate entry points: show or hide, crossed with all sheets
                ' or selected sheets. This handler and the next three each call exactly one of
                ' them.
                VELBENO_Productivity.NOTES.Show_On_All_Sheets()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes show on all sheets shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut107_Action(sender As System.Object) Handles AdxKeyboardShortcut107.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.NOTES.Show_On_Selected_Sheets()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes show on selected sheets shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut108_Action(sender As System.Object) Handles AdxKeyboardShortcut108.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Hiding mirrors the show handlers above; the all-sheets and selected-sheets
                ' scopes again map to different routines.
                VELBENO_Productivity.NOTES.Hide_On_All_Sheets()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes hide on all sheets shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut109_Action(sender As System.Object) Handles AdxKeyboardShortcut109.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.NOTES.Hide_On_Selected_Sheets()
            Catch ex As Exception
                Log.Error(ex, "Error inside notes hide on selected sheets shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut110_Action(sender As System.Object) Handles AdxKeyboardShortcut110.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The active-sheet and selected-sheets print-area actions are separate routines,
                ' chosen here by which shortcut fired.
                VELBENO_Productivity.PAGE_SETUP.Print_Area_Add_Active()
            Catch ex As Exception
                Log.Error(ex, "Error inside page setup set print area active sheet shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut111_Action(sender As System.Object) Handles AdxKeyboardShortcut111.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.PAGE_SETUP.Print_Area_Add_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside page setup set print area selected sheets shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut112_Action(sender As System.Object) Handles AdxKeyboardShortcut112.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Remove_Print_Area has no scope variant among these shortcuts, unlike the two Add
                ' handlers above it.
                VELBENO_Productivity.PAGE_SETUP.Remove_Print_Area()
            Catch ex As Exception
                Log.Error(ex, "Error inside page setup remove print area shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut113_Action(sender As System.Object) Handles AdxKeyboardShortcut113.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' A cycle routine is called with no argument, so successive presses depend on
                ' state read inside Hide_Show_Page_Breaks_Cycle.
                VELBENO_Productivity.PAGE_SETUP.Hide_Show_Page_Breaks_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside page setup page break cycle shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut114_Action(sender As System.Object) Handles AdxKeyboardShortcut114.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                ' Exit Try jumps past End Try to the END line. While the flag is set, the press
                ' opens nothing but still logs BEG and END, and no second wizard is stacked on top
                ' of one already flagged as loaded.
                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' A new form instance is built on every press, so no field values carry over from
                ' a previous wizard session.
                Dim wizChtCreatorCol As New FrmChtCreatorColumnWIZ
                ' ShowDialog is modal, so this handler does not reach END until the user closes
                ' the form. The gap between BEG and END therefore includes the whole time the
                ' wizard was open.
                wizChtCreatorCol.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing column chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut115_Action(sender As System.Object) Handles AdxKeyboardShortcut115.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                Dim wizChtCreatorLine As New FrmChtCreatorLineWIZ
                ' The line wizard is created without a mode argument, the same as the column
                ' wizard above.
                wizChtCreatorLine.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing line chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut116_Action(sender As System.Object) Handles AdxKeyboardShortcut116.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' The step-chart wizard follows the same guard, create and ShowDialog sequence. It
                ' takes no constructor argument.
                Dim wizChtCreatorStep As New FrmChtCreatorStepWIZ
                wizChtCreatorStep.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing step chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut117_Action(sender As System.Object) Handles AdxKeyboardShortcut117.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' The constructor string selects the variant. The same FrmChtCreatorWaterfallWIZ
                ' class serves "HORIZONTAL" here and "VERTICAL" under shortcut 125.
                Dim wizChtCreatorWaterfall As New FrmChtCreatorWaterfallWIZ("HORIZONTAL")
                wizChtCreatorWaterfall.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing waterfall horizontal chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut118_Action(sender As System.Object) Handles AdxKeyboardShortcut118.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' "VARHORABS" here and "VARHORREL" in the next handler open the same
                ' FrmChtCreatorVarianceWIZ class in two modes. Only the literal and the log text
                ' differ.
                Dim wizChtCreatorVariance As New FrmChtCreatorVarianceWIZ("VARHORABS")
                wizChtCreatorVariance.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing variance horizontal absolute chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut119_Action(sender As System.Object) Handles AdxKeyboardShortcut119.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' This is identical to the previous handler except for the "VARHORREL" mode
                ' string. A typo in either literal would compile and be passed through unchecked.
                Dim wizChtCreatorVariance As New FrmChtCreatorVarianceWIZ("VARHORREL")
                wizChtCreatorVariance.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing variance horizontal relative chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut120_Action(sender As System.Object) Handles AdxKeyboardShortcut120.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' FrmChtCreatorVarianceWaterfallWIZ also takes an orientation string, and only
                ' "HORIZONTAL" is bound to a shortcut in this class.
                Dim wizChtCreatorVarianceWaterfall As New FrmChtCreatorVarianceWaterfallWIZ("HORIZONTAL")
                wizChtCreatorVarianceWaterfall.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing waterfall variance horizontal chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut121_Action(sender As System.Object) Handles AdxKeyboardShortcut121.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' "ZERO" here and "STANDARD" in the next handler are the two modes passed to
                ' FrmChtCreatorVarianceAreaWIZ. The log messages call them zero-based and
                ' non-zero.
                Dim wizChtCreatorVarianceArea As New FrmChtCreatorVarianceAreaWIZ("ZERO")
                wizChtCreatorVarianceArea.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing variance area zero based chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut122_Action(sender As System.Object) Handles AdxKeyboardShortcut122.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' Apart from the mode literal and the message, this handler matches the one above,
                ' including the loaded-form guard.
                Dim wizChtCreatorVarianceArea As New FrmChtCreatorVarianceAreaWIZ("STANDARD")
                wizChtCreatorVarianceArea.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing variance area NON-zero chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut123_Action(sender As System.Object) Handles AdxKeyboardShortcut123.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' The football wizard is opened only with "HORIZONTAL" here. It goes through the
                ' same guard and modal show as the other chart wizards.
                Dim wizChtCreatorFootball As New FrmChtCreatorFootballWIZ("HORIZONTAL")
                wizChtCreatorFootball.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing football horizontal chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Here BEG sits inside the isWorking check, so a press while the add-in is inactive leaves no
    ''' log line at all. This handler and the next one open their wizard without consulting
    ''' VELBENO_Language.IsFormLoadedVELBENO.
    ''' </summary>
    Private Sub AdxKeyboardShortcut178_Action(sender As System.Object) Handles AdxKeyboardShortcut178.Action
        If isWorking Then
            Log.InfoExtended("BEG")
            Try
                ' "HORIZONTAL" here and "HORIZONTAL100" under shortcut 179 share
                ' FrmChtCreatorStackedWiz. Their error messages lack the "- shortcut" suffix the
                ' other wizard handlers use, which matters when searching the log.
                Dim wizChtCreatorStackedWiz As New FrmChtCreatorStackedWiz("HORIZONTAL")
                wizChtCreatorStackedWiz.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked horizontal chart userform")
            End Try
            Log.InfoExtended("END")

        End If
    End Sub

    Private Sub AdxKeyboardShortcut179_Action(sender As System.Object) Handles AdxKeyboardShortcut179.Action
        If isWorking Then
            Log.InfoExtended("BEG")
            Try
                ' Because END follows End Try inside the isWorking block, this handler always logs
                ' a matched BEG/END pair, even when the wizard throws.
                Dim wizChtCreatorStackedWiz As New FrmChtCreatorStackedWiz("HORIZONTAL100")
                wizChtCreatorStackedWiz.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked horizontal 100 chart userform")
            End Try
            Log.InfoExtended("END")

        End If
    End Sub


    Private Sub AdxKeyboardShortcut124_Action(sender As System.Object) Handles AdxKeyboardShortcut124.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' The bar wizard takes no constructor argument, unlike the waterfall, variance and
                ' stacked wizards, so any layout choice is left to the form itself.
                Dim wizChtCreatorBar As New FrmChtCreatorBarWIZ
                wizChtCreatorBar.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing bar chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub


    Private Sub AdxKeyboardShortcut125_Action(sender As System.Object) Handles AdxKeyboardShortcut125.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try

                If VELBENO_Language.IsFormLoadedVELBENO = True Then Exit Try

                ' This handler uses the same waterfall class as shortcut 117 with "VERTICAL"
                ' instead of "HORIZONTAL". Both paths share the loaded-form guard and the modal
                ' show.
                Dim wizChtCreatorWaterfall As New FrmChtCreatorWaterfallWIZ("VERTICAL")
                wizChtCreatorWaterfall.ShowDialog()

            Catch ex As Exception
                Log.Error(ex, "Error while showing waterfall vertical chart userform - shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

End Class
