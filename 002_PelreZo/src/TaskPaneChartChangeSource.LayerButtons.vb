' Clears or submits the text boxes of a task pane laid out as a grid of layer boxes named
' TxtLayer11 through TxtLayer84, plus a column of label boxes named TxtLayerLabel1 through
' TxtLayerLabel8. Each Cancel handler empties its one box. Each Add handler passes its box to
' ClickEvents, which is shared by all of them. Grid boxes pass (False, False), and label boxes
' pass (False, True). Every handler wraps its single call in Try/Catch and logs any exception
' instead of rethrowing it, so one failing button is recorded and the pane keeps running. Handlers
' share no state beyond the controls themselves and can run in any order.
Option Strict Off

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' The Handles clause binds this method to the Click event of one specific button, so the
    ''' target box is written into the body rather than worked out from sender. Neither sender nor e
    ''' is read. Because the box is hard-coded, copying a handler for a new button means changing
    ''' the control name in three places: the Handles clause, the body and the log text.
    ''' </summary>
    Private Sub BtnLayerCancel32_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel32.Click
        Try
            ' Only the text box is touched on the cancel path. Nothing here calls Excel, a chart
            ' or ClickEvents, so Cancel changes nothing outside this box.
            TxtLayer32.Clear()
        Catch ee As Exception
            ' The message is literal text and is not built from the control. It names the handler
            ' so the log shows which button failed, and it has to be edited by hand if the button
            ' is renamed. The exception is swallowed after logging, so a failed Clear leaves the
            ' box as it was and reports nothing to the user.
            Log.Error(ee, "Error in BtnLayerCancel32_Click event")
        End Try

    End Sub

    Private Sub BtnLayerCancel33_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel33.Click
        Try
            TxtLayer33.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel33_Click event")
        End Try
    End Sub

    Private Sub BtnLayerCancel34_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel34.Click
        Try
            TxtLayer34.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel34_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel handlers are grouped by the first digit of the suffix, which is the grid row. Row 4
    ''' covers 41, 42, 43 and 44. Each one clears the same TxtLayerNN box that the Add handler with
    ''' the same suffix, further down, passes to ClickEvents.
    ''' </summary>
    Private Sub BtnLayerCancel41_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel41.Click
        Try
            TxtLayer41.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel41_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel42_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel42.Click
        Try
            TxtLayer42.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel42_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel43_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel43.Click
        Try
            TxtLayer43.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel43_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel44_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel44.Click
        Try
            TxtLayer44.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel44_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Worked example for row 5: BtnLayerCancel51 empties TxtLayer51, and BtnLayerAdd51 hands that
    ''' same TxtLayer51 to ClickEvents. The two buttons therefore act on one box, and clicking
    ''' Cancel after Add only empties the box. Nothing done by ClickEvents is reversed here.
    ''' </summary>
    Private Sub BtnLayerCancel51_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel51.Click
        Try
            TxtLayer51.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel51_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel52_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel52.Click
        Try
            TxtLayer52.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel52_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel53_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel53.Click
        Try
            TxtLayer53.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel53_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel54_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel54.Click
        Try
            TxtLayer54.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel54_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Row 6 follows the same per-cell pattern. The two digits of the suffix must match between the
    ''' button in Handles and the box in the body, or the button will clear a neighbouring cell.
    ''' </summary>
    Private Sub BtnLayerCancel61_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel61.Click
        Try
            TxtLayer61.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel61_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel62_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel62.Click
        Try
            TxtLayer62.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel62_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel63_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel63.Click
        Try
            TxtLayer63.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel63_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel64_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel64.Click
        Try
            TxtLayer64.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel64_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Row 7 handlers follow the same pattern. Each one is independent of the others, so clearing
    ''' one cell leaves the rest of the row untouched.
    ''' </summary>
    Private Sub BtnLayerCancel71_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel71.Click
        Try
            TxtLayer71.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel71_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel72_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel72.Click
        Try
            TxtLayer72.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel72_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel73_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel73.Click
        Try
            TxtLayer73.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel73_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel74_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel74.Click
        Try
            TxtLayer74.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel74_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Row 8 is the last grid row. Its cells 81 to 84 match the final Add handlers, and
    ''' TxtLayerLabel8 is the label box numbered for this row.
    ''' </summary>
    Private Sub BtnLayerCancel81_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel81.Click
        Try
            TxtLayer81.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel81_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel82_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel82.Click
        Try
            TxtLayer82.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel82_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel83_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel83.Click
        Try
            TxtLayer83.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel83_Click event")
        End Try
    End Sub
    Private Sub BtnLayerCancel84_Click(sender As Object, e As EventArgs) Handles BtnLayerCancel84.Click
        Try
            TxtLayer84.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerCancel84_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' The Add handlers cover the full grid of 8 rows by 4 columns, suffixes 11 through 84, which
    ''' makes 32 handlers. Each forwards its own box to ClickEvents with the same two flags. All
    ''' per-cell behaviour therefore lives in ClickEvents, and these handlers differ only in which
    ''' control they pass.
    ''' </summary>
    Private Sub BtnLayerAdd11_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd11.Click
        Try
            ' The control itself is passed, not its Text, so ClickEvents receives the live box and
            ' may read or change it. The flags (False, False) mark a grid box. Label boxes pass
            ' True as the third argument instead.
            ClickEvents(TxtLayer11, False, False)
        Catch ee As Exception
            ' If ClickEvents throws partway through, this handler only logs the exception.
            ' Anything ClickEvents already changed before the throw is not rolled back here.
            Log.Error(ee, "Error in BtnLayerAdd11_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd12_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd12.Click
        Try
            ClickEvents(TxtLayer12, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd12_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd13_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd13.Click
        Try
            ClickEvents(TxtLayer13, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd13_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd14_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd14.Click
        Try
            ClickEvents(TxtLayer14, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd14_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd21_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd21.Click
        Try
            ClickEvents(TxtLayer21, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd21_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd22_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd22.Click
        Try
            ClickEvents(TxtLayer22, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd22_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd23_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd23.Click
        Try
            ClickEvents(TxtLayer23, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd23_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd24_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd24.Click
        Try
            ClickEvents(TxtLayer24, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd24_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd31_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd31.Click
        Try
            ClickEvents(TxtLayer31, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd31_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd32_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd32.Click
        Try
            ClickEvents(TxtLayer32, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd32_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd33_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd33.Click
        Try
            ClickEvents(TxtLayer33, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd33_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd34_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd34.Click
        Try
            ClickEvents(TxtLayer34, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd34_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Row 4 Add handlers are identical apart from the box they pass. To change how a grid cell is
    ''' handled, edit ClickEvents rather than each handler, because every grid handler calls it with
    ''' the same flags.
    ''' </summary>
    Private Sub BtnLayerAdd41_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd41.Click
        Try
            ClickEvents(TxtLayer41, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd41_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd42_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd42.Click
        Try
            ClickEvents(TxtLayer42, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd42_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd43_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd43.Click
        Try
            ClickEvents(TxtLayer43, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd43_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd44_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd44.Click
        Try
            ClickEvents(TxtLayer44, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd44_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd51_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd51.Click
        Try
            ClickEvents(TxtLayer51, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd51_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd52_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd52.Click
        Try
            ClickEvents(TxtLayer52, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd52_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd53_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd53.Click
        Try
            ClickEvents(TxtLayer53, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd53_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd54_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd54.Click
        Try
            ClickEvents(TxtLayer54, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd54_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Row 6 follows the row pattern. The second digit of the suffix, 1 to 4, is the column within
    ''' the row.
    ''' </summary>
    Private Sub BtnLayerAdd61_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd61.Click
        Try
            ClickEvents(TxtLayer61, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd61_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd62_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd62.Click
        Try
            ClickEvents(TxtLayer62, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd62_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd63_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd63.Click
        Try
            ClickEvents(TxtLayer63, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd63_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd64_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd64.Click
        Try
            ClickEvents(TxtLayer64, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd64_Click event")
        End Try
    End Sub

    Private Sub BtnLayerAdd71_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd71.Click
        Try
            ClickEvents(TxtLayer71, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd71_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd72_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd72.Click
        Try
            ClickEvents(TxtLayer72, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd72_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd73_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd73.Click
        Try
            ClickEvents(TxtLayer73, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd73_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd74_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd74.Click
        Try
            ClickEvents(TxtLayer74, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd74_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' These are the last grid handlers. Adding a ninth row would need four new Add handlers and
    ''' four new Cancel handlers, each naming its own button in Handles and its own TxtLayer box in
    ''' the body, plus matching log text.
    ''' </summary>
    Private Sub BtnLayerAdd81_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd81.Click
        Try
            ClickEvents(TxtLayer81, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd81_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd82_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd82.Click
        Try
            ClickEvents(TxtLayer82, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd82_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd83_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd83.Click
        Try
            ClickEvents(TxtLayer83, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd83_Click event")
        End Try
    End Sub
    Private Sub BtnLayerAdd84_Click(sender As Object, e As EventArgs) Handles BtnLayerAdd84.Click
        Try
            ClickEvents(TxtLayer84, False, False)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerAdd84_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Label Add handlers are numbered 1 to 8, the same range as the first digit of the grid
    ''' suffixes. They call the same ClickEvents as the grid, and only the third argument differs.
    ''' </summary>
    Private Sub BtnLayerLabelAdd1_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd1.Click
        Try
            ' Worked example: BtnLayerLabelAdd3 calls ClickEvents(TxtLayerLabel3, False, True),
            ' while BtnLayerAdd31 calls ClickEvents(TxtLayer31, False, False). The third argument
            ' is the only one that differs between the two kinds of call, so it is what
            ' ClickEvents receives to separate a label box from a grid box.
            ClickEvents(TxtLayerLabel1, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd1_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelAdd2_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd2.Click
        Try
            ClickEvents(TxtLayerLabel2, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd2_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelAdd3_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd3.Click
        Try
            ClickEvents(TxtLayerLabel3, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd3_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelAdd4_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd4.Click
        Try
            ClickEvents(TxtLayerLabel4, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd4_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelAdd5_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd5.Click
        Try
            ClickEvents(TxtLayerLabel5, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd5_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelAdd6_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd6.Click
        Try
            ClickEvents(TxtLayerLabel6, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd6_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Labels 7 and 8 use the same call shape as 1 to 6. Passing False as the third argument here
    ''' would send a label box to ClickEvents as if it were a grid box.
    ''' </summary>
    Private Sub BtnLayerLabelAdd7_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd7.Click
        Try
            ClickEvents(TxtLayerLabel7, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd7_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelAdd8_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelAdd8.Click
        Try
            ClickEvents(TxtLayerLabel8, False, True)
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelAdd8_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Label Cancel handlers follow the grid Cancel pattern. Each one empties the one TxtLayerLabel
    ''' box named by its suffix and calls nothing else.
    ''' </summary>
    Private Sub BtnLayerLabelCancel1_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel1.Click
        Try
            ' Clearing a label box only empties the text. Nothing that ClickEvents did with this
            ' box during an earlier Add is reversed.
            TxtLayerLabel1.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelCancel1_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelCancel2_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel2.Click
        Try
            TxtLayerLabel2.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelCancel2_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelCancel3_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel3.Click
        Try
            TxtLayerLabel3.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelCancel3_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelCancel4_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel4.Click
        Try
            TxtLayerLabel4.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelCancel4_Click event")
        End Try
    End Sub
    Private Sub BtnLayerLabelCancel5_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel5.Click
        Try
            TxtLayerLabel5.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelCancel5_Click event")
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the other label Cancel handlers. A new Cancel button needs its own handler
    ''' here, naming the button in Handles and the matching TxtLayerLabel box in the body.
    ''' </summary>
    Private Sub BtnLayerLabelCancel6_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelCancel6.Click
        Try
            ' Only this one label box is emptied. The grid boxes in row 6 keep their text.
            TxtLayerLabel6.Clear()
        Catch ee As Exception
            Log.Error(ee, "Error in BtnLayerLabelCancel6_Click event")
        End Try
    End Sub

End Class
