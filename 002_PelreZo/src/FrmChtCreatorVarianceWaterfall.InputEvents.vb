Partial Public Class FrmChtCreatorVarianceWaterfall
    Inherits System.Windows.Forms.Form

    ''' <summary>The heights Sub New folds the data panels and the totals panel to, and the designer's unfolded ones.</summary>
    Private Const PanelFolded As Integer = 85
    Private Const PanelUnfolded As Integer = 180
    Private Const CumTotFolded As Integer = 55
    ''' <summary>
    ''' The totals panel changes by 98 pixels between these two heights, the data panels by 95.
    ''' </summary>
    Private Const CumTotUnfolded As Integer = 153

#Region "Fold and unfold"

    ''' <summary>
    ''' Folds the panel to its first row or unfolds it to all its rows, and grows or shrinks the
    ''' window by the same height. The arrow's Tag holds the Wingdings 3 glyph of its direction.
    ''' </summary>
    Private Sub FoldPanel(ByVal panel As Panel, ByVal arrow As Button)
        ' Any height at or below PanelFolded counts as folded. From 85 the panel and window grow
        ' by 95 to 180; from 180 they shrink by 95 back to 85.
        Dim unfold As Boolean = panel.Height <= PanelFolded
        Dim delta As Integer = If(unfold, PanelUnfolded - PanelFolded, PanelFolded - PanelUnfolded)
        panel.Size = New Size(panel.Width, panel.Height + delta)
        ' The window changes by the same amount so the controls below the panel keep their room.
        Me.Size = New Size(Me.Width, Me.Height + delta)
        ' Tag only records the glyph letter for the new direction; this method does not write it
        ' to the button text.
        arrow.Tag = If(unfold, "p", "q")
    End Sub

    Private Sub BtnArrowFront_Click(sender As Object, e As EventArgs) Handles BtnArrowFront.Click
        Try
            ' Fold errors are only logged, so a failure leaves the panel and window at whatever
            ' size they had reached.
            FoldPanel(PanelFront, BtnArrowFront)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnArrowFront_Click event")
        End Try
    End Sub

    Private Sub BtnArrowBack_Click(sender As Object, e As EventArgs) Handles BtnArrowBack.Click
        Try
            ' The Back panel folds independently of the Front one; each keeps its own height and
            ' arrow.
            FoldPanel(PanelBack, BtnArrowBack)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnArrowBack_Click event")
        End Try
    End Sub

#End Region

#Region "Cancel events"

    Private Sub BtnFrontCancel1_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel1.Click
        Try
            ' The points list follows the Front ranges, as after a pick.
            TxtFront1.Clear()
            ' Rebuilding from the remaining Front texts also empties ListBoxRight, so points
            ' already chosen as cumulative totals must be chosen again.
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel2_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel2.Click
        Try
            TxtFront2.Clear()
            ' Same rebuild as for row 1; which row was cleared does not matter, the longest
            ' remaining Front range sets the count.
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel3_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel3.Click
        Try
            TxtFront3.Clear()
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnFrontCancel4_Click(sender As Object, e As EventArgs) Handles BtnFrontCancel4.Click
        Try
            TxtFront4.Clear()
            ' As with rows 1 to 3, clearing row 4 can shorten the list when it held the longest
            ' Front range.
            ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFrontCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel1_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel1.Click
        Try
            ' Axis labels do not feed the points list, so clearing one needs no rebuild.
            TxtXaxis1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel2_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel2.Click
        Try
            TxtXaxis2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel3_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel3.Click
        Try
            TxtXaxis3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnAxisCancel4_Click(sender As Object, e As EventArgs) Handles BtnAxisCancel4.Click
        Try
            TxtXaxis4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnAxisCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel1_Click(sender As Object, e As EventArgs) Handles BtnBackCancel1.Click
        Try
            ' Back ranges do not set the points, so clearing one leaves both lists as they are;
            ' the cell count against Front is checked only at creation.
            TxtBack1.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel1_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel2_Click(sender As Object, e As EventArgs) Handles BtnBackCancel2.Click
        Try
            TxtBack2.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel2_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel3_Click(sender As Object, e As EventArgs) Handles BtnBackCancel3.Click
        Try
            TxtBack3.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel3_Click event")
        End Try
    End Sub

    Private Sub BtnBackCancel4_Click(sender As Object, e As EventArgs) Handles BtnBackCancel4.Click
        Try
            TxtBack4.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnBackCancel4_Click event")
        End Try
    End Sub

    Private Sub BtnDestCancel_Click(sender As Object, e As EventArgs) Handles BtnDestCancel.Click
        Try
            ' An empty destination is caught by DataCheck when the chart is created.
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestCancel_Click event")
        End Try
    End Sub

#End Region

#Region "Check boxes"

    ''' <summary>
    ''' Row n of the Front data (with its X-axis labels) or of the Back data is used only while
    ''' its box is checked; unchecking clears the row, so no stale address or format is created.
    ''' </summary>
    Private Sub CheckFront2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront2.CheckedChanged
        Try
            ' Checking only enables the row; its boxes stay empty until a range is picked, so the
            ' points list needs no rebuild yet.
            If CheckFront2.Checked = True Then
                TxtFront2.Enabled = True
                CbxFront2.Enabled = True
                BtnFrontAdd2.Enabled = True
                BtnFrontCancel2.Enabled = True
                ' Row 2's X-axis box and buttons are tied to the Front check box, not to the Back
                ' one.
                TxtXaxis2.Enabled = True
                BtnAxisAdd2.Enabled = True
                BtnAxisCancel2.Enabled = True
            Else
                TxtFront2.Enabled = False
                ' The text is cleared, not just disabled, so that ListBoxFill below no longer
                ' counts this row and a later re-check starts empty.
                TxtFront2.Text = ""
                CbxFront2.Enabled = False
                ' ResetText clears the shown style as well, so a re-checked row needs a style
                ' chosen again before DataCheck accepts it.
                CbxFront2.ResetText()
                BtnFrontAdd2.Enabled = False
                BtnFrontCancel2.Enabled = False
                TxtXaxis2.Enabled = False
                ' The row's axis box is cleared with it, since BtnCreate passes every axis box to
                ' the chart call whether its row is checked or not.
                TxtXaxis2.Text = ""
                BtnAxisAdd2.Enabled = False
                BtnAxisCancel2.Enabled = False
                ' The rebuild drops this row's cells from the count: with 4 cells in row 1 and 6
                ' in row 2 the list shrinks from 1-6 to 1-4, and ListBoxRight is emptied.
                ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckFront3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront3.CheckedChanged
        Try
            If CheckFront3.Checked = True Then
                TxtFront3.Enabled = True
                CbxFront3.Enabled = True
                BtnFrontAdd3.Enabled = True
                BtnFrontCancel3.Enabled = True
                TxtXaxis3.Enabled = True
                BtnAxisAdd3.Enabled = True
                BtnAxisCancel3.Enabled = True
            Else
                TxtFront3.Enabled = False
                TxtFront3.Text = ""
                CbxFront3.Enabled = False
                CbxFront3.ResetText()
                BtnFrontAdd3.Enabled = False
                BtnFrontCancel3.Enabled = False
                TxtXaxis3.Enabled = False
                TxtXaxis3.Text = ""
                BtnAxisAdd3.Enabled = False
                BtnAxisCancel3.Enabled = False
                ' Row 3's cells drop out of the count the same way, and totals already moved right
                ' are lost.
                ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckFront4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFront4.CheckedChanged
        Try
            If CheckFront4.Checked = True Then
                TxtFront4.Enabled = True
                CbxFront4.Enabled = True
                BtnFrontAdd4.Enabled = True
                BtnFrontCancel4.Enabled = True
                TxtXaxis4.Enabled = True
                BtnAxisAdd4.Enabled = True
                BtnAxisCancel4.Enabled = True
            Else
                TxtFront4.Enabled = False
                TxtFront4.Text = ""
                CbxFront4.Enabled = False
                CbxFront4.ResetText()
                BtnFrontAdd4.Enabled = False
                BtnFrontCancel4.Enabled = False
                TxtXaxis4.Enabled = False
                TxtXaxis4.Text = ""
                BtnAxisAdd4.Enabled = False
                BtnAxisCancel4.Enabled = False
                ListBoxFill(TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckFront4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Back rows have no axis controls and do not feed the points list, so neither is touched here.
    ''' </summary>
    Private Sub CheckBack2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack2.CheckedChanged
        Try
            If CheckBack2.Checked = True Then
                TxtBack2.Enabled = True
                CbxBack2.Enabled = True
                BtnBackAdd2.Enabled = True
                BtnBackCancel2.Enabled = True
            Else
                TxtBack2.Enabled = False
                ' Cleared so a re-checked row starts empty; BtnCreate reads only checked rows.
                TxtBack2.Text = ""
                CbxBack2.Enabled = False
                CbxBack2.ResetText()
                BtnBackAdd2.Enabled = False
                BtnBackCancel2.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBack3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack3.CheckedChanged
        Try
            If CheckBack3.Checked = True Then
                TxtBack3.Enabled = True
                CbxBack3.Enabled = True
                BtnBackAdd3.Enabled = True
                BtnBackCancel3.Enabled = True
            Else
                TxtBack3.Enabled = False
                TxtBack3.Text = ""
                CbxBack3.Enabled = False
                CbxBack3.ResetText()
                BtnBackAdd3.Enabled = False
                BtnBackCancel3.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckBack4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBack4.CheckedChanged
        Try
            If CheckBack4.Checked = True Then
                TxtBack4.Enabled = True
                CbxBack4.Enabled = True
                BtnBackAdd4.Enabled = True
                BtnBackCancel4.Enabled = True
            Else
                TxtBack4.Enabled = False
                TxtBack4.Text = ""
                CbxBack4.Enabled = False
                CbxBack4.ResetText()
                BtnBackAdd4.Enabled = False
                BtnBackCancel4.Enabled = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckBack4_CheckedChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Cumulative totals unfold the totals panel with the two point lists and grow the window;
    ''' unchecking folds it and moves every chosen point back to the left list.
    ''' </summary>
    Private Sub CheckCumulativeTotals_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCumulativeTotals.CheckedChanged
        Try
            ' The change is measured from the current height, so repeated toggles cannot drift:
            ' going from 55 to 153 grows the window by 98, and an already matching height gives 0.
            Dim target As Integer = If(CheckCumulativeTotals.Checked, CumTotUnfolded, CumTotFolded)
            Dim delta As Integer = target - PanelCumTot.Height
            ' The panel is set to the exact target rather than changed by delta.
            PanelCumTot.Size = New Size(PanelCumTot.Width, target)
            Me.Size = New Size(Me.Width, Me.Height + delta)
            ' The two lists and move buttons are usable only while cumulative totals are on.
            ListBoxLeft.Enabled = CheckCumulativeTotals.Checked
            ListBoxRight.Enabled = CheckCumulativeTotals.Checked
            BtnToLeft.Enabled = CheckCumulativeTotals.Checked
            BtnToRight.Enabled = CheckCumulativeTotals.Checked
            If Not CheckCumulativeTotals.Checked Then
                ' Every chosen total goes back to the left list, so turning the option on again
                ' starts with none chosen.
                MoveItems(ListBoxRight, ListBoxLeft, True)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CheckCumulativeTotals_CheckedChanged event")
        End Try
    End Sub

#End Region

#Region "Cumulative totals lists"

    ''' <summary>
    ''' Moves the selected points (all of them with allItems) from one list to the other, keeping
    ''' the target in point order.
    ''' </summary>
    Private Sub MoveItems(ByVal source As ListBox, ByVal target As ListBox, Optional ByVal allItems As Boolean = False)
        ' Items are copied first, because the loop below removes them from source and must not
        ' walk a collection it is changing.
        Dim moving As New List(Of String)
        If allItems Then
            ' With allItems the whole source list moves and any selection is ignored.
            For Each item In source.Items : moving.Add(CStr(item)) : Next
        Else
            For Each item In source.SelectedItems : moving.Add(CStr(item)) : Next
        End If
        ' Nothing selected leaves both lists untouched.
        If moving.Count = 0 Then Exit Sub
        Dim merged As New List(Of String)
        ' The target's existing items are kept and the moved ones added to them.
        For Each item In target.Items : merged.Add(CStr(item)) : Next
        For Each item In moving
            ' Remove works by value; each point number appears once, so only that item goes.
            source.Items.Remove(item)
            merged.Add(item)
        Next
        ' Val reads the leading number, so sorting is numeric: moving "9" into a list of "2" and
        ' "10" gives 2, 9, 10, where a text sort would give 10, 2, 9.
        merged.Sort(Function(a, b) CInt(Val(a)).CompareTo(CInt(Val(b))))
        ' The target is rebuilt from scratch, so any selection it had is lost.
        target.Items.Clear()
        target.Items.AddRange(merged.ToArray())
    End Sub

    ''' <summary>The selected points become cumulative totals.</summary>
    Private Sub BtnToRight_Click(sender As Object, e As EventArgs) Handles BtnToRight.Click
        Try
            ' Only the selected points move; with none selected MoveItems does nothing.
            MoveItems(ListBoxLeft, ListBoxRight)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnToRight_Click event")
        End Try
    End Sub

    ''' <summary>The selected totals become ordinary points again.</summary>
    Private Sub BtnToLeft_Click(sender As Object, e As EventArgs) Handles BtnToLeft.Click
        Try
            ' Returned points are merged back into the left list in number order.
            MoveItems(ListBoxRight, ListBoxLeft)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnToLeft_Click event")
        End Try
    End Sub

#End Region

#Region "Key handling, load and close"

    ''' <summary>
    ''' Typed characters are swallowed, so a format can only be picked from the list.
    ''' </summary>
    Private Sub CbxFront1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFront1.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same as CbxFront1: the Back style for row 1 can only come from the list.
    ''' </summary>
    Private Sub CbxBack1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxBack1.KeyPress
        e.Handled = True
    End Sub

    Private Sub FrmChtCreatorVarianceWaterfall_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the form without creating a chart (KeyPreview is on).
            If e.KeyCode = Keys.Escape Then
                ' Closing raises FormClosed, which resets IsFormLoadedVELBENO.
                Me.Close()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtCreatorVarianceWaterfall_KeyDown event")
        End Try
    End Sub

    Private Sub FrmChtCreatorVarianceWaterfall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' IsFormLoadedVELBENO stays True only while this form is open; FormClosed clears it.
        VELBENO_Language.IsFormLoadedVELBENO = True
        ' Focus starts on BtnCreate, where ClickEvents also returns it after each pick.
        Me.BtnCreate.Focus()
    End Sub

    Private Sub FrmChtCreatorVarianceWaterfall_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after the form is closed, Escape included, so the flag does not stay True once the
        ' form is gone.
        VELBENO_Language.IsFormLoadedVELBENO = False
    End Sub

#End Region

End Class
