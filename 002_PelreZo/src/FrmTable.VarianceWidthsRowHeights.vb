' Takes table layout measurements from spin controls on the form and stores them in application
' settings, with one handler for each measurement: five column width values and seven row height
' values. Each handler reads its control's Decimal value and converts it to Double. It writes that
' number into the copy for the style slot chosen by My.Settings.ChartStyleActiveIndex (0 to 4),
' then into a matching TableActive copy. The handlers share only My.Settings and can fire in any
' order, because each write stands alone. Failures are logged through Log and are not raised out
' of the event.
Imports System.Drawing.Text
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports NLog
Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

#Region "Column Width - Table"

    ''' <summary>
    ''' Runs whenever UpDownColDataVarGap.Value changes, whether a user spins the control or code
    ''' assigns a different number; assigning the value it already holds raises no event. Example:
    ''' with ChartStyleActiveIndex 2 and a value of 3.5, Table2ColVarDataGapWidth and
    ''' TableActiveColVarDataGapWidth both become 3.5, while slots 0, 1, 3 and 4 keep their old
    ''' values.
    ''' </summary>
    Private Sub UpDownColDataVarGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColDataVarGap.ValueChanged
        Try
            ' The active index picks which of the five per-style slots receives the value. An
            ' index outside 0 to 4 matches no Case, so no slot is written, but the active copy
            ' below still is, and the two then differ.
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColVarDataGapWidth = Convert.ToDouble(UpDownColDataVarGap.Value)
                Case 1
                    My.Settings.Table1ColVarDataGapWidth = Convert.ToDouble(UpDownColDataVarGap.Value)
                Case 2
                    My.Settings.Table2ColVarDataGapWidth = Convert.ToDouble(UpDownColDataVarGap.Value)
                Case 3
                    My.Settings.Table3ColVarDataGapWidth = Convert.ToDouble(UpDownColDataVarGap.Value)
                Case 4
                    My.Settings.Table4ColVarDataGapWidth = Convert.ToDouble(UpDownColDataVarGap.Value)
            End Select
            ' Written after the slot so that both copies end up equal when both assignments
            ' succeed. If the slot assignment throws, control jumps to Catch and this line is
            ' skipped as well.
            My.Settings.TableActiveColVarDataGapWidth = Convert.ToDouble(UpDownColDataVarGap.Value)
        Catch ex As Exception
            ' The exception is logged with the handler's name and swallowed, so the control keeps
            ' showing its new value even though the settings may not hold it.
            Log.Error(ex, "Error in UpDownColDataVarGap_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the data gap handler, for the Var-Var gap width. The slot is picked by
    ''' ChartStyleActiveIndex, and the TableActive copy is written afterwards inside the same Try.
    ''' </summary>
    Private Sub UpDownColVarSectionsGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColVarSectionsGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColVarVarGapWidth = Convert.ToDouble(UpDownColVarSectionsGap.Value)
                Case 1
                    My.Settings.Table1ColVarVarGapWidth = Convert.ToDouble(UpDownColVarSectionsGap.Value)
                Case 2
                    My.Settings.Table2ColVarVarGapWidth = Convert.ToDouble(UpDownColVarSectionsGap.Value)
                Case 3
                    My.Settings.Table3ColVarVarGapWidth = Convert.ToDouble(UpDownColVarSectionsGap.Value)
                Case 4
                    My.Settings.Table4ColVarVarGapWidth = Convert.ToDouble(UpDownColVarSectionsGap.Value)
            End Select
            ' The active copy is set even when no Case matched, so it can hold a value that no
            ' per-style slot has.
            My.Settings.TableActiveColVarVarGapWidth = Convert.ToDouble(UpDownColVarSectionsGap.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColVarSectionsGap_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the Abs-Rel gap width in the selected slot and then in the active copy. A change of
    ''' index between two events sends the next value to a different slot.
    ''' </summary>
    Private Sub UpDownColVarAbsRelGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColVarAbsRelGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColVarAbsRelGapWidth = Convert.ToDouble(UpDownColVarAbsRelGap.Value)
                Case 1
                    My.Settings.Table1ColVarAbsRelGapWidth = Convert.ToDouble(UpDownColVarAbsRelGap.Value)
                Case 2
                    My.Settings.Table2ColVarAbsRelGapWidth = Convert.ToDouble(UpDownColVarAbsRelGap.Value)
                Case 3
                    My.Settings.Table3ColVarAbsRelGapWidth = Convert.ToDouble(UpDownColVarAbsRelGap.Value)
                Case 4
                    My.Settings.Table4ColVarAbsRelGapWidth = Convert.ToDouble(UpDownColVarAbsRelGap.Value)
            End Select
            My.Settings.TableActiveColVarAbsRelGapWidth = Convert.ToDouble(UpDownColVarAbsRelGap.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColVarAbsRelGap_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the absolute numerical column width. Slots 0 to 4 are separate settings, so changing
    ''' one style leaves the other four untouched.
    ''' </summary>
    Private Sub UpDownColABS_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColABS.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColVarAbsNumericalWidth = Convert.ToDouble(UpDownColABS.Value)
                Case 1
                    My.Settings.Table1ColVarAbsNumericalWidth = Convert.ToDouble(UpDownColABS.Value)
                Case 2
                    My.Settings.Table2ColVarAbsNumericalWidth = Convert.ToDouble(UpDownColABS.Value)
                Case 3
                    My.Settings.Table3ColVarAbsNumericalWidth = Convert.ToDouble(UpDownColABS.Value)
                Case 4
                    My.Settings.Table4ColVarAbsNumericalWidth = Convert.ToDouble(UpDownColABS.Value)
            End Select
            My.Settings.TableActiveColVarAbsNumericalWidth = Convert.ToDouble(UpDownColABS.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColABS_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the relative numerical column width with the same slot-then-active order as the other
    ''' column handlers.
    ''' </summary>
    Private Sub UpDownColREL_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColREL.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColVarRelNumericalWidth = Convert.ToDouble(UpDownColREL.Value)
                Case 1
                    My.Settings.Table1ColVarRelNumericalWidth = Convert.ToDouble(UpDownColREL.Value)
                Case 2
                    My.Settings.Table2ColVarRelNumericalWidth = Convert.ToDouble(UpDownColREL.Value)
                Case 3
                    My.Settings.Table3ColVarRelNumericalWidth = Convert.ToDouble(UpDownColREL.Value)
                Case 4
                    My.Settings.Table4ColVarRelNumericalWidth = Convert.ToDouble(UpDownColREL.Value)
            End Select
            My.Settings.TableActiveColVarRelNumericalWidth = Convert.ToDouble(UpDownColREL.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColREL_ValueChanged event")
        End Try
    End Sub

#End Region

#Region "Row Height - Table"

    ''' <summary>
    ''' Row height handlers follow the same pattern as the column width handlers. Example: with
    ''' index 0 and a value of 18, Table0RowStandardHeight and TableActiveRowStandardHeight both
    ''' become 18. None of these handlers calls My.Settings.Save.
    ''' </summary>
    Private Sub UpDownRowStandard_ValueChanged(sender As Object, e As EventArgs) Handles UpDownRowStandard.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0RowStandardHeight = Convert.ToDouble(UpDownRowStandard.Value)
                Case 1
                    My.Settings.Table1RowStandardHeight = Convert.ToDouble(UpDownRowStandard.Value)
                Case 2
                    My.Settings.Table2RowStandardHeight = Convert.ToDouble(UpDownRowStandard.Value)
                Case 3
                    My.Settings.Table3RowStandardHeight = Convert.ToDouble(UpDownRowStandard.Value)
                Case 4
                    My.Settings.Table4RowStandardHeight = Convert.ToDouble(UpDownRowStandard.Value)
            End Select
            ' Keeps the active standard height equal to the value just written when the slot
            ' assignment succeeded.
            My.Settings.TableActiveRowStandardHeight = Convert.ToDouble(UpDownRowStandard.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownRowStandard_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the header row height for the current style slot and then for the active copy.
    ''' </summary>
    Private Sub UpDownRowHeader_ValueChanged(sender As Object, e As EventArgs) Handles UpDownRowHeader.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0RowHeaderHeight = Convert.ToDouble(UpDownRowHeader.Value)
                Case 1
                    My.Settings.Table1RowHeaderHeight = Convert.ToDouble(UpDownRowHeader.Value)
                Case 2
                    My.Settings.Table2RowHeaderHeight = Convert.ToDouble(UpDownRowHeader.Value)
                Case 3
                    My.Settings.Table3RowHeaderHeight = Convert.ToDouble(UpDownRowHeader.Value)
                Case 4
                    My.Settings.Table4RowHeaderHeight = Convert.ToDouble(UpDownRowHeader.Value)
            End Select
            My.Settings.TableActiveRowHeaderHeight = Convert.ToDouble(UpDownRowHeader.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownRowHeader_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the gap height for the header row. It is a separate setting from the header height,
    ''' so each control changes only its own pair of values.
    ''' </summary>
    Private Sub UpDownRowHeaderGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownRowHeaderGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0RowHeaderGapHeight = Convert.ToDouble(UpDownRowHeaderGap.Value)
                Case 1
                    My.Settings.Table1RowHeaderGapHeight = Convert.ToDouble(UpDownRowHeaderGap.Value)
                Case 2
                    My.Settings.Table2RowHeaderGapHeight = Convert.ToDouble(UpDownRowHeaderGap.Value)
                Case 3
                    My.Settings.Table3RowHeaderGapHeight = Convert.ToDouble(UpDownRowHeaderGap.Value)
                Case 4
                    My.Settings.Table4RowHeaderGapHeight = Convert.ToDouble(UpDownRowHeaderGap.Value)
            End Select
            My.Settings.TableActiveRowHeaderGapHeight = Convert.ToDouble(UpDownRowHeaderGap.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownRowHeaderGap_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the total row height in the slot for ChartStyleActiveIndex and then in
    ''' TableActiveRowTotalHeight.
    ''' </summary>
    Private Sub UpDownRowTotal_ValueChanged(sender As Object, e As EventArgs) Handles UpDownRowTotal.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0RowTotalHeight = Convert.ToDouble(UpDownRowTotal.Value)
                Case 1
                    My.Settings.Table1RowTotalHeight = Convert.ToDouble(UpDownRowTotal.Value)
                Case 2
                    My.Settings.Table2RowTotalHeight = Convert.ToDouble(UpDownRowTotal.Value)
                Case 3
                    My.Settings.Table3RowTotalHeight = Convert.ToDouble(UpDownRowTotal.Value)
                Case 4
                    My.Settings.Table4RowTotalHeight = Convert.ToDouble(UpDownRowTotal.Value)
            End Select
            My.Settings.TableActiveRowTotalHeight = Convert.ToDouble(UpDownRowTotal.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownRowTotal_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the gap height for the total row. An index of 5 or more, or below 0, writes only
    ''' TableActiveRowTotalGapHeight.
    ''' </summary>
    Private Sub UpDownRowTotalGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownRowTotalGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0RowTotalGapHeight = Convert.ToDouble(UpDownRowTotalGap.Value)
                Case 1
                    My.Settings.Table1RowTotalGapHeight = Convert.ToDouble(UpDownRowTotalGap.Value)
                Case 2
                    My.Settings.Table2RowTotalGapHeight = Convert.ToDouble(UpDownRowTotalGap.Value)
                Case 3
                    My.Settings.Table3RowTotalGapHeight = Convert.ToDouble(UpDownRowTotalGap.Value)
                Case 4
                    My.Settings.Table4RowTotalGapHeight = Convert.ToDouble(UpDownRowTotalGap.Value)
            End Select
            My.Settings.TableActiveRowTotalGapHeight = Convert.ToDouble(UpDownRowTotalGap.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownRowTotalGap_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the grand total row height with the same slot-then-active order.
    ''' </summary>
    Private Sub UpDownRowGrandTotal_ValueChanged(sender As Object, e As EventArgs) Handles UpDownRowGrandTotal.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0RowGrandTotalHeight = Convert.ToDouble(UpDownRowGrandTotal.Value)
                Case 1
                    My.Settings.Table1RowGrandTotalHeight = Convert.ToDouble(UpDownRowGrandTotal.Value)
                Case 2
                    My.Settings.Table2RowGrandTotalHeight = Convert.ToDouble(UpDownRowGrandTotal.Value)
                Case 3
                    My.Settings.Table3RowGrandTotalHeight = Convert.ToDouble(UpDownRowGrandTotal.Value)
                Case 4
                    My.Settings.Table4RowGrandTotalHeight = Convert.ToDouble(UpDownRowGrandTotal.Value)
            End Select
            My.Settings.TableActiveRowGrandTotalHeight = Convert.ToDouble(UpDownRowGrandTotal.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownRowGrandTotal_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the gap height for the grand total row, which is the last of the seven row
    ''' measurements.
    ''' </summary>
    Private Sub UpDownRowGrandTotalGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownRowGrandTotalGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0RowGrandTotalGapHeight = Convert.ToDouble(UpDownRowGrandTotalGap.Value)
                Case 1
                    My.Settings.Table1RowGrandTotalGapHeight = Convert.ToDouble(UpDownRowGrandTotalGap.Value)
                Case 2
                    My.Settings.Table2RowGrandTotalGapHeight = Convert.ToDouble(UpDownRowGrandTotalGap.Value)
                Case 3
                    My.Settings.Table3RowGrandTotalGapHeight = Convert.ToDouble(UpDownRowGrandTotalGap.Value)
                Case 4
                    My.Settings.Table4RowGrandTotalGapHeight = Convert.ToDouble(UpDownRowGrandTotalGap.Value)
            End Select
            ' The active grand total gap is written last. A failure in the slot assignment skips
            ' it and leaves the previous active value in place.
            My.Settings.TableActiveRowGrandTotalGapHeight = Convert.ToDouble(UpDownRowGrandTotalGap.Value)
        Catch ex As Exception
            ' Logging here rather than rethrowing stops an error in this handler from reaching the
            ' caller that changed the control's value.
            Log.Error(ex, "Error in UpDownRowGrandTotalGap_ValueChanged event")
        End Try
    End Sub

#End Region

End Class
