Imports System.Runtime.InteropServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Interop
Imports System.Windows.Threading
Imports ObroVik.MSO
Imports ObroVik.XL
Imports df = System.ComponentModel.DescriptionAttribute
Imports Drawing = System.Drawing
Imports Excel = Microsoft.Office.Interop.Excel
Imports MSO = Microsoft.Office.Core
Imports System.Data.SQLite
Imports PelreZo.Enums
Imports wuiControls = Wpf.Ui.Controls
Imports figlet = PelreZo.XLB_Figlet_Module
Imports System.Windows.Media
Imports NLog
Imports System.Windows.Input

Partial Public Class AddinModule
    Inherits ADXAddinModule

#Region "Keyboard Shortcuts"

    ''' <summary>
    ''' Runs when the AdxKeyboardShortcut45 component raises Action. The Handles clause makes the
    ''' binding, so renaming that component field breaks it at compile time. Every handler in this
    ''' region has the same shape: log BEG, check isWorking, call one VELBENO_Productivity action
    ''' inside Try, log any error, then log END. A new shortcut should copy this whole, changing the
    ''' component name, both log strings and the error message.
    ''' </summary>
    Private Sub AdxKeyboardShortcut45_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut45.Action
        ' This is logged before the isWorking check and outside the Try, so it is written for
        ' every press, and an exception raised by this call itself is not caught here. The second
        ' argument is the handler's own name typed as a string. Keep it in step with the method
        ' name when copying a handler, because it is what ties a log line back to the shortcut.
        Log.InfoExtended("BEG", "AdxKeyboardShortcut45_Action")
        ' The flag is read on every press, not cached, so changing isWorking takes effect on the
        ' next keystroke. When it is False the press does nothing: no action runs and only the BEG
        ' line is written. A BEG entry with no matching END therefore means the press was ignored,
        ' not that it failed.
        If isWorking Then
            ' The Try wraps only the action call. Catching Exception takes in every .NET exception
            ' the action lets out, including any COMException, since that type derives from
            ' Exception. No failure inside the action therefore reaches the add-in framework's
            ' event dispatch, and the next press of any key runs normally.
            Try
                ' The action takes no arguments, and sender is never used, so the handler passes
                ' nothing about the triggering shortcut to the action. Calling it without
                ' parentheses is still a call with no arguments in Visual Basic, the same as the
                ' forms with () further down.
                Call VELBENO_Productivity.FONT_FILL_CYCLES.Fill_Alternate_Columns
            Catch ex As Exception
                ' The exception stops here and is not rethrown, so the user sees nothing and this
                ' log entry is the only trace of the failure. Passing ex as the first argument
                ' keeps the exception and its stack trace in the NLog output. Anything the action
                ' changed before it threw stays changed; nothing here undoes it.
                Log.Error(ex, "Error inside fill alternate columns shortcut")
            End Try
            ' This sits after End Try, so END is written whether the call succeeded or threw. An
            ' END preceded by an Error entry marks a failure, and an END alone marks a success.
            Log.InfoExtended("END", "AdxKeyboardShortcut45_Action")
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the AdxKeyboardShortcut45 handler, differing only in the handled component,
    ''' the two log strings, the error text and the action. Nothing in these handlers carries state
    ''' from one press to the next, so this key and the columns key can be pressed in any order.
    ''' </summary>
    Private Sub AdxKeyboardShortcut46_Action(ByVal sender As System.Object) Handles AdxKeyboardShortcut46.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut46_Action")
        If isWorking Then
            Try
                ' Fill_Alternate_Rows takes no arguments either, so whatever range it fills is
                ' chosen inside the action, not by this handler.
                Call VELBENO_Productivity.FONT_FILL_CYCLES.Fill_Alternate_Rows
            Catch ex As Exception
                ' This is logged and guarded apart from the increase handler above, so a failure
                ' in one direction leaves the other key working, and the log shows which direction
                ' was pressed.
                Log.Error(ex, "Error inside fill alternate rows shortcut")
            End Try
            ' If Fill_Alternate_Rows throws, its Error entry falls between BEG and this END, and
            ' the text naming rows is what tells it apart from a failure of the columns key.
            Log.InfoExtended("END", "AdxKeyboardShortcut46_Action")
        End If
    End Sub

    ''' <summary>
    ''' The parameter has no ByVal, which Visual Basic treats as ByVal by default, and Object is the
    ''' same type as System.Object. This signature therefore matches the two handlers above, and the
    ''' Handles clause accepts it because it still fits the Action event.
    ''' </summary>
    Private Sub AdxKeyboardShortcut47_Action(sender As Object) Handles AdxKeyboardShortcut47.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut47_Action")
        If isWorking Then
            Try
                ' Font_Color_Cycle is the first of three font actions bound one after another:
                ' cycle the colour here, reset it in the next handler, then cycle the style. Each
                ' key runs exactly one of them per press.
                Call VELBENO_Productivity.FONT_FILL_CYCLES.Font_Color_Cycle()
            Catch ex As Exception
                ' The error text is free text that nothing derives from the handler or the action.
                ' If this handler is pointed at another action, change this string together with
                ' the BEG and END names.
                Log.Error(ex, "Error inside font color cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut47_Action")
        End If
    End Sub

    ''' <summary>
    ''' Add and Remove are separate handlers; an exception in one is caught here and does not change
    ''' whether the other runs on its next press.
    ''' </summary>
    Private Sub AdxKeyboardShortcut48_Action(sender As Object) Handles AdxKeyboardShortcut48.Action
        ' Searching the log for AdxKeyboardShortcut48_Action finds both the BEG and END entries of
        ' every press of this key, including presses ignored while isWorking is False.
        Log.InfoExtended("BEG", "AdxKeyboardShortcut48_Action")
        If isWorking Then
            Try
                ' Font_Color_Default sits beside Font_Color_Cycle in FONT_FILL_CYCLES. Neither
                ' handler tracks where a cycle stands, so any position kept between presses lives
                ' inside those actions.
                Call VELBENO_Productivity.FONT_FILL_CYCLES.Font_Color_Default()
            Catch ex As Exception
                Log.Error(ex, "Error inside font color default shortcut")
            End Try
            ' An END with no Error before it means Font_Color_Default returned without throwing.
            ' It does not show whether the selection changed.
            Log.InfoExtended("END", "AdxKeyboardShortcut48_Action")
        End If
    End Sub

    ''' <summary>
    ''' Like every handler here, this one is Private and is reached through its Handles binding on
    ''' AdxKeyboardShortcut49.
    ''' </summary>
    Private Sub AdxKeyboardShortcut49_Action(sender As Object) Handles AdxKeyboardShortcut49.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut49_Action")
        If isWorking Then
            ' This mirrors the zoom in handler above. Each is gated by the same isWorking flag, so
            ' turning the flag off disables both zoom keys together with every other shortcut.
            Try
                ' Font_Style_Cycle is the last FONT_FILL_CYCLES action bound in this region, and
                ' the handlers that follow call into SIZE.
                Call VELBENO_Productivity.FONT_FILL_CYCLES.Font_Style_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside font style cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut49_Action")
        End If
    End Sub

    ''' <summary>
    ''' This is the first of three handlers bound to VELBENO_Productivity.SIZE, for cycle, increase
    ''' and decrease.
    ''' </summary>
    Private Sub AdxKeyboardShortcut50_Action(sender As Object) Handles AdxKeyboardShortcut50.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut50_Action")
        If isWorking Then
            Try
                ' Font_Size_Cycle and the increase and decrease keys below are separate calls.
                ' Pressing cycle and then increase runs two independent actions and writes two BEG
                ' and END pairs.
                Call VELBENO_Productivity.SIZE.Font_Size_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside font size cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut50_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut51_Action(sender As Object) Handles AdxKeyboardShortcut51.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut51_Action")
        If isWorking Then
            Try
                ' Each press makes one call, so raising the size several times leaves several BEG
                ' and END pairs in a row, one for each press.
                Call VELBENO_Productivity.SIZE.Font_Size_Increase()
            Catch ex As Exception
                Log.Error(ex, "Error inside font size increase shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut51_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut52_Action(sender As Object) Handles AdxKeyboardShortcut52.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut52_Action")
        If isWorking Then
            Try
                ' This is the counterpart of the increase call above. The two keys are separate
                ' handlers that read the same isWorking flag.
                Call VELBENO_Productivity.SIZE.Font_Size_Decrease()
            Catch ex As Exception
                Log.Error(ex, "Error inside font size decrease shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut52_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next two call into MISC_FORMATTING, for underline, case style and wrap
    ''' text.
    ''' </summary>
    Private Sub AdxKeyboardShortcut53_Action(sender As Object) Handles AdxKeyboardShortcut53.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut53_Action")
        If isWorking Then
            Try
                ' Underline_Cycle takes no arguments, so the handler has no say in which underline
                ' style comes next.
                Call VELBENO_Productivity.MISC_FORMATTING.Underline_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside font underline shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut53_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut54_Action(sender As Object) Handles AdxKeyboardShortcut54.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut54_Action")
        If isWorking Then
            Try
                ' Case_Style_Cycle is a separate member from the font style cycle in
                ' FONT_FILL_CYCLES, so the two keys act independently.
                Call VELBENO_Productivity.MISC_FORMATTING.Case_Style_Cycle()
            Catch ex As Exception
                ' This message says font case style rather than repeating the action name. Search
                ' on this exact text to find only this key's failures.
                Log.Error(ex, "Error inside font case style shortcut")
            End Try

            ' The blank line before this END, here and in several handlers below, has no effect,
            ' because END is still the first statement after End Try.
            Log.InfoExtended("END", "AdxKeyboardShortcut54_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut55_Action(sender As Object) Handles AdxKeyboardShortcut55.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut55_Action")
        If isWorking Then
            Try
                ' Wrap_Text has no Cycle in its name, but like the rest it is called once per
                ' press with no arguments.
                Call VELBENO_Productivity.MISC_FORMATTING.Wrap_Text()
            Catch ex As Exception
                Log.Error(ex, "Error inside wrap text shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut55_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the seven after it call into BORDERS, for top, bottom, left, right, around,
    ''' clear, colour cycle and colour default.
    ''' </summary>
    Private Sub AdxKeyboardShortcut56_Action(sender As Object) Handles AdxKeyboardShortcut56.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut56_Action")
        If isWorking Then
            Try
                ' Top_Cycle sets only whatever the BORDERS action decides, because the handler
                ' passes it no edge, style or range.
                Call VELBENO_Productivity.BORDERS.Top_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside border top cycle shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut56_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut57_Action(sender As Object) Handles AdxKeyboardShortcut57.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut57_Action")
        If isWorking Then
            Try
                ' Bot_Cycle is used as it is named. The compiler rejects this call if the member
                ' is renamed, because Visual Basic ignores case here but not spelling.
                Call VELBENO_Productivity.BORDERS.Bot_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside border bot cycle shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut57_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut58_Action(sender As Object) Handles AdxKeyboardShortcut58.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut58_Action")
        If isWorking Then
            Try
                ' Left_Cycle is qualified through BORDERS, so it does not collide with
                ' INDENTATION.Left further down.
                Call VELBENO_Productivity.BORDERS.Left_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside border left cycle shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut58_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut59_Action(sender As Object) Handles AdxKeyboardShortcut59.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut59_Action")
        If isWorking Then
            Try
                Call VELBENO_Productivity.BORDERS.Right_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside border right cycle shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut59_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut60_Action(sender As Object) Handles AdxKeyboardShortcut60.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut60_Action")
        If isWorking Then
            Try
                ' Around_Cycle is separate from the four single-edge actions above, so each of the
                ' five border keys runs just its own action.
                Call VELBENO_Productivity.BORDERS.Around_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside border around cycle shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut60_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut61_Action(sender As Object) Handles AdxKeyboardShortcut61.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut61_Action")
        If isWorking Then
            Try
                ' Clear_Borders is the one border action here whose name does not say it cycles,
                ' and like the others it runs once per press.
                Call VELBENO_Productivity.BORDERS.Clear_Borders()
            Catch ex As Exception
                Log.Error(ex, "Error inside border clear shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut61_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut62_Action(sender As Object) Handles AdxKeyboardShortcut62.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut62_Action")
        If isWorking Then
            Try
                ' Color_Cycle and Color_Default here share their wording with the font colour
                ' actions, but the BORDERS qualification picks the border members.
                Call VELBENO_Productivity.BORDERS.Color_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside border color cycle shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut62_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut63_Action(sender As Object) Handles AdxKeyboardShortcut63.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut63_Action")
        If isWorking Then
            Try
                ' The error text says border color default, which separates this failure in the
                ' log from the font colour default key.
                Call VELBENO_Productivity.BORDERS.Color_Default()
            Catch ex As Exception
                Log.Error(ex, "Error inside border color default shortcut")
            End Try

            Log.InfoExtended("END", "AdxKeyboardShortcut63_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next two call into ALIGNMENT, for horizontal, vertical and center.
    ''' </summary>
    Private Sub AdxKeyboardShortcut64_Action(sender As Object) Handles AdxKeyboardShortcut64.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut64_Action")
        If isWorking Then
            Try
                Call VELBENO_Productivity.ALIGNMENT.Horizontal_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside alignment horizontal shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut64_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut65_Action(sender As Object) Handles AdxKeyboardShortcut65.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut65_Action")
        If isWorking Then
            Try
                ' Verical_Cycle is written exactly as the ALIGNMENT member is named, and this call
                ' must keep that spelling for the code to compile.
                Call VELBENO_Productivity.ALIGNMENT.Verical_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside alignment vertical shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut65_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut66_Action(sender As Object) Handles AdxKeyboardShortcut66.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut66_Action")
        If isWorking Then
            Try
                ' Center_Cycle is a separate member from Horizontal_Cycle, so the two keys do not
                ' share a position in any cycle this handler can see.
                Call VELBENO_Productivity.ALIGNMENT.Center_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside alignment center shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut66_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next call into INDENTATION, one for each direction.
    ''' </summary>
    Private Sub AdxKeyboardShortcut67_Action(sender As Object) Handles AdxKeyboardShortcut67.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut67_Action")
        If isWorking Then
            Try
                ' The full qualification binds Left to the INDENTATION member rather than to the
                ' Visual Basic string function of the same name.
                Call VELBENO_Productivity.INDENTATION.Left
            Catch ex As Exception
                Log.Error(ex, "Error inside indentation left shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut67_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut68_Action(sender As Object) Handles AdxKeyboardShortcut68.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut68_Action")
        If isWorking Then
            Try
                ' Right is qualified the same way, so it resolves to INDENTATION.Right and not to
                ' the string function Right.
                Call VELBENO_Productivity.INDENTATION.Right
            Catch ex As Exception
                Log.Error(ex, "Error inside indentation right shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut68_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next three call into DECIMALS, for add, remove, shift left and shift
    ''' right.
    ''' </summary>
    Private Sub AdxKeyboardShortcut69_Action(sender As Object) Handles AdxKeyboardShortcut69.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut69_Action")
        If isWorking Then
            Try
                ' Through the full path, Add and Remove resolve to DECIMALS members, not to a
                ' collection's Add or Remove.
                Call VELBENO_Productivity.DECIMALS.Add
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals add shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut69_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut70_Action(sender As Object) Handles AdxKeyboardShortcut70.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut70_Action")
        If isWorking Then
            Try
                ' Remove is the opposite key to Add above. Each is a separate handler with its own
                ' Try, so a failure logged for one does not change the other.
                Call VELBENO_Productivity.DECIMALS.Remove
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals remove shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut70_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut71_Action(sender As Object) Handles AdxKeyboardShortcut71.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut71_Action")
        If isWorking Then
            Try
                ' Shift_Left and Shift_Right are a pair separate from Add and Remove, and each is
                ' bound to its own key.
                Call VELBENO_Productivity.DECIMALS.Shift_Left
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals shift left shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut71_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut72_Action(sender As Object) Handles AdxKeyboardShortcut72.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut72_Action")
        If isWorking Then
            Try
                Call VELBENO_Productivity.DECIMALS.Shift_Right
            Catch ex As Exception
                Log.Error(ex, "Error inside decimals shift right shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut72_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next six call into NUMBER_FORMATS, for general, currency, percent,
    ''' multiple, date, ratio and custom cycles.
    ''' </summary>
    Private Sub AdxKeyboardShortcut73_Action(sender As Object) Handles AdxKeyboardShortcut73.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut73_Action")
        If isWorking Then
            Try
                ' General_Cycle gets no arguments, so the formats it steps through and their order
                ' come from inside the action.
                Call VELBENO_Productivity.NUMBER_FORMATS.General_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats general cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut73_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut74_Action(sender As Object) Handles AdxKeyboardShortcut74.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut74_Action")
        If isWorking Then
            Try
                ' Each number format cycle has its own key, so moving from currency to percent
                ' means pressing a different key, not stepping further through one cycle.
                Call VELBENO_Productivity.NUMBER_FORMATS.Currency_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats currency cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut74_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut75_Action(sender As Object) Handles AdxKeyboardShortcut75.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut75_Action")
        If isWorking Then
            Try
                Call VELBENO_Productivity.NUMBER_FORMATS.Percent_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats percent cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut75_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut76_Action(sender As Object) Handles AdxKeyboardShortcut76.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut76_Action")
        If isWorking Then
            Try
                ' Multiple_Cycle is used as it is named. What each step applies is decided in
                ' NUMBER_FORMATS, not in this handler.
                Call VELBENO_Productivity.NUMBER_FORMATS.Multiple_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats multiple cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut76_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut77_Action(sender As Object) Handles AdxKeyboardShortcut77.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut77_Action")
        If isWorking Then
            Try
                ' Date_Cycle follows the same calling pattern as the other format cycles, with no
                ' arguments and one call per press.
                Call VELBENO_Productivity.NUMBER_FORMATS.Date_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats date cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut77_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut78_Action(sender As Object) Handles AdxKeyboardShortcut78.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut78_Action")
        If isWorking Then
            Try
                Call VELBENO_Productivity.NUMBER_FORMATS.Ratio_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats ratio cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut78_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut79_Action(sender As Object) Handles AdxKeyboardShortcut79.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut79_Action")
        If isWorking Then
            Try
                ' Custom_Cycle is the last NUMBER_FORMATS action bound here, and the handlers that
                ' follow call into FOOTNOTES.
                Call VELBENO_Productivity.NUMBER_FORMATS.Custom_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside number formats custom cycle shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut79_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next three call into FOOTNOTES, for insert, delete, show and hide.
    ''' </summary>
    Private Sub AdxKeyboardShortcut80_Action(sender As Object) Handles AdxKeyboardShortcut80.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut80_Action")
        If isWorking Then
            Try
                ' Insert_Cycle is the only FOOTNOTES action here with Cycle in its name. The other
                ' three are called without parentheses.
                Call VELBENO_Productivity.FOOTNOTES.Insert_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes insert shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut80_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut81_Action(sender As Object) Handles AdxKeyboardShortcut81.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut81_Action")
        If isWorking Then
            Try
                ' Delete is qualified through FOOTNOTES, so it resolves to that member and to no
                ' other Delete in scope.
                Call VELBENO_Productivity.FOOTNOTES.Delete
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes delete shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut81_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut82_Action(sender As Object) Handles AdxKeyboardShortcut82.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut82_Action")
        If isWorking Then
            Try
                ' Show and Hide are bound to two separate keys rather than one toggle, so each
                ' press calls one fixed direction.
                Call VELBENO_Productivity.FOOTNOTES.Show
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes show shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut82_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut83_Action(sender As Object) Handles AdxKeyboardShortcut83.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut83_Action")
        If isWorking Then
            Try
                ' An error from Hide is logged with hide in its text, separate from the show key
                ' above.
                Call VELBENO_Productivity.FOOTNOTES.Hide
            Catch ex As Exception
                Log.Error(ex, "Error inside footnotes hide shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut83_Action")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the four after it call into VIEW, for zoom in, zoom out, gridlines,
    ''' maximize and reset.
    ''' </summary>
    Private Sub AdxKeyboardShortcut84_Action(sender As Object) Handles AdxKeyboardShortcut84.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut84_Action")
        If isWorking Then
            Try
                ' ZoomIn and the ZoomOut call below are independent handlers, so a failure logged
                ' for one leaves the other key working.
                Call VELBENO_Productivity.VIEW.ZoomIn()
            Catch ex As Exception
                Log.Error(ex, "Error inside zoom in shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut84_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut85_Action(sender As Object) Handles AdxKeyboardShortcut85.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut85_Action")
        If isWorking Then
            Try
                Call VELBENO_Productivity.VIEW.ZoomOut()
            Catch ex As Exception
                Log.Error(ex, "Error inside zoom out shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut85_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut86_Action(sender As Object) Handles AdxKeyboardShortcut86.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut86_Action")
        If isWorking Then
            Try
                ' Gridlines_Cycle takes no arguments, so which window or sheet it acts on is
                ' decided inside VIEW.
                Call VELBENO_Productivity.VIEW.Gridlines_Cycle()
            Catch ex As Exception
                Log.Error(ex, "Error inside gridlines shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut86_Action")
        End If
    End Sub

    Private Sub AdxKeyboardShortcut87_Action(sender As Object) Handles AdxKeyboardShortcut87.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut87_Action")
        If isWorking Then
            Try
                ' Maximize_View and Reset_View below are separate keys, each calling one VIEW
                ' member per press.
                Call VELBENO_Productivity.VIEW.Maximize_View()
            Catch ex As Exception
                Log.Error(ex, "Error inside maximize view shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut87_Action")
        End If
    End Sub

    ''' <summary>
    ''' This is the last handler in the region, and it follows the same BEG, isWorking, Try, END
    ''' sequence as all the others.
    ''' </summary>
    Private Sub AdxKeyboardShortcut88_Action(sender As Object) Handles AdxKeyboardShortcut88.Action
        Log.InfoExtended("BEG", "AdxKeyboardShortcut88_Action")
        If isWorking Then
            Try
                ' Reset_View is called with parentheses, which is the same call as the forms
                ' without them.
                Call VELBENO_Productivity.VIEW.Reset_View()
            Catch ex As Exception
                ' The error text is typed by hand for each handler; when searching the log for
                ' this shortcut's failures, match on the AdxKeyboardShortcut88_Action BEG and END
                ' lines around the error rather than on this message alone.
                Log.Error(ex, "Error inside maximize view shortcut")
            End Try
            Log.InfoExtended("END", "AdxKeyboardShortcut88_Action")
        End If
    End Sub

#End Region

End Class
