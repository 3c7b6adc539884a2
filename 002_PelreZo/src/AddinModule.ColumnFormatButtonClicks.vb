Imports System.ComponentModel
Imports System.Windows.Forms
Imports ObroVik.MSO
Imports NLog
Imports Excel = Microsoft.Office.Interop.Excel
Imports Office = Microsoft.Office.Core

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule


    ''' <summary>
    ''' Every handler in this file follows the same pattern: check the gate, write a BEG entry, run
    ''' the action inside Try, then write an END entry. The pressed argument is never read, so these
    ''' act as plain buttons. The Handles clause binds this method to the control field by name; if
    ''' the control is renamed and the clause is not, the button stops doing anything without any
    ''' error.
    ''' </summary>
    Private Sub AdxRBtnColumnInsert_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnInsert.OnClick 'Column Insert , version:1.0, date:04/11/2021
        ' A click that arrives while the gate is closed is dropped, not queued, so the user has to
        ' click again once the add-in is ready.
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            ' This label matches the method name and the label on the END entry, so each BEG can
            ' be paired with its END when reading the log. Keep all three in step when renaming.
            ' The logging call sits outside the Try, so a failure while logging is not caught by
            ' this handler.
            Log.InfoExtended("BEG", "AdxRBtnColumnInsert_OnClick")
            Try 'Run the column insert function in module COLUMN
                ' Any exception from the action is caught below, so it never reaches the ribbon
                ' host. The user sees no message and only the log records the failure.
                VELBENO_Productivity.COLUMN.Insert()
            Catch ex As Exception
                ' The exception object is passed first so the logger keeps its type and stack
                ' trace. The message text names the button, so failures from different buttons can
                ' be told apart in the log.
                Log.Error(ex, "Error inside column insert button")
            End Try
            ' This entry is written whether the action returned or threw, because the Catch above
            ' swallows the exception. A BEG followed directly by END means the call returned
            ' normally. An error entry between them means it failed.
            Log.InfoExtended("END", "AdxRBtnColumnInsert_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' No confirmation is asked here before the delete routine is called. A click while the gate is
    ''' open goes straight to the action.
    ''' </summary>
    Private Sub AdxRBtnColumnDelete_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnDelete.OnClick 'Column Delete , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnDelete_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Delete()
            Catch ex As Exception
                Log.Error(ex, "Error inside column delete button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnDelete_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' This is a separate button from the plain delete above and calls DeleteBlank. Its error text
    ''' differs, so the two delete failures stay distinguishable in the log.
    ''' </summary>
    Private Sub AdxRBtnColumnDeleteBlank_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnDeleteBlank.OnClick 'Column delete blank, version:1.1, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnDeleteBlank_OnClick")
            Try
                VELBENO_Productivity.COLUMN.DeleteBlank()
            Catch ex As Exception
                Log.Error(ex, "Error inside column delete blank button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnDeleteBlank_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' Group and the ungroup button below are independent handlers. Nothing here checks the current
    ''' grouping before the call, so a repeated click calls Group again.
    ''' </summary>
    Private Sub AdxRBtnColumnGroup_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnGroup.OnClick 'Group Column , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnGroup_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Group()
            Catch ex As Exception
                Log.Error(ex, "Error inside column group button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnGroup_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnColumnUngroup_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnUngroup.OnClick 'UnGroup Column , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnUngroup_OnClick")
            Try
                VELBENO_Productivity.COLUMN.UnGroup()
            Catch ex As Exception
                Log.Error(ex, "Error inside column ungroup button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnUngroup_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' Collapse and the expand handler below call the _All routines, and nothing is passed from
    ''' here. Any choice of which groups to act on is made inside the COLUMN routines.
    ''' </summary>
    Private Sub AdxRBtnColumnCollapse_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnCollapse.OnClick 'Collapse Column , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnCollapse_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Collapse_All() 'see this module for this command
            Catch ex As Exception
                Log.Error(ex, "Error inside column collapse button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnCollapse_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnColumnExpand_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnExpand.OnClick 'Expand Column , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnExpand_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Expand_All() 'see this module for this command
            Catch ex As Exception
                Log.Error(ex, "Error inside column expand button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnExpand_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' Hide and UnHide are separate buttons, and neither handler records what the other did.
    ''' </summary>
    Private Sub AdxRBtnColumnHide_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnHide.OnClick 'Column Hide , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnHide_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Hide()
            Catch ex As Exception
                Log.Error(ex, "Error inside column hide button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnHide_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnColumnUnhide_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnUnhide.OnClick 'Column UnHide , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnUnhide_OnClick")
            Try
                VELBENO_Productivity.COLUMN.UnHide()
            Catch ex As Exception
                Log.Error(ex, "Error inside column unhide button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnUnhide_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' The control and method names here start with AdxRtn rather than AdxRBtn, so a search for the
    ''' AdxRBtn prefix alone misses this handler and its log entries.
    ''' </summary>
    Private Sub AdxRtnColumnReplaceHiddenWithGroupedAll_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRtnColumnReplaceHiddenWithGroupedAll.OnClick 'Replace Hidden with Grouped , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRtnColumnReplaceHiddenWithGroupedAll_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Replace_Hidden_With_Grouped_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace hidden with grouped all button")
            End Try
            Log.InfoExtended("END", "AdxRtnColumnReplaceHiddenWithGroupedAll_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' The method, the control and the log label all use the spelling Repalce, so a text search for
    ''' Replace does not find this handler or its entries.
    ''' </summary>
    Private Sub AdxRBtnColumnRepalceHiddenWithGroupedSel_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnRepalceHiddenWithGroupedSel.OnClick 'Replace Hidden with Grouped selected , version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnRepalceHiddenWithGroupedSel_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Replace_Hidden_With_Grouped_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace hidden with grouped selected button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnRepalceHiddenWithGroupedSel_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' The All and Selected variants of each replace action are separate handlers with their own
    ''' labels and error texts, so the log shows which scope was used.
    ''' </summary>
    Private Sub AdxRBtnColumnReplaceGroupedWithHiddenAll_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnReplaceGroupedWithHiddenAll.OnClick 'Replace Grouped With Hidden All, version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnReplaceGroupedWithHiddenAll_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Replace_Grouped_With_Hidden_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace grouped with hidden all button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnReplaceGroupedWithHiddenAll_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnColumnReplaceGroupedWithHiddenSel_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnReplaceGroupedWithHiddenSel.OnClick 'Replace Grouped With Hidden Select, version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnReplaceGroupedWithHiddenSel_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Replace_Grouped_With_Hidden_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace grouped with hidden selected button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnReplaceGroupedWithHiddenSel_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' This handler keeps no position of its own. Each click calls Width_Cycle once, so any
    ''' stepping from one width to the next is decided outside this class.
    ''' </summary>
    Private Sub AdxRBtnColumnWidthCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnWidthCycle.OnClick 'Cyle column width, version:1.1, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnWidthCycle_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Width_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside column width cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnWidthCycle_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' The method name and its log label spell autofit in lower case, while the Handles target is
    ''' AdxRBtnColumnAutofit. A case-sensitive search of the log for the control name misses these
    ''' entries.
    ''' </summary>
    Private Sub AdxRBtnColumnautofit_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnColumnAutofit.OnClick 'Auto fit column, version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnColumnautofit_OnClick")
            Try
                VELBENO_Productivity.COLUMN.Autofit()
            Catch ex As Exception
                Log.Error(ex, "Error inside column autofit button")
            End Try
            Log.InfoExtended("END", "AdxRBtnColumnautofit_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' The fill and font colour buttons route to FONT_FILL_CYCLES, while the size buttons route to
    ''' SIZE. In a failure, the module shows in the exception's stack trace, not in the message
    ''' text.
    ''' </summary>
    Private Sub AdxRBtnFillColorCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFillColorCycle.OnClick 'Cycle Fill Color, version: 1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFillColorCycle_OnClick")
            Try
                VELBENO_Productivity.FONT_FILL_CYCLES.Fill_Color_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside fill color cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFillColorCycle_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' This is a separate call from the fill cycle above. The handler itself keeps no cycle
    ''' position to reset.
    ''' </summary>
    Private Sub AdxRBtnFillNone_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFillNone.OnClick 'Fill None, version: 1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFillNone_OnClick")
            Try
                VELBENO_Productivity.FONT_FILL_CYCLES.Fill_None()
            Catch ex As Exception
                Log.Error(ex, "Error inside fill none button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFillNone_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' No range is passed from here for this button or the rows button below, so the routine itself
    ''' decides which cells it fills.
    ''' </summary>
    Private Sub AdxRBtnFillAlternateColumns_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFillAlternateColumns.OnClick 'Fill Alternate Columns, version: 1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFillAlternateColumns_OnClick")
            Try
                VELBENO_Productivity.FONT_FILL_CYCLES.Fill_Alternate_Columns()
            Catch ex As Exception
                Log.Error(ex, "Error inside fill alternate columns button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFillAlternateColumns_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnFillAlternateRows_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFillAlternateRows.OnClick 'Fill Alternate Rows, version: 1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFillAlternateRows_OnClick")
            Try
                VELBENO_Productivity.FONT_FILL_CYCLES.Fill_Alternate_Rows()
            Catch ex As Exception
                Log.Error(ex, "Error inside fill alternate rows button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFillAlternateRows_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnFontColorCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontColorCycle.OnClick 'Font color, version:1.0 date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontColorCycle_OnClick")
            Try
                VELBENO_Productivity.FONT_FILL_CYCLES.Font_Color_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside font color cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontColorCycle_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' This is a separate call from the colour cycle above, and nothing in this class ties the two
    ''' together.
    ''' </summary>
    Private Sub AdxRBtnFontColorDefault_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontColorDefault.OnClick 'Font color, version:1.0 date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontColorDefault_OnClick")
            Try
                VELBENO_Productivity.FONT_FILL_CYCLES.Font_Color_Default()
            Catch ex As Exception
                Log.Error(ex, "Error inside font color default button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontColorDefault_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnFontStyleCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontStyleCycle.OnClick 'Font style cycle, version:1.0 date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontStyleCycle_OnClick")
            Try
                VELBENO_Productivity.FONT_FILL_CYCLES.Font_Style_Cycle() 'See module "FONT_FILL_CYCLES"
            Catch ex As Exception
                Log.Error(ex, "Error inside font style cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontStyleCycle_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the colour and style cycles, the size cycle is routed to the SIZE module.
    ''' </summary>
    Private Sub AdxRBtnFontSizeCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontSizeCycle.OnClick 'Font size cycle, version:1.1, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontSizeCycle_OnClick")
            Try
                VELBENO_Productivity.SIZE.Font_Size_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside font size cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontSizeCycle_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' No bound on the size is checked here, so any upper or lower limit for this button and the
    ''' decrease button below rests with the SIZE routines.
    ''' </summary>
    Private Sub AdxRBtnFontSizeIncrease_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontSizeIncrease.OnClick 'Font Increase Decrease, version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontSizeIncrease_OnClick")
            Try
                VELBENO_Productivity.SIZE.Font_Size_Increase()
            Catch ex As Exception
                Log.Error(ex, "Error inside font size increase button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontSizeIncrease_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnFontSizeDecrease_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontSizeDecrease.OnClick 'Font Increase Decrease, version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontSizeDecrease_OnClick")
            Try
                VELBENO_Productivity.SIZE.Font_Size_Decrease()
            Catch ex As Exception
                Log.Error(ex, "Error inside font size decrease button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontSizeDecrease_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' Underline, case style and wrap text all route to MISC_FORMATTING, and each has its own error
    ''' text.
    ''' </summary>
    Private Sub AdxRBtnFontUnderlineCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontUnderlineCycle.OnClick 'Inderline Cycle, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontUnderlineCycle_OnClick")
            Try
                VELBENO_Productivity.MISC_FORMATTING.Underline_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside font underline button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontUnderlineCycle_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnFontCaseStyleCycle_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontCaseStyleCycle.OnClick 'Case style cycle version:1.0, date:04/2/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontCaseStyleCycle_OnClick")
            Try
                VELBENO_Productivity.MISC_FORMATTING.Case_Style_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside font case style button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontCaseStyleCycle_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnFontWrapText_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnFontWrapText.OnClick 'Wrap text, version:1.1, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnFontWrapText_OnClick")
            Try
                VELBENO_Productivity.MISC_FORMATTING.Wrap_Text()
            Catch ex As Exception
                Log.Error(ex, "Error inside wrap text button")
            End Try
            Log.InfoExtended("END", "AdxRBtnFontWrapText_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' Each border side has its own handler and its own call, so a click changes only the side its
    ''' routine handles. Around and Clear are separate buttons again.
    ''' </summary>
    Private Sub AdxRBtnBorderTop_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderTop.OnClick 'Border Top cycle, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderTop_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Top_Cycle() 'See module "BORDERS"
            Catch ex As Exception
                Log.Error(ex, "Error inside border top cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderTop_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnBorderBottom_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderBottom.OnClick 'Border Bot cycle, version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderBottom_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Bot_Cycle() 'See module "BORDERS"
            Catch ex As Exception
                Log.Error(ex, "Error inside border bot cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderBottom_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnBorderLeft_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderLeft.OnClick 'Border Left cycle, version:1.0, date:04/14/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderLeft_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Left_Cycle() 'See module "BORDERS"
            Catch ex As Exception
                Log.Error(ex, "Error inside border left cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderLeft_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnBorderRight_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderRight.OnClick 'Border Right cycle, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderRight_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Right_Cycle() 'See module "BORDERS"
            Catch ex As Exception
                Log.Error(ex, "Error inside border right cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderRight_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnBorderAround_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderAround.OnClick 'Border around cycle, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderAround_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Around_Cycle() 'See module "BORDERS"
            Catch ex As Exception
                Log.Error(ex, "Error inside border around cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderAround_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' Clear runs behind the same gate as the cycles and asks no confirmation here before it is
    ''' called.
    ''' </summary>
    Private Sub AdxRBtnBorderClear_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderClear.OnClick 'Border Clear All, version:1.0, date:04/14/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderClear_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Clear_Borders()
            Catch ex As Exception
                Log.Error(ex, "Error inside border clear button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderClear_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' This is a separate call from the border colour default below, and neither handler keeps any
    ''' state between clicks.
    ''' </summary>
    Private Sub AdxRBtnBorderColor_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderColor.OnClick 'Border color, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderColor_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Color_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside border color cycle button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderColor_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnBorderColorDef_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnBorderColorDef.OnClick 'Border Color Default, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnBorderColorDef_OnClick")
            Try
                VELBENO_Productivity.BORDERS.Color_Default()
            Catch ex As Exception
                Log.Error(ex, "Error inside border color default button")
            End Try
            Log.InfoExtended("END", "AdxRBtnBorderColorDef_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnAlignmentHorizontal_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnAlignmentHorizontal.OnClick 'Horizontal alignment, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnAlignmentHorizontal_OnClick")
            Try
                VELBENO_Productivity.ALIGNMENT.Horizontal_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside alignment horizontal button")
            End Try
            Log.InfoExtended("END", "AdxRBtnAlignmentHorizontal_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' The routine called here is spelled Verical_Cycle, so a search for Vertical finds the handler
    ''' but not the call.
    ''' </summary>
    Private Sub AdxRBtnAlignmentVertical_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnAlignmentVertical.OnClick 'Alignemnt Vertical, version:1.0, date:04/13/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnAlignmentVertical_OnClick")
            Try
                VELBENO_Productivity.ALIGNMENT.Verical_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside alignment vertical button")
            End Try
            Log.InfoExtended("END", "AdxRBtnAlignmentVertical_OnClick")
        End If
    End Sub
    Private Sub AdxRBtnAlignmentCenter_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles AdxRBtnAlignmentCenter.OnClick 'CFeature Alignment Center, version:1.0, date:04/12/2021
        If isWorking Then 'MOVED to iSWORKING to prevent firing when XL OPEN - 7/9/2021
            Log.InfoExtended("BEG", "AdxRBtnAlignmentCenter_OnClick")
            Try
                VELBENO_Productivity.ALIGNMENT.Center_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside alignment center button")
            End Try
            Log.InfoExtended("END", "AdxRBtnAlignmentCenter_OnClick")
        End If
    End Sub

End Class
