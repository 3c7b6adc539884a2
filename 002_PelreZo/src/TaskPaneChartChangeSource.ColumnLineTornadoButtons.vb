Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane


#Region "FrontCancelMethod"
    ''' <summary>
    ''' Each handler is bound through its Handles clause. The button must therefore stay declared
    ''' WithEvents under this exact name, and renaming it in the designer without updating the
    ''' clause stops the build.
    ''' </summary>
    Private Sub BtnFrontCancel3_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel3.Click
        ' The Try keeps any failure inside the handler, so an exception never leaves this event
        ' and the panel stays usable for the next click.
        Try
            ' Clear empties the box and raises TextChanged when it held text, so any handler on
            ' that event runs as part of this click.
            TxtFront3.Clear()
        Catch exception As Exception
            ' The message names this handler. When a handler is copied for another box, update the
            ' text too, or the log will point at the wrong button.
            Log.Error(exception, "Error in BtnFrontCancel3_Click event")
            ' Only the error path reaches this line. With nothing after End Try it ends the
            ' handler just as falling through would, but a statement later added below End Try
            ' would then run only when Clear succeeded.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Front cancel buttons 3 and 4 each clear only the TxtFront box with the same number.
    ''' </summary>
    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        ' Clear works here even if TxtFront4 is set to ReadOnly, because ReadOnly blocks only
        ' typing by the user, not changes made from code.
        Try
            ' The box is named directly rather than found through sender, so the cleared box does
            ' not depend on which control raised Click; attaching another button to this handler
            ' would still clear TxtFront4.
            TxtFront4.Clear()
        Catch exception As Exception
            ' If a TextChanged handler on TxtFront4 throws while Clear runs, that exception is
            ' caught here and logged under this button's text, not under the name of the handler
            ' that threw.
            Log.Error(exception, "Error in BtnFrontCancel4_Click event")
            ' On this path the box may already be empty, since an exception from a TextChanged
            ' handler is raised after the text has changed.
            Exit Sub
        End Try
    End Sub
#End Region

#Region "AxisCancelMethod"
    ''' <summary>
    ''' The axis buttons clear the TxtXaxis boxes. The digit in the button name matches the digit in
    ''' the box name, 1 to 4.
    ''' </summary>
    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        ' Each axis handler works alone and keeps no state of its own, so clicking twice gives the
        ' same result as clicking once, and the four can run in any order.
        Try
            ' This call changes only the text box. The handler makes no Excel interop call of its
            ' own, so any change to a chart happens outside this handler.
            TxtXaxis1.Clear()

        Catch exception As Exception
            ' The log gets the exception object with a fixed message. The box's text is not
            ' included, so the entry shows which button failed but not what the box held.
            Log.Error(exception, "Error in BtnAxisCancel1_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The Handles clause binds through the WithEvents field. When a button is assigned to
    ''' BtnAxisCancel2 this handler is attached to it, and assigning a different button to that
    ''' field later moves the binding to the new instance.
    ''' </summary>
    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
            TxtXaxis2.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnAxisCancel2_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The sender and e parameters follow the shape of the Click event, and the body never reads
    ''' them.
    ''' </summary>
    Private Sub BtnAxisCancel3_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel3.Click
        Try
            TxtXaxis3.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnAxisCancel3_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Axis handlers stop at 4. Nothing here loops over the boxes, so each added TxtXaxis box needs
    ''' its own handler and Handles clause.
    ''' </summary>
    Private Sub BtnAxisCancel4_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel4.Click
        ' Clear runs synchronously on the UI thread. By the time this handler returns, TxtXaxis4
        ' is empty and its TextChanged handlers, if any, have already run.
        Try
            TxtXaxis4.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnAxisCancel4_Click event")
            Exit Sub
        End Try
    End Sub
#End Region

#Region "BackCancelMethod"
    ''' <summary>
    ''' Back cancel buttons 1 to 4 each clear only the TxtBack box with the same digit, and leave
    ''' every other box as it is.
    ''' </summary>
    Private Sub BtnBackCancel1_Click(sender As Object, e As EventArgs) Handles BtnBackCancel1.Click
        ' The Try covers only the single Clear call, so the Catch below sees only failures from
        ' Clear itself or from handlers that Clear triggers.
        Try
            TxtBack1.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnBackCancel1_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The back and axis regions both cover digits 1 to 4, while the front region covers only 3 and
    ''' 4.
    ''' </summary>
    Private Sub BtnBackCancel2_Click(sender As Object, e As EventArgs) Handles BtnBackCancel2.Click
        ' Each back handler names a fixed box. Swapping two Handles clauses would make the buttons
        ' clear each other's boxes without any compile error.
        Try
            TxtBack2.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnBackCancel2_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnBackCancel3_Click(sender As Object, e As EventArgs) Handles BtnBackCancel3.Click
        Try
            TxtBack3.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnBackCancel3_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnBackCancel4_Click(sender As Object, e As EventArgs) Handles BtnBackCancel4.Click
        Try
            TxtBack4.Clear()
        Catch exception As Exception
            ' The text names BtnBackCancel4 to match the Handles clause above, and the log entry
            ' gives no other hint of which back button failed.
            Log.Error(exception, "Error in BtnBackCancel4_Click event")
            Exit Sub
        End Try
    End Sub

#End Region

#Region "LineAddMethod"
    ''' <summary>
    ''' The two digits in a line button's name pick the box, so BtnLineAdd23 fills TxtLine23 and
    ''' BtnLineCancel23 clears that same box. The add and cancel regions must keep the same
    ''' numbering, or a cancel would clear a box its add button never filled.
    ''' </summary>
    Private Sub BtnLineAdd11_Click(sender As Object, e As EventArgs) Handles BtnLineAdd11.Click
        ' ClickEvents receives the TextBox control, not its text, so it works on the box itself.
        ' Whatever it leaves in TxtLine11 is what BtnLineCancel11 clears.
        Try
            ' Every line box passes False for both flags. Only the text box argument changes
            ' between these handlers.
            ClickEvents(TxtLine11, False, False)
        Catch exception As Exception
            ' An error from ClickEvents is logged and swallowed here, so the click ends without
            ' passing the exception on.
            Log.Error(exception, "Error in BtnLineAdd11_Click event")
            ' Returning here ends the click with the exception logged. This handler shows no
            ' message, so the user gets no sign of the failure from this code.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Line handlers come in six groups of four. The first digit counts the group, 1 to 6, and the
    ''' second counts the box within it, 1 to 4, giving 24 add handlers from 11 to 64.
    ''' </summary>
    Private Sub BtnLineAdd12_Click(sender As Object, e As EventArgs) Handles BtnLineAdd12.Click
        Try
            ClickEvents(TxtLine12, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd12_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd13_Click(sender As Object, e As EventArgs) Handles BtnLineAdd13.Click
        ' Every add handler repeats this same call pattern. Changing what a line box does
        ' therefore means editing ClickEvents or all 24 calls, not a single handler.
        Try
            ClickEvents(TxtLine13, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd13_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' BtnLineAdd14 is the last box of group 1, so the next handler starts group 2 at 21; there are
    ''' no handlers numbered 15 to 19.
    ''' </summary>
    Private Sub BtnLineAdd14_Click(sender As Object, e As EventArgs) Handles BtnLineAdd14.Click
        Try
            ClickEvents(TxtLine14, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd14_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd21_Click(sender As Object, e As EventArgs) Handles BtnLineAdd21.Click
        Try
            ClickEvents(TxtLine21, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd21_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd22_Click(sender As Object, e As EventArgs) Handles BtnLineAdd22.Click
        Try
            ClickEvents(TxtLine22, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd22_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd23_Click(sender As Object, e As EventArgs) Handles BtnLineAdd23.Click
        Try
            ClickEvents(TxtLine23, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd23_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd24_Click(sender As Object, e As EventArgs) Handles BtnLineAdd24.Click
        Try
            ClickEvents(TxtLine24, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd24_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd31_Click(sender As Object, e As EventArgs) Handles BtnLineAdd31.Click
        Try
            ClickEvents(TxtLine31, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd31_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd32_Click(sender As Object, e As EventArgs) Handles BtnLineAdd32.Click
        Try
            ClickEvents(TxtLine32, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd32_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd33_Click(sender As Object, e As EventArgs) Handles BtnLineAdd33.Click
        Try
            ClickEvents(TxtLine33, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd33_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd34_Click(sender As Object, e As EventArgs) Handles BtnLineAdd34.Click
        Try
            ClickEvents(TxtLine34, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd34_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd41_Click(sender As Object, e As EventArgs) Handles BtnLineAdd41.Click
        Try
            ClickEvents(TxtLine41, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd41_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Worked case: BtnLineAdd42 has digits 4 and 2, so it is the second box of group 4. It passes
    ''' TxtLine42, and BtnLineCancel42 clears that same box.
    ''' </summary>
    Private Sub BtnLineAdd42_Click(sender As Object, e As EventArgs) Handles BtnLineAdd42.Click
        Try
            ClickEvents(TxtLine42, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd42_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd43_Click(sender As Object, e As EventArgs) Handles BtnLineAdd43.Click
        Try
            ClickEvents(TxtLine43, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd43_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd44_Click(sender As Object, e As EventArgs) Handles BtnLineAdd44.Click
        Try
            ' The arguments are positional. Swapping the two Booleans here would send True as the
            ' second flag, a combination no handler in this file passes.
            ClickEvents(TxtLine44, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd44_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd51_Click(sender As Object, e As EventArgs) Handles BtnLineAdd51.Click
        Try
            ClickEvents(TxtLine51, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd51_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd52_Click(sender As Object, e As EventArgs) Handles BtnLineAdd52.Click
        ' The Catch covers failures raised inside ClickEvents as well as in the call itself. A
        ' fault in that shared method is logged once per click, under the button that started it.
        Try
            ClickEvents(TxtLine52, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd52_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd53_Click(sender As Object, e As EventArgs) Handles BtnLineAdd53.Click
        Try
            ClickEvents(TxtLine53, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd53_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd54_Click(sender As Object, e As EventArgs) Handles BtnLineAdd54.Click
        Try
            ClickEvents(TxtLine54, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd54_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Group 6 opens here, and with 61 to 64 the region ends. A seventh group would need four new
    ''' add handlers and four matching cancel handlers.
    ''' </summary>
    Private Sub BtnLineAdd61_Click(sender As Object, e As EventArgs) Handles BtnLineAdd61.Click
        Try
            ClickEvents(TxtLine61, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd61_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd62_Click(sender As Object, e As EventArgs) Handles BtnLineAdd62.Click
        Try
            ClickEvents(TxtLine62, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd62_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd63_Click(sender As Object, e As EventArgs) Handles BtnLineAdd63.Click
        Try
            ClickEvents(TxtLine63, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd63_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineAdd64_Click(sender As Object, e As EventArgs) Handles BtnLineAdd64.Click
        Try
            ClickEvents(TxtLine64, False, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineAdd64_Click event")
            Exit Sub
        End Try
    End Sub

#End Region

#Region "LineCancelMethod"
    ''' <summary>
    ''' Cancel only empties the box and does not call ClickEvents. Pressing it on an already empty
    ''' box leaves the box unchanged and raises no TextChanged.
    ''' </summary>
    Private Sub BtnLineCancel11_Click(sender As Object, e As EventArgs) Handles BtnLineCancel11.Click
        ' Cancel acts only on the text in TxtLine11. It makes no call that reverses anything the
        ' matching add handler started through ClickEvents.
        Try
            TxtLine11.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel11_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel12_Click(sender As Object, e As EventArgs) Handles BtnLineCancel12.Click
        Try
            TxtLine12.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel12_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel13_Click(sender As Object, e As EventArgs) Handles BtnLineCancel13.Click
        Try
            TxtLine13.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel13_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel14_Click(sender As Object, e As EventArgs) Handles BtnLineCancel14.Click
        Try
            TxtLine14.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel14_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The cancel handlers repeat the add grid cell for cell: 24 handlers, 11 to 64, each tied to
    ''' the TxtLine box with its own two digits.
    ''' </summary>
    Private Sub BtnLineCancel21_Click(sender As Object, e As EventArgs) Handles BtnLineCancel21.Click
        Try
            TxtLine21.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel21_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel22_Click(sender As Object, e As EventArgs) Handles BtnLineCancel22.Click
        Try
            TxtLine22.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel22_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel23_Click(sender As Object, e As EventArgs) Handles BtnLineCancel23.Click
        Try
            TxtLine23.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel23_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel24_Click(sender As Object, e As EventArgs) Handles BtnLineCancel24.Click
        Try
            TxtLine24.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel24_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel31_Click(sender As Object, e As EventArgs) Handles BtnLineCancel31.Click
        Try
            TxtLine31.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel31_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel32_Click(sender As Object, e As EventArgs) Handles BtnLineCancel32.Click
        Try
            TxtLine32.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel32_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel33_Click(sender As Object, e As EventArgs) Handles BtnLineCancel33.Click
        Try
            TxtLine33.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel33_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel34_Click(sender As Object, e As EventArgs) Handles BtnLineCancel34.Click
        Try
            TxtLine34.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel34_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel41_Click(sender As Object, e As EventArgs) Handles BtnLineCancel41.Click
        Try
            TxtLine41.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel41_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel42_Click(sender As Object, e As EventArgs) Handles BtnLineCancel42.Click
        ' Clearing one box of a group leaves the other three boxes of that group untouched. None
        ' of these handlers clears a whole group.
        Try
            TxtLine42.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel42_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel43_Click(sender As Object, e As EventArgs) Handles BtnLineCancel43.Click
        Try
            TxtLine43.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel43_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel44_Click(sender As Object, e As EventArgs) Handles BtnLineCancel44.Click
        Try
            TxtLine44.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel44_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Add and cancel are separate handlers with no shared state. Pressing cancel before add, or
    ''' pressing it twice, only leaves the box empty and raises no error from this code.
    ''' </summary>
    Private Sub BtnLineCancel51_Click(sender As Object, e As EventArgs) Handles BtnLineCancel51.Click
        Try
            TxtLine51.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel51_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel52_Click(sender As Object, e As EventArgs) Handles BtnLineCancel52.Click
        Try
            TxtLine52.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel52_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel53_Click(sender As Object, e As EventArgs) Handles BtnLineCancel53.Click
        Try
            TxtLine53.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel53_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel54_Click(sender As Object, e As EventArgs) Handles BtnLineCancel54.Click
        Try
            TxtLine54.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel54_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel61_Click(sender As Object, e As EventArgs) Handles BtnLineCancel61.Click
        Try
            TxtLine61.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel61_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel62_Click(sender As Object, e As EventArgs) Handles BtnLineCancel62.Click
        Try
            TxtLine62.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel62_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLineCancel63_Click(sender As Object, e As EventArgs) Handles BtnLineCancel63.Click
        Try
            TxtLine63.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel63_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' BtnLineCancel64 closes the grid. Its digits 6 and 4 point to the fourth box of group 6, the
    ''' same box BtnLineAdd64 passes to ClickEvents.
    ''' </summary>
    Private Sub BtnLineCancel64_Click(sender As Object, e As EventArgs) Handles BtnLineCancel64.Click
        Try
            TxtLine64.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLineCancel64_Click event")
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Tornado Add Names"
    ''' <summary>
    ''' The tornado label boxes are the only ones that pass True as the first flag of ClickEvents.
    ''' Setting it to False would make this call the same as the one the line boxes make.
    ''' </summary>
    Private Sub BtnTornadoLabLeftAdd_Click(sender As Object, e As EventArgs) Handles BtnTornadoLabLeftAdd.Click
        Try
            ' The second flag stays False, as it does for every line box.
            ClickEvents(TxtTopLabelLeft, True, False)
        Catch exception As Exception
            ' The text names the left add button, and the right handler below logs its own name,
            ' so failures from the two can be told apart in the log.
            Log.Error(exception, "Error in BtnTornadoLabLeftAdd_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' This handler differs from the left one only in the box it passes, so any change to the flags
    ''' should be made in both.
    ''' </summary>
    Private Sub BtnTornadoLabRightAdd_Click(sender As Object, e As EventArgs) Handles BtnTornadoLabRightAdd.Click
        Try
            ClickEvents(TxtTopLabelRight, True, False)
        Catch exception As Exception
            Log.Error(exception, "Error in BtnTornadoLabRightAdd_Click event")
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Tornado Cancel"
    ''' <summary>
    ''' The tornado cancel buttons clear the same TxtTopLabel boxes that the tornado add buttons
    ''' fill, left with left and right with right.
    ''' </summary>
    Private Sub BtnTornadoLabLeftCancel_Click(sender As Object, e As EventArgs) Handles BtnTornadoLabLeftCancel.Click
        ' Clearing a tornado label box does not call ClickEvents, so the True flag the add handler
        ' passes plays no part in cancel.
        Try
            TxtTopLabelLeft.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnTornadoLabLeftCancel_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The right cancel mirrors the left one above. The two handlers are independent, so clearing
    ''' one label leaves the other as it is.
    ''' </summary>
    Private Sub BtnTornadoLabRightCancel_Click(sender As Object, e As EventArgs) Handles BtnTornadoLabRightCancel.Click
        Try
            TxtTopLabelRight.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnTornadoLabRightCancel_Click event")
            Exit Sub
        End Try
    End Sub
#End Region

#Region "LayerCancelMethod"
    ''' <summary>
    ''' Layer cancel buttons run 11 to 14, 21 to 24 and 31. Each one clears only the TxtLayer box
    ''' with the same two digits.
    ''' </summary>
    Private Sub BtnLayerCancel11_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel11.Click
        ' Layer boxes appear in this file only through cancel buttons; no handler here passes a
        ' TxtLayer box to ClickEvents.
        Try
            TxtLayer11.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel11_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLayerCancel12_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel12.Click
        Try
            TxtLayer12.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel12_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLayerCancel13_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel13.Click
        Try
            TxtLayer13.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel13_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' BtnLayerCancel14 ends group 1 at four boxes, the same size as each line group.
    ''' </summary>
    Private Sub BtnLayerCancel14_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel14.Click
        Try
            TxtLayer14.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel14_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The first digit counts the group and the second the box within it, so BtnLayerCancel21 is
    ''' the first box of the second group.
    ''' </summary>
    Private Sub BtnLayerCancel21_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel21.Click
        Try
            TxtLayer21.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel21_Click event")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnLayerCancel22_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel22.Click
        Try
            TxtLayer22.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel22_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Like every cancel handler here, this one also works when TxtLayer23 is already empty. Clear
    ''' makes no change and the Catch is not reached.
    ''' </summary>
    Private Sub BtnLayerCancel23_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel23.Click
        Try
            TxtLayer23.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel23_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Group 2 also ends at 24, so groups 1 and 2 each hold four layer boxes.
    ''' </summary>
    Private Sub BtnLayerCancel24_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel24.Click
        Try
            TxtLayer24.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel24_Click event")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Group 3 has a single layer box here, so BtnLayerCancel31 is the last handler in this region.
    ''' </summary>
    Private Sub BtnLayerCancel31_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel31.Click
        ' Clearing TxtLayer31 follows the same pattern as every other cancel here: one Clear
        ' inside a Try, with failures logged under this button's name and the click ending
        ' normally.
        Try
            TxtLayer31.Clear()
        Catch exception As Exception
            Log.Error(exception, "Error in BtnLayerCancel31_Click event")
            Exit Sub
        End Try
    End Sub
#End Region

End Class
