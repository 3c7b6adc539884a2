' Handles clicks on the Charts ribbon tab's scale-group, resize and chart-selection buttons, each
' handler either passing a group code to a VELBENO_ChartsMisc routine, calling a routine with no
' arguments, or opening a modal form. Every handler has the same shape: it does nothing unless
' isWorking is True, writes a BEG log entry, runs its action inside a Try, logs any exception
' instead of letting it reach the host application, and then writes an END entry. The scale-group
' and resize actions first require CheckChart() to return True, while the auto-scale and selection
' actions call their routine without that check. The handlers differ only in the literal code,
' routine or form they use, so a new button is added by copying one handler and changing its
' Handles clause, code and log text together.
Imports System.Drawing
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class AddinModule
    Inherits ADXAddinModule

#Region "Menu items"

#Region " - Charts Ribbon tab"

#Region " -- Scale Groups"

    '----------------------------------------------
    '-- Scale groups relative
    '----------------------------------------------
    Private Sub AdxRBtnScaleRelative3_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleRelative3.OnClick
        ' Both log calls sit inside this If, so when isWorking is False the click is ignored
        ' completely and leaves no trace in the log.
        If isWorking Then
            ' The handler's own name is the second argument, so BEG and END entries for one click
            ' can be paired by searching the log for that name.
            Log.InfoExtended("BEG", "AdxRBtnScaleRelative3_OnClick")
            Try
                ' ChangeScaleGroup is reached only when CheckChart() returns True; on False this
                ' handler shows nothing itself and just falls through to the END entry.
                If (CheckChart()) Then
                    ' The relative-group handlers pass codes made of R plus the button's digit,
                    ' here "R3", and the fixed-group handlers below pass F plus the digit, so the
                    ' code must be changed along with the Handles clause when copying a handler.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R3")
                End If
            Catch ex As Exception
                ' The exception is caught and not rethrown, so the ribbon click always completes;
                ' this overload of Log.[Error] receives only the text, whereas the resize and
                ' selection handlers further down also pass ex.
                Log.[Error]("Error in AdxRBtnScaleRelative3_OnClick")
            End Try
            ' END is written after the Try block, so it appears whether the action ran, was
            ' skipped because CheckChart() returned False, or threw and was caught.
            Log.InfoExtended("END", "AdxRBtnScaleRelative3_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Identical to the R3 handler except for the code "R4"; the Handles clause is what ties it to
    ''' the AdxRBtnScaleRelative4 button, so renaming that control means changing this clause too.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative4_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleRelative4.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleRelative4_OnClick")
            Try
                If (CheckChart()) Then
                    ' Nothing from earlier clicks is read in this handler, so pressing two
                    ' relative buttons in turn just calls ChangeScaleGroup twice, each time with
                    ' its own code.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R4")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleRelative4_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleRelative4_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same gate order as above: isWorking first, then the logged Try, then CheckChart() inside it,
    ''' so an exception from CheckChart is caught and logged like one from ChangeScaleGroup.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative5_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleRelative5.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleRelative5_OnClick")
            Try
                If (CheckChart()) Then
                    ' The digit in "R5" matches the 5 in the button and handler names.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R5")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleRelative5_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleRelative5_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the relative pattern for the sixth button.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative6_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleRelative6.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleRelative6_OnClick")
            Try
                If (CheckChart()) Then
                    ' "R6" is the only value that sets this handler apart from its neighbours.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R6")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleRelative6_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleRelative6_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the relative pattern for the seventh button.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative7_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleRelative7.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleRelative7_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "R7"; the log text in the Catch below also names this handler, so
                    ' both must be edited when copying.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R7")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleRelative7_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleRelative7_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the relative pattern for the eighth button.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative8_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleRelative8.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleRelative8_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "R8" to the same routine as every other scale-group button.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R8")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleRelative8_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleRelative8_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Last of the relative scale-group handlers in this file.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative9_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleRelative9.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleRelative9_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "R9", the highest relative code sent from this region.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R9")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleRelative9_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleRelative9_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- Scale groups fixed
    '----------------------------------------------
    Private Sub AdxRBtnScaleFixed1_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed1.OnClick
        ' The fixed-group handlers mirror the relative ones, with the same isWorking and
        ' CheckChart() gates; only the F prefix of the code differs.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed1_OnClick")
            Try
                If (CheckChart()) Then
                    ' "F1" goes to the same ChangeScaleGroup routine as the R codes, so that
                    ' routine receives both prefixes.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F1")
                End If
            Catch ex As Exception
                ' As in the relative handlers, only the text is logged here, without the exception
                ' object.
                Log.[Error]("Error in AdxRBtnScaleFixed1_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed1_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the fixed pattern for the second button.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed2_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed2.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed2_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F2".
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F2")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed2_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed2_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the fixed pattern for the third button.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed3_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed3.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed3_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F3".
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F3")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed3_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed3_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the fixed pattern for the fourth button.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed4_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed4.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed4_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F4".
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F4")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed4_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed4_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the fixed pattern for the fifth button.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed5_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed5.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed5_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F5".
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F5")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed5_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed5_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the fixed pattern for the sixth button.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed6_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed6.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed6_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F6".
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F6")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed6_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed6_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the fixed pattern for the seventh button.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed7_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed7.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed7_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F7".
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F7")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed7_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed7_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the fixed pattern for the eighth button.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed8_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed8.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed8_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F8".
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F8")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed8_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed8_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Last of the fixed scale-group handlers.
    ''' </summary>
    Private Sub AdxRBtnScaleFixed9_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleFixed9.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnScaleFixed9_OnClick")
            Try
                If (CheckChart()) Then
                    ' Passes "F9", the highest fixed code sent from this region.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F9")
                End If
            Catch ex As Exception
                Log.[Error]("Error in AdxRBtnScaleFixed9_OnClick")
            End Try
            Log.InfoExtended("END", "AdxRBtnScaleFixed9_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- remove scale groups
    '----------------------------------------------
    Private Sub AdxRemoveScaleGroup_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnRemoveScaleGroup.OnClick
        ' The method name lacks the Btn part used by the other handlers, but its Handles clause
        ' binds it to AdxRBtnRemoveScaleGroup, which is what connects it to the ribbon.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRemoveScaleGroup_OnClick")
            Try
                If (CheckChart()) Then
                    ' Uses the same ChangeScaleGroup call as the group buttons but passes an empty
                    ' string where they pass an R or F code.
                    Call VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("")
                End If
            Catch ex As Exception
                ' This error text omits the _OnClick suffix, so a log search on the full handler
                ' name finds the BEG and END entries but not this line.
                Log.[Error]("Error in AdxRemoveScaleGroup")
            End Try
            Log.InfoExtended("END", "AdxRemoveScaleGroup_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- auto group scaling
    '----------------------------------------------
    Private Sub AdxScaleGroups_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnScaleGroups.OnClick
        ' Unlike the per-group buttons, this handler does not call CheckChart() before running its
        ' action.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxScaleGroups_OnClick")
            Try
                ' AutoScaleGroupsNEW takes no group code; it is the only call in the scale region
                ' that receives no argument.
                Call VELBENO_ChartsMisc.VELBENO_Scale.AutoScaleGroupsNEW()
            Catch ex As Exception
                ' Again only text is logged, and it omits the _OnClick suffix like the remove
                ' handler's error line.
                Log.[Error]("Error in AdxScaleGroups")
            End Try
            Log.InfoExtended("END", "AdxScaleGroups_OnClick")
        End If
    End Sub

#End Region

#Region " -- Resize"

    '----------------------------------------------
    '-- copy to range
    '----------------------------------------------
    Private Sub AdxRBtnSizeCopyToRange_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSizeCopyToRange.OnClick
        ' The resize handlers keep the CheckChart() gate but log failures with the exception
        ' object attached.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSizeCopyToRange_OnClick")
            Try
                If (CheckChart()) Then
                    ' CopyChartToRange takes no arguments, so whatever chart and range it works on
                    ' are found inside that routine.
                    Call VELBENO_ChartsMisc.VELBENO_Resize.CopyChartToRange()
                End If
            Catch ex As Exception
                ' This overload passes ex along with the message, so the log carries the error
                ' details, not just the button name.
                Log.Error(ex, "Error inside chart copy to range button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSizeCopyToRange_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- check size
    '----------------------------------------------
    Private Sub AdxRBtnSizeCheck_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSizeCheck.OnClick
        ' Same gate and logging pattern as the copy-to-range handler.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSizeCheck_OnClick")
            Try
                If (CheckChart()) Then
                    ' CheckSize is called only after CheckChart() has returned True.
                    Call VELBENO_ChartsMisc.VELBENO_Resize.CheckSize()
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart size check button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSizeCheck_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- resize
    '----------------------------------------------
    Private Sub AdxRBtnSizeResize_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSizeResize.OnClick
        ' Opens a form instead of calling a routine directly.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSizeResize_OnClick")
            Try
                If (CheckChart()) Then
                    ' ShowDialog blocks until the user closes FrmResize, and Using disposes the
                    ' form afterwards, so each click builds a fresh instance and END is logged
                    ' only after the dialog closes.
                    Using newForm1 As New FrmResize
                        newForm1.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                ' An exception from constructing or showing the form is also caught here, because
                ' both happen inside the Try.
                Log.Error(ex, "Error inside chart resize button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSizeResize_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- resize to default
    '----------------------------------------------
    Private Sub AdxRBtnSizeResizeDef_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSizeResizeDef.OnClick
        ' The only resize action besides copy-to-range and size check that calls a routine instead
        ' of opening a form.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSizeResizeDef_OnClick")
            Try
                If (CheckChart()) Then
                    ' Resize_To_Default is called with no size values; any default it applies
                    ' comes from that routine.
                    Call VELBENO_ChartsMisc.VELBENO_Resize.Resize_To_Default()
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize to default button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSizeResizeDef_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- align/stack - left
    '----------------------------------------------
    Private Sub AdxRBtnSizeAlignLeft_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSizeAlignLeft.OnClick
        ' Opens the stack-left dialog modally after the usual checks.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSizeAlignLeft_OnClick")
            Try
                If (CheckChart()) Then
                    ' As with FrmResize, Using disposes the dialog once ShowDialog returns; the
                    ' variable names newForm1 to newForm4 are independent locals.
                    Using newForm3 As New FrmResizeStackLeft
                        newForm3.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize align/stack left button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSizeAlignLeft_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- align/stack - top
    '----------------------------------------------
    Private Sub AdxRBtnSizeAlignTop_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSizeAlignTop.OnClick
        ' Opens the stack-top dialog modally after the usual checks.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSizeAlignTop_OnClick")
            Try
                If (CheckChart()) Then
                    ' The logging and disposal pattern is the same as for the align-left dialog.
                    Using newForm2 As New FrmResizeStackTop
                        newForm2.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize align/stack top button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSizeAlignTop_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- stack - grid
    '----------------------------------------------
    Private Sub AdxRBtnSizeResizeCustom_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSizeResizeCustom.OnClick
        ' The handler name says ResizeCustom, but the comment header and the form it opens refer
        ' to the stack grid, so it is tied to its button only by the Handles clause.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSizeResizeCustom_OnClick")
            Try
                If (CheckChart()) Then
                    ' FrmResizeStack is shown modally and disposed when the Using block ends.
                    Using newForm4 As New FrmResizeStack
                        newForm4.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize stack grid button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSizeResizeCustom_OnClick")
        End If
    End Sub

#End Region

#Region " -- Select Charts"

    '----------------------------------------------
    '-- select all charts
    '----------------------------------------------
    Private Sub AdxRBtnSelectChartsAll_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsAll.OnClick
        ' The selection handlers skip CheckChart() and call their routine directly, so they run
        ' even when no chart passes that check.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsAll_OnClick")
            Try
                ' Select_All_Charts takes no arguments.
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts()
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsAll button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsAll_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- select charts of selected chart scaling 
    '-- group
    '----------------------------------------------
    Private Sub AdxRBtnSelectChartsSelectedGroup_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSelectedGroup.OnClick
        ' This handler does not call CheckChart() first, although the routine's name refers to the
        ' selected chart.
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSelectedGroup_OnClick")
            Try
                ' No group code is passed here, unlike the Select_All_Charts_SpecificScalingGroup
                ' handlers below.
                Call VELBENO_ChartsMisc.VELBENO_Resize.SelectSpecificScalingGroupFromSelectedChart()
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSelectedGroup button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSelectedGroup_OnClick")
        End If
    End Sub

    '----------------------------------------------
    '-- select charts of specific relative scaling 
    '-- groups
    '----------------------------------------------
    Private Sub AdxRBtnSelectChartsSpecificGroup1Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup1Relative.OnClick
        ' The specific-group selection handlers take R codes in the same form as the scale-group
        ' buttons, starting here at "R1".
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup1Relative_OnClick")
            Try
                ' Passes "R1" to Select_All_Charts_SpecificScalingGroup; the digit matches the
                ' Group1 in the handler name.
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R1")
            Catch ex As Exception
                ' The exception is logged with ex attached and then swallowed, so END below is
                ' still written.
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup1Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup1Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the selection pattern for group 2.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup2Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup2Relative.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup2Relative_OnClick")
            Try
                ' Passes "R2".
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R2")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup2Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup2Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the selection pattern for group 3.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup3Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup3Relative.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup3Relative_OnClick")
            Try
                ' Passes "R3".
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R3")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup3Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup3Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the selection pattern for group 4.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup4Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup4Relative.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup4Relative_OnClick")
            Try
                ' Passes "R4".
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R4")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup4Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup4Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the selection pattern for group 5.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup5Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup5Relative.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup5Relative_OnClick")
            Try
                ' Passes "R5".
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R5")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup5Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup5Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the selection pattern for group 6.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup6Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup6Relative.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup6Relative_OnClick")
            Try
                ' Passes "R6".
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R6")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup6Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup6Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Copy of the selection pattern for group 7.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup7Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup7Relative.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup7Relative_OnClick")
            Try
                ' Passes "R7".
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R7")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup7Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup7Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Last selection handler in this file.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup8Relative_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnSelectChartsSpecificGroup8Relative.OnClick
        If isWorking Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup8Relative_OnClick")
            Try
                ' Passes "R8", the highest code sent for selection from this region.
                Call VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R8")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup8Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup8Relative_OnClick")
        End If
    End Sub

#End Region

#End Region

#End Region

End Class
