Imports ObroVik.MSO
Imports System.ComponentModel
Imports Microsoft.Office
Imports Microsoft.Office.Core
Imports ObroVik.XL
Imports Microsoft.Office.Interop.Excel
Imports NLog
Imports System.Windows.Interop
Imports System.Windows.Media
Imports System.ComponentModel.DataAnnotations

Partial Public Class AddinModule
    Inherits ADXAddinModule

    ''' <summary>
    ''' Every handler in this class has the same shape: log BEG, run one VELBENO_Productivity
    ''' action only when isWorking is True, catch and log any exception, then log END. Handlers 1 to
    ''' 12 call WSHEETS. A new shortcut should copy this shape so the BEG/END pairing in the log
    ''' keeps the same meaning.
    ''' </summary>
    Private Sub AdxKeyboardShortcut1_Action(sender As Object) Handles AdxKeyboardShortcut1.Action
        ' The sender argument goes unread here and in every other handler in this class. What runs
        ' is fixed entirely by which shortcut object the Handles clause binds the method to, so
        ' renaming AdxKeyboardShortcut1 means updating that clause as well.
        Log.InfoExtended("BEG")
        ' BEG is written before this check but END only inside it. A BEG with no matching END in
        ' the log therefore marks a keystroke that arrived while isWorking was False. Moving the
        ' END call out of the If would hide that case.
        If isWorking Then
            ' Only the single action call sits inside the Try. The BEG and END logging calls are
            ' outside it, so any exception they raise is not handled by this block.
            Try
                ' No argument is passed, so which sheet counts as first, and in which workbook, is
                ' decided inside WSHEETS rather than by this handler. The same holds for every
                ' action call in this class.
                VELBENO_Productivity.WSHEETS.First_Select()
            Catch ex As Exception
                ' The exception stops here, so the handler always returns normally to the host and
                ' END is still logged. The message text is the only thing that tells handlers
                ' apart in an error entry, because every handler writes the same BEG and END
                ' strings.
                Log.Error(ex, "Error inside sheets first select shortcut")
            End Try
            ' This runs after both a successful action and a caught failure. An error entry
            ' between a BEG and its END marks the action that failed.
            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Handlers 1 and 2 form a first/last pair on WSHEETS, just as 3 and 4 form a next/previous
    ''' pair and 6 and 7 a forward/backward pair. Changing one side of a pair usually calls for a
    ''' look at the other.
    ''' </summary>
    Private Sub AdxKeyboardShortcut2_Action(sender As Object) Handles AdxKeyboardShortcut2.Action
        Log.InfoExtended("BEG")
        ' isWorking is read once per keystroke at this point. Changing it takes effect from the
        ' next shortcut without touching any binding, and a change made while the action runs does
        ' not stop END from being logged.
        If isWorking Then
            Try
                VELBENO_Productivity.WSHEETS.Last_Select()
            Catch ex As Exception
                ' Every message in handlers 1 to 12 begins "Error inside sheets", so that prefix
                ' matches each sheet failure in the log. It matches none from the row, column or
                ' fill handlers, which use "row", "column" and "fill" in that place.
                Log.Error(ex, "Error inside sheets last select shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut3_Action(sender As Object) Handles AdxKeyboardShortcut3.Action
        Log.InfoExtended("BEG")
        ' Next_Select and Previous_Select in handlers 3 and 4 are independent calls. Nothing in
        ' this class keeps state between keystrokes, so any notion of a current position belongs
        ' to WSHEETS.
        If isWorking Then
            Try
                VELBENO_Productivity.WSHEETS.Next_Select()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets next select shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut4_Action(sender As Object) Handles AdxKeyboardShortcut4.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.WSHEETS.Previous_Select()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets previous select shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut5_Action(sender As Object) Handles AdxKeyboardShortcut5.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The error text for Activate_Selected reads "activate select", so a log search
                ' for its failures should use that wording rather than the method name.
                VELBENO_Productivity.WSHEETS.Activate_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets activate select shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut6_Action(sender As Object) Handles AdxKeyboardShortcut6.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Move_Forward and Move_Backward in handlers 6 and 7 differ only in the method
                ' called and the message. The gate, the catch and the logging are identical.
                VELBENO_Productivity.WSHEETS.Move_Forward()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets move forward shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut7_Action(sender As Object) Handles AdxKeyboardShortcut7.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.WSHEETS.Move_Backward()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets move backward shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut8_Action(sender As Object) Handles AdxKeyboardShortcut8.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Show_All is the only sheet action here whose name points to showing rather than
                ' hiding. Its error message says "all unhide", which is the text to search for in
                ' the log.
                VELBENO_Productivity.WSHEETS.Show_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets all unhide shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut9_Action(sender As Object) Handles AdxKeyboardShortcut9.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Handlers 9 to 12 alternate Hide and VeryHide. Handlers 9 and 11 call the
                ' _Selected methods, while 10 and 12 call the methods named after the other hidden
                ' state.
                VELBENO_Productivity.WSHEETS.Hide_All_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets hide all selected shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut10_Action(sender As Object) Handles AdxKeyboardShortcut10.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Hide_All_VeryHidden is reached from handler 10 and VeryHide_All_Hidden from
                ' handler 12. The two names swap the same words, so check the handler number
                ' before changing either one.
                VELBENO_Productivity.WSHEETS.Hide_All_VeryHidden()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets hide all very hidden shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Handler 11 is the VeryHide form of handler 9. Both call a _Selected method on WSHEETS and
    ''' differ only in the Hide or VeryHide prefix and in the message.
    ''' </summary>
    Private Sub AdxKeyboardShortcut11_Action(sender As Object) Handles AdxKeyboardShortcut11.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.WSHEETS.VeryHide_All_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets very hide all selected shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut12_Action(sender As Object) Handles AdxKeyboardShortcut12.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' VeryHide_All_Hidden ends the sheet block. The next handler begins the ROW block,
                ' and nothing in this class links sheet actions to row or column actions.
                VELBENO_Productivity.WSHEETS.VeryHide_All_Hidden()
            Catch ex As Exception
                Log.Error(ex, "Error inside sheets very hide all hidden shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    'ROWS

    Private Sub AdxKeyboardShortcut13_Action(sender As Object) Handles AdxKeyboardShortcut13.Action
        ' Handlers 13 to 27 call ROW and handlers 28 to 42 call COLUMN in the same order, so a row
        ' action and its column counterpart are always 15 apart. For example, 22 and 37 both call
        ' Replace_Hidden_With_Grouped_All, and Height_Cycle at 26 pairs with Width_Cycle at 41.
        ' Adding an action to one block without the other breaks that offset.
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Insert opens the row block. It runs in this order: insert, delete, delete blank,
                ' group, ungroup, expand, collapse, hide, unhide, the four replace actions, height
                ' cycle, and autofit.
                VELBENO_Productivity.ROW.Insert()
            Catch ex As Exception
                ' Every row message starts with "Error inside row ", so that prefix picks out
                ' handlers 13 to 27. The column block uses "Error inside column " in the same way.
                Log.Error(ex, "Error inside row insert shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut14_Action(sender As Object) Handles AdxKeyboardShortcut14.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.ROW.Delete()
            Catch ex As Exception
                Log.Error(ex, "Error inside row delete shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut15_Action(sender As Object) Handles AdxKeyboardShortcut15.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' DeleteBlank is a separate ROW member from the Delete called in handler 14.
                ' Because "row delete" is a prefix of "row delete blank", a plain text search for
                ' handler 14's message also matches this one.
                VELBENO_Productivity.ROW.DeleteBlank()
            Catch ex As Exception
                Log.Error(ex, "Error inside row delete blank shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut16_Action(sender As Object) Handles AdxKeyboardShortcut16.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Group and UnGroup in handlers 16 and 17 are separate shortcuts. Neither handler
                ' calls the other or checks whether anything is already grouped, so any such check
                ' belongs to ROW.
                VELBENO_Productivity.ROW.Group()
            Catch ex As Exception
                Log.Error(ex, "Error inside row group shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut17_Action(sender As Object) Handles AdxKeyboardShortcut17.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.ROW.UnGroup()
            Catch ex As Exception
                Log.Error(ex, "Error inside row ungroup shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut18_Action(sender As Object) Handles AdxKeyboardShortcut18.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The message says "row expand" without "all". The same holds for collapse in the
                ' next handler and for the column pair in handlers 33 and 34.
                VELBENO_Productivity.ROW.Expand_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside row expand shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut19_Action(sender As Object) Handles AdxKeyboardShortcut19.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.ROW.Collapse_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside row collapse shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut20_Action(sender As Object) Handles AdxKeyboardShortcut20.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Row Hide and UnHide go through ROW. They share nothing with the sheet hide and
                ' show handlers above except the logging shape.
                VELBENO_Productivity.ROW.Hide()
            Catch ex As Exception
                Log.Error(ex, "Error inside row hide shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut21_Action(sender As Object) Handles AdxKeyboardShortcut21.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.ROW.UnHide()
            Catch ex As Exception
                Log.Error(ex, "Error inside row unhide shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut22_Action(sender As Object) Handles AdxKeyboardShortcut22.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Handlers 22 and 23 call the Hidden_With_Grouped methods, and 24 and 25 call the
                ' Grouped_With_Hidden ones, each as an All then Selected pair. The column block 37
                ' to 40 keeps the same order.
                VELBENO_Productivity.ROW.Replace_Hidden_With_Grouped_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside row replace hidden with grouped all shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut23_Action(sender As Object) Handles AdxKeyboardShortcut23.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.ROW.Replace_Hidden_With_Grouped_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside row replace hidden with grouped selected shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut24_Action(sender As Object) Handles AdxKeyboardShortcut24.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Handler 24 reverses the direction of handler 22: the method names swap Hidden
                ' and Grouped, and the error messages swap the same words, keeping each log entry
                ' matched to its method.
                VELBENO_Productivity.ROW.Replace_Grouped_With_Hidden_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside row replace grouped with hidden all shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut25_Action(sender As Object) Handles AdxKeyboardShortcut25.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.ROW.Replace_Grouped_With_Hidden_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside row replace grouped with hidden selected shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut26_Action(sender As Object) Handles AdxKeyboardShortcut26.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Height_Cycle is the one row action whose column match has a different name,
                ' Width_Cycle in handler 41. A rename that relies on a shared pattern across both
                ' blocks will miss this pair.
                VELBENO_Productivity.ROW.Height_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside row height cycle shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut27_Action(sender As Object) Handles AdxKeyboardShortcut27.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Autofit is the last ROW call. COLUMN.Autofit in handler 42 is its match and
                ' likewise ends its own block.
                VELBENO_Productivity.ROW.Autofit()
            Catch ex As Exception
                Log.Error(ex, "Error inside row autofit shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    'COLUMNS

    Private Sub AdxKeyboardShortcut28_Action(sender As Object) Handles AdxKeyboardShortcut28.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The column handlers mirror the row handlers, with COLUMN in place of ROW and
                ' "column" in place of "row" in each error message, so the two blocks can be
                ' compared line by line.
                VELBENO_Productivity.COLUMN.Insert()
            Catch ex As Exception
                Log.Error(ex, "Error inside column insert shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut29_Action(sender As Object) Handles AdxKeyboardShortcut29.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.Delete()
            Catch ex As Exception
                Log.Error(ex, "Error inside column delete shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut30_Action(sender As Object) Handles AdxKeyboardShortcut30.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' As with rows, "column delete" is a prefix of "column delete blank", so a search
                ' for handler 29's message also finds failures of this handler.
                VELBENO_Productivity.COLUMN.DeleteBlank()
            Catch ex As Exception
                Log.Error(ex, "Error inside column delete blank shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut31_Action(sender As Object) Handles AdxKeyboardShortcut31.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Column Group in handler 31 has its row match in handler 16. An edit to one
                ' grouping handler normally needs the same edit in the other to keep the blocks
                ' aligned.
                VELBENO_Productivity.COLUMN.Group()
            Catch ex As Exception
                Log.Error(ex, "Error inside column group shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut32_Action(sender As Object) Handles AdxKeyboardShortcut32.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.UnGroup()
            Catch ex As Exception
                Log.Error(ex, "Error inside column ungroup shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut33_Action(sender As Object) Handles AdxKeyboardShortcut33.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.Expand_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside column expand shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut34_Action(sender As Object) Handles AdxKeyboardShortcut34.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.Collapse_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside column collapse shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut35_Action(sender As Object) Handles AdxKeyboardShortcut35.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.Hide()
            Catch ex As Exception
                Log.Error(ex, "Error inside column hide shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut36_Action(sender As Object) Handles AdxKeyboardShortcut36.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.UnHide()
            Catch ex As Exception
                Log.Error(ex, "Error inside column unhide shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut37_Action(sender As Object) Handles AdxKeyboardShortcut37.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.Replace_Hidden_With_Grouped_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace hidden with grouped all shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut38_Action(sender As Object) Handles AdxKeyboardShortcut38.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.Replace_Hidden_With_Grouped_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace hidden with grouped selected shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut39_Action(sender As Object) Handles AdxKeyboardShortcut39.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Handler 39 is the column form of handler 24. Like it, handler 39 reverses the
                ' direction of the hidden-with-grouped call made two handlers earlier.
                VELBENO_Productivity.COLUMN.Replace_Grouped_With_Hidden_All()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace grouped with hidden all shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut40_Action(sender As Object) Handles AdxKeyboardShortcut40.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                VELBENO_Productivity.COLUMN.Replace_Grouped_With_Hidden_Selected()
            Catch ex As Exception
                Log.Error(ex, "Error inside column replace grouped with hidden selected shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut41_Action(sender As Object) Handles AdxKeyboardShortcut41.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Width_Cycle takes no width argument. Whatever widths it steps through, and where
                ' it currently is in that sequence, are worked out by COLUMN, not by this handler.
                VELBENO_Productivity.COLUMN.Width_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside column width cycle shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut42_Action(sender As Object) Handles AdxKeyboardShortcut42.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Autofit ends the column block. The two handlers after it call FONT_FILL_CYCLES
                ' instead of ROW or COLUMN.
                VELBENO_Productivity.COLUMN.Autofit()
            Catch ex As Exception
                Log.Error(ex, "Error inside column autofit shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    'Formatting

    Private Sub AdxKeyboardShortcut43_Action(sender As Object) Handles AdxKeyboardShortcut43.Action
        ' Handlers 43 and 44 are the only callers of FONT_FILL_CYCLES, and unlike the row and
        ' column blocks they have no mirrored counterpart.
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' Fill_Color_Cycle takes no arguments, like the height and width cycles. Each
                ' keystroke relies on whatever FONT_FILL_CYCLES reads or keeps to pick the next
                ' colour.
                VELBENO_Productivity.FONT_FILL_CYCLES.Fill_Color_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside fill color cycle shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut44_Action(sender As Object) Handles AdxKeyboardShortcut44.Action
        Log.InfoExtended("BEG")
        If isWorking Then
            Try
                ' The messages say "fill none" and "fill color cycle" with no "font". A log search
                ' for "font" therefore finds neither of these handlers, while "Error inside fill"
                ' finds both.
                VELBENO_Productivity.FONT_FILL_CYCLES.Fill_None()
            Catch ex As Exception
                Log.Error(ex, "Error inside fill none shortcut")
            End Try
            Log.InfoExtended("END")
        End If
    End Sub

End Class
