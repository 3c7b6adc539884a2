' Switches the wizard between its base and comparison data-settings pages. Each button hides the
' other page and one companion panel, parking them at ptRest, then shows its own page at ptStart
' with its companion panel below it. Exceptions are logged and not rethrown.
Partial Public Class FrmChtCreatorVarianceWaterfallWIZ
    Inherits System.Windows.Forms.Form


#Region "Step 2.11 - Data Settings"

    Private Sub BtnBase_Click(sender As Object, e As EventArgs) Handles BtnBase.Click
        Try
            ' Reset visibility and locations
            Me.PanelStep2_12.Visible = False
            ' Hidden panels are also moved to ptRest, leaving ptStart to the page that is being
            ' shown.
            Me.PanelStep2_12.Location = ptRest
            Me.PanelStep21_1.Visible = False
            Me.PanelStep21_1.Location = ptRest

            ' Show PANEL STEP 2.11 - Data Settings
            Me.PanelStep2_11.Visible = True
            Me.PanelStep2_11.Location = ptStart
            Me.PanelStep2_11.BringToFront()
            Me.PanelStep21_1.Visible = True
            ' The companion panel goes to a fixed point 147 pixels down, so it overlays the lower
            ' part of the page.
            Me.PanelStep21_1.Location = New Point(0, 147)
            ' BringToFront runs after the page's own call, so the companion ends up above the
            ' page.
            Me.PanelStep21_1.BringToFront()

        Catch ex As Exception
            ' The exception is swallowed here, so a failure partway leaves the panels as far as
            ' they had been changed.
            Log.Error(ex, "Error in BtnBase_Click event")
        End Try
    End Sub

#End Region

#Region "Step 2.12 - Data Settings"

    Private Sub BtnComparison_Click(sender As Object, e As EventArgs) Handles BtnComparison.Click
        Try
            ' Reset visibility and locations
            Me.PanelStep2_11.Visible = False
            Me.PanelStep2_11.Location = ptRest
            Me.PanelStep22_1.Visible = False
            Me.PanelStep22_1.Location = ptRest

            ' Show PANEL STEP 2.12 - Data Settings
            Me.PanelStep2_12.Visible = True
            Me.PanelStep2_12.Location = ptStart
            Me.PanelStep2_12.BringToFront()
            Me.PanelStep22_1.Visible = True
            Me.PanelStep22_1.Location = New Point(0, 147)
            ' As with the base page, this call comes last so the companion panel stays on top of
            ' PanelStep2_12.
            Me.PanelStep22_1.BringToFront()

        Catch ex As Exception
            Log.Error(ex, "Error in BtnBase_Click event")
        End Try
    End Sub

#End Region

End Class
