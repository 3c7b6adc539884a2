' Event handlers for a task pane that edits variance lines on an Excel chart. The user picks a
' line in CbxIndex, and buttons then delete it, shift it left or right, re-anchor it on two series
' points, rebuild its label number formats, recolour it or nudge its labels, each by passing the
' ID from ExtractVL_ID to VELBENO_ChartsMisc routines. The Absolute and Relative checkboxes fill
' or empty their preset lists and enable or disable their controls. BtnChangeFormat reads those
' presets by list position, so the item order filled here must stay in step with its Select Case
' tables. KeyPress handlers block typing in the combo boxes, the three increase-direction radio
' buttons are kept mutually exclusive by hand, and every handler traps exceptions and logs them
' through NLog.
Option Explicit On
Option Strict Off
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports NLog
Imports NLog.Fluent
Imports PelreZo.XlsExtensions
Imports Wpf.Ui

Partial Public Class TaskPaneChartVarianceLineEdit
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Changing the first series refreshes the point choices; the argument 1 distinguishes this
    ''' call from the second-series handler, which passes 2.
    ''' </summary>
    Private Sub CbxSeriesFirst_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CbxSeriesFirst.SelectedIndexChanged
        PointListUpdate(1) ' update list of points
    End Sub

    Private Sub CbxSeriesSecond_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CbxSeriesSecond.SelectedIndexChanged
        PointListUpdate(2) ' update list of points
    End Sub

    ''' <summary>
    ''' Turning Absolute on builds the sixteen preset formats and selects predefined mode; turning
    ''' it off empties and disables the section, and BtnChangeFormat then stays enabled only while
    ''' Relative is still checked.
    ''' </summary>
    Private Sub CheckAbsolute_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckAbsolute.CheckedChanged

        Try

            If CheckAbsolute.Checked = True Then

                ButtonON(BtnChangeFormat)
                ButtonON(BtnHighlightABS)

                CbxPredefinedAbsolute.SelectedIndex = -1
                CbxPredefinedAbsolute.SelectedIndex = -1
                CbxPredefinedAbsolute.Items.Clear()
                CbxPredefinedAbsolute.Items.Clear()

                ' Order matters: BtnChangeFormat maps SelectedIndex 0–11 to plain, k and M formats
                ' with different sign placement and 12–15 to percent formats, so inserting or
                ' reordering an item here shifts every mapping there.
                CbxPredefinedAbsolute.Items.Add("100 | -100")
                CbxPredefinedAbsolute.Items.Add("100k | -100k")
                CbxPredefinedAbsolute.Items.Add("100M | -100M")
                CbxPredefinedAbsolute.Items.Add("+100 | -100")
                CbxPredefinedAbsolute.Items.Add("+100k | -100k")
                CbxPredefinedAbsolute.Items.Add("+100M | -100M")
                CbxPredefinedAbsolute.Items.Add("-100 | +100")
                CbxPredefinedAbsolute.Items.Add("-100k | +100k")
                CbxPredefinedAbsolute.Items.Add("-100M | +100M")
                CbxPredefinedAbsolute.Items.Add("100 | 100")
                CbxPredefinedAbsolute.Items.Add("100k | 100k")
                CbxPredefinedAbsolute.Items.Add("100M | 100M")

                ' Indices 12 to 15 are the percent presets; an Excel % format multiplies the value
                ' by 100, so 0.1 shows as 10%.
                CbxPredefinedAbsolute.Items.Add("10% | -10%")
                CbxPredefinedAbsolute.Items.Add("+10% | -10%")
                CbxPredefinedAbsolute.Items.Add("-10% | +10%")
                CbxPredefinedAbsolute.Items.Add("10% | 10%")

                CbxPredefinedAbsolute.Enabled = True
                TxtCustomAbsolute.Clear()
                TxtCustomAbsolute.Enabled = True
                ' The decimal-place counter starts at 0, which BtnChangeFormat turns into a format
                ' with no decimal part.
                UDPredefinedAbsolute.Value = 0
                UDPredefinedAbsolute.Enabled = True
                RadioPredefinedAbsolute.Enabled = True
                ' Predefined is the default mode, so clicking BtnChangeFormat before choosing a
                ' preset shows the not-selected message instead of applying anything.
                RadioPredefinedAbsolute.Checked = True
                RadioCustomAbsolute.Enabled = True

            Else

                ' The format button serves both sections, so it stays enabled while the other
                ' checkbox is still on.
                If CheckRelative.Checked = True Then
                    ButtonON(BtnChangeFormat)
                Else
                    ButtonOFF(BtnChangeFormat)
                End If

                ButtonOFF(BtnHighlightABS)

                CbxPredefinedAbsolute.SelectedIndex = -1
                CbxPredefinedAbsolute.SelectedIndex = -1
                CbxPredefinedAbsolute.Items.Clear()
                CbxPredefinedAbsolute.Enabled = False
                TxtCustomAbsolute.Clear()
                TxtCustomAbsolute.Enabled = False
                UDPredefinedAbsolute.Value = 0
                UDPredefinedAbsolute.Enabled = False
                RadioPredefinedAbsolute.Enabled = False
                ' Both radios are unchecked so that BtnChangeFormat, which validates a section
                ' only when one of its radios is checked, is not blocked by a switched-off
                ' section.
                RadioPredefinedAbsolute.Checked = False
                RadioCustomAbsolute.Enabled = False
                RadioCustomAbsolute.Checked = False
            End If
        Catch Ex As Exception
            Log.Error(Ex, "Error during CheckAbsolute change")
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the Absolute handler for the relative-variance section, with eight presets instead
    ''' of sixteen.
    ''' </summary>
    Private Sub CheckRelative_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckRelative.CheckedChanged

        Try

            If CheckRelative.Checked = True Then

                ButtonON(BtnChangeFormat)
                ButtonON(BtnHighlightREL)

                CbxPredefinedRelative.SelectedIndex = -1
                CbxPredefinedRelative.SelectedIndex = -1
                CbxPredefinedRelative.Items.Clear()
                CbxPredefinedRelative.Items.Clear()

                ' Items 0–3 put the plus sign on increases and 4–7 reverse it; within each half
                ' the order is %, % without sign, pp, bps, which BtnChangeFormat encodes in
                ' relFormatMark as 0–3.
                CbxPredefinedRelative.Items.Add("+10% | -10%")
                CbxPredefinedRelative.Items.Add("+10% | -10% (without sign)")
                CbxPredefinedRelative.Items.Add("+10pp | -10pp")
                CbxPredefinedRelative.Items.Add("+10bps | -10bps")
                CbxPredefinedRelative.Items.Add("-10% | +10%")
                CbxPredefinedRelative.Items.Add("-10% | +10% (without sign)")
                CbxPredefinedRelative.Items.Add("-10pp | +10pp")
                CbxPredefinedRelative.Items.Add("-10bps | +10bps")

                CbxPredefinedRelative.Enabled = True
                TxtCustomRelative.Clear()
                TxtCustomRelative.Enabled = True
                UDPredefinedRelative.Value = 0
                UDPredefinedRelative.Enabled = True
                RadioPredefinedRelative.Enabled = True
                RadioPredefinedRelative.Checked = True
                RadioCustomRelative.Enabled = True

            Else

                If CheckAbsolute.Checked = True Then
                    ButtonON(BtnChangeFormat)
                Else
                    ButtonOFF(BtnChangeFormat)
                End If

                ButtonOFF(BtnHighlightREL)

                CbxPredefinedRelative.SelectedIndex = -1
                CbxPredefinedRelative.SelectedIndex = -1
                CbxPredefinedRelative.Items.Clear()
                CbxPredefinedRelative.Enabled = False
                TxtCustomRelative.Clear()
                TxtCustomRelative.Enabled = False
                UDPredefinedRelative.Value = 0
                UDPredefinedRelative.Enabled = False
                RadioPredefinedRelative.Enabled = False
                RadioPredefinedRelative.Checked = False
                RadioCustomRelative.Enabled = False
                RadioCustomRelative.Checked = False
            End If
        Catch Ex As Exception
            Log.Error(Ex, "Error during CheckRelative change")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected variance line, then resets the point and series pickers and removes the
    ''' entry from CbxIndex.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Log.InfoExtended("BEG")

        Try
            If CbxIndex.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLIndexNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            ' The item text is captured now because resetting CbxIndex.SelectedIndex below leaves
            ' SelectedItem empty, and Items.Remove needs the original string.
            Dim item As String = CType(CbxIndex.SelectedItem, String)

            VELBENO_ChartsMisc.VELBENO_VarianceLine.Delete(ExtractVL_ID(CbxIndex.SelectedItem))

            ' update UI
            CbxFirstPoint.SelectedIndex = -1
            CbxSecondPoint.SelectedIndex = -1
            ' Resetting a series combo that had a selection raises its SelectedIndexChanged
            ' handler, which calls PointListUpdate again.
            CbxSeriesFirst.SelectedIndex = -1
            CbxSeriesSecond.SelectedIndex = -1
            CbxIndex.SelectedIndex = -1
            CbxIndex.Items.Remove(item)
        Catch ex As Exception
            Log.Error(ex, "Error during BtnDelete_Click")
        End Try

        Log.InfoExtended("END")
    End Sub

    Private Sub BtnLeft_Click(sender As Object, e As EventArgs) Handles BtnLeft.Click
        Log.InfoExtended("BEG")

        Try
            If CbxIndex.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLIndexNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If
            Dim index = ExtractVL_ID(CbxIndex.SelectedItem)

            ' Passes direction -1 for the selected line; BtnRight_Click passes +1 for the same ID.
            VELBENO_ChartsMisc.VELBENO_VarianceLine.Move(-1, index)
        Catch ex As Exception
            Log.Error(ex, "Error during BtnLeft_Click")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub BtnRight_Click(sender As Object, e As EventArgs) Handles BtnRight.Click
        Log.InfoExtended("BEG")

        Try
            If CbxIndex.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLIndexNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If
            Dim index = ExtractVL_ID(CbxIndex.SelectedItem)

            VELBENO_ChartsMisc.VELBENO_VarianceLine.Move(1, index)
        Catch ex As Exception
            Log.Error(ex, "Error during BtnRight_Click")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Re-anchors the selected line: all three pickers must have a selection, then the series
    ''' identifiers are resolved according to the stored chart type.
    ''' </summary>
    Private Sub BtnChangeLocation_Click(sender As Object, e As EventArgs) Handles BtnChangeLocation.Click
        Log.InfoExtended("BEG")

        Try

            If CbxIndex.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLIndexNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            If CbxFirstPoint.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLFirstPointNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            If CbxSecondPoint.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLSecondPointNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            Dim ser1 As Integer
            Dim ser2 As Integer

            ' For LINE and STEP charts the series number is the SeriesDict key whose value equals
            ' the shown combo item; if nothing matches, FirstOrDefault returns the default pair
            ' and the key type's default value is used.
            If ChartNameStored = "LINE" Or ChartNameStored = "STEP" Then

                ser1 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem).Key
                ser2 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem).Key

            ElseIf ChartNameStored = "STACKEDHORSTD" Or ChartNameStored = "STACKEDVERSTD" Then

                ' Stacked standard charts resolve their series through SeriesDict in the same way.
                ser1 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem).Key
                ser2 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem).Key

            Else

                ' Every other chart type uses the combo position itself, so the 0-based place of
                ' an item in the list stands for the series.
                ser1 = CbxSeriesFirst.SelectedIndex
                ser2 = CbxSeriesSecond.SelectedIndex

            End If

            ' Points are passed 1-based: the first entry of a point list (SelectedIndex 0) becomes
            ' point 1.
            VELBENO_ChartsMisc.VELBENO_VarianceLine.ChangePoints(ExtractVL_ID(CbxIndex.SelectedItem), CbxFirstPoint.SelectedIndex + 1, CbxSecondPoint.SelectedIndex + 1, ser1, ser2)


        Catch ex As Exception
            Log.Error(ex, "Error during BtnChangeLocation_Click")
        End Try
        Log.InfoExtended("END")
    End Sub


    ''' <summary>
    ''' Builds the absolute and relative Excel number-format strings from the pane's controls and
    ''' hands both, with their on/off flags and a unit mark, to ChangeLabelFormat.
    ''' </summary>
    Private Sub BtnChangeFormat_Click(sender As Object, e As EventArgs) Handles BtnChangeFormat.Click
        Log.InfoExtended("BEG")

        Dim xlapp As Excel.Application
        xlapp = AddinModule.CurrentInstance.ExcelApp

        Try

            ' Each guard applies only to the mode radio that is checked; a switched-off section
            ' has neither radio checked and passes straight through.
            If RadioPredefinedAbsolute.Checked = True And CbxPredefinedAbsolute.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLabsPredefinedFormatNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            If RadioCustomAbsolute.Checked = True And TxtCustomAbsolute.Text = "" Then
                MsgBox(VELBENO_Language.MsgVLabsCustomFormatNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            If RadioPredefinedRelative.Checked = True And CbxPredefinedRelative.SelectedIndex = -1 Then
                MsgBox(VELBENO_Language.MsgVLrelPredefinedFormatNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            If RadioCustomRelative.Checked = True And TxtCustomRelative.Text = "" Then
                MsgBox(VELBENO_Language.MsgVLrelCustomFormatNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End If

            'starting values
            Dim appKey As String = ""
            Dim absFormatString As String = "+#,##0;-#,##0"
            Dim relFormatString As String = "+#,##0%;-#,##0%"
            Dim relFormatMark As Integer

            If RadioPredefinedAbsolute.Checked = True Then

                ' A counter value of 0–9 becomes a decimal part with that many zeros, e.g. 2 gives
                ' ".00"; any other value leaves appKey unchanged.
                Select Case UDPredefinedAbsolute.Value
                    Case 0
                        appKey = ""
                    Case 1
                        appKey = ".0"
                    Case 2
                        appKey = ".00"
                    Case 3
                        appKey = ".000"
                    Case 4
                        appKey = ".0000"
                    Case 5
                        appKey = ".00000"
                    Case 6
                        appKey = ".000000"
                    Case 7
                        appKey = ".0000000"
                    Case 8
                        appKey = ".00000000"
                    Case 9
                        appKey = ".000000000"
                End Select

                ' Excel format sections are positive;negative, and a backslash marks a literal, so
                ' \k and \M are suffixes only and do not scale the value. Example: index 4 with 2
                ' decimals gives +#,##0.00\k;-#,##0.00\k, so 1234.5 shows as +1,234.50k and -2 as
                ' -2.00k.
                Select Case CbxPredefinedAbsolute.SelectedIndex
                    Case 0
                        absFormatString = "#,##0" & appKey & ";-#,##0" & appKey
                    Case 1
                        absFormatString = "#,##0" & appKey & "\k;-#,##0" & appKey & "\k"
                    Case 2
                        absFormatString = "#,##0" & appKey & "\M;-#,##0" & appKey & "\M"
                    Case 3
                        absFormatString = "+#,##0" & appKey & ";-#,##0" & appKey
                    Case 4
                        absFormatString = "+#,##0" & appKey & "\k;-#,##0" & appKey & "\k"
                    Case 5
                        absFormatString = "+#,##0" & appKey & "\M;-#,##0" & appKey & "\M"
                    Case 6
                        ' Reversed presets put the minus in the positive section and the plus in
                        ' the negative one, whose number Excel shows without its own sign, so 5
                        ' displays as -5 and -5 as +5.
                        absFormatString = "-#,##0" & appKey & ";+#,##0" & appKey
                    Case 7
                        absFormatString = "-#,##0" & appKey & "\k;+#,##0" & appKey & "\k"
                    Case 8
                        absFormatString = "-#,##0" & appKey & "\M;+#,##0" & appKey & "\M"
                    Case 9
                        ' Both sections are unsigned here, so 5 and -5 both display as 5.
                        absFormatString = "#,##0" & appKey & ";#,##0" & appKey
                    Case 10
                        absFormatString = "#,##0" & appKey & "\k;#,##0" & appKey & "\k"
                    Case 11
                        absFormatString = "#,##0" & appKey & "\M;#,##0" & appKey & "\M"
                    Case 12
                        absFormatString = "#,##0" & appKey & "%;-#,##0" & appKey & "%"
                    Case 13
                        absFormatString = "+#,##0" & appKey & "%;-#,##0" & appKey & "%"
                    Case 14
                        absFormatString = "-#,##0" & appKey & "%;+#,##0" & appKey & "%"
                    Case 15
                        absFormatString = "#,##0" & appKey & "%;#,##0" & appKey & "%"
                End Select

            Else
                ' Custom mode passes the text box as typed; when the Absolute section is off its
                ' box was cleared, so an empty string goes along with a False flag.
                absFormatString = TxtCustomAbsolute.Text
            End If


            Select Case CbxPredefinedRelative.SelectedIndex
                Case 4
                    relFormatMark = 0
                Case 5
                    relFormatMark = 1
                Case 6
                    relFormatMark = 2
                Case 7
                    relFormatMark = 3
            End Select


            If RadioPredefinedRelative.Checked = True Then


                ' The relative counter uses the same 0–9 decimal-place mapping.
                Select Case UDPredefinedRelative.Value
                    Case 0
                        appKey = ""
                    Case 1
                        appKey = ".0"
                    Case 2
                        appKey = ".00"
                    Case 3
                        appKey = ".000"
                    Case 4
                        appKey = ".0000"
                    Case 5
                        appKey = ".00000"
                    Case 6
                        appKey = ".000000"
                    Case 7
                        appKey = ".0000000"
                    Case 8
                        appKey = ".00000000"
                    Case 9
                        appKey = ".000000000"
                End Select

                Select Case CbxPredefinedRelative.SelectedIndex
                    Case 0
                        relFormatString = "+#,##0" & appKey & "%;-#,##0" & appKey & "%"
                    Case 1
                        ' The "without sign" presets drop the % symbol, so the value is shown
                        ' unscaled, unlike case 0, where % multiplies it by 100.
                        relFormatString = "+#,##0" & appKey & ";-#,##0" & appKey & ""
                    Case 2
                        ' \p\p and \b\p\s are literal pp and bps suffixes; the number itself is
                        ' not converted.
                        relFormatString = "+#,##0" & appKey & "\p\p;-#,##0" & appKey & "\p\p"
                    Case 3
                        relFormatString = "+#,##0" & appKey & "\b\p\s;-#,##0" & appKey & "\b\p\s"
                    Case 4
                        relFormatString = "-#,##0" & appKey & "%;+#,##0" & appKey & "%"
                    Case 5
                        relFormatString = "-#,##0" & appKey & ";+#,##0" & appKey & ""
                    Case 6
                        relFormatString = "-#,##0" & appKey & "\p\p;+#,##0" & appKey & "\p\p"
                    Case 7
                        relFormatString = "-#,##0" & appKey & "\b\p\s;+#,##0" & appKey & "\b\p\s"
                End Select

                ' relFormatMark identifies the unit kind regardless of sign order: indices 0–3
                ' keep their value and 4–7 fold onto 0–3, so 6 (-10pp) gives 2, the same as 2
                ' (+10pp).
                relFormatMark = CbxPredefinedRelative.SelectedIndex

                Select Case CbxPredefinedRelative.SelectedIndex
                    Case 4
                        relFormatMark = 0
                    Case 5
                        relFormatMark = 1
                    Case 6
                        relFormatMark = 2
                    Case 7
                        relFormatMark = 3
                End Select

            Else
                ' Custom relative formats always report mark 0.
                relFormatMark = 0
                relFormatString = TxtCustomRelative.Text
            End If

            VELBENO_ChartsMisc.VELBENO_VarianceLine.ChangeLabelFormat(
                ExtractVL_ID(CbxIndex.SelectedItem),
                CheckAbsolute.Checked,
                absFormatString,
                CheckRelative.Checked,
                relFormatString,
                relFormatMark
            )

        Catch ex As Exception
            Log.Error(ex, "Error during BtnChangeFormat_Click")
        End Try
        Log.InfoExtended("END")

    End Sub

    ''' <summary>
    ''' Swallowing every key press keeps these combo boxes selection-only, so SelectedIndex stays
    ''' inside the item lists that the handlers map by position.
    ''' </summary>
    Private Sub CbxIndex_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxIndex.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxFirstPoint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFirstPoint.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxSecondPoint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxSecondPoint.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The preset lists are locked the same way, since BtnChangeFormat decodes their indices
    ''' directly.
    ''' </summary>
    Private Sub CbxPredefinedAbsolute_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxPredefinedAbsolute.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxPredefinedRelative_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxPredefinedRelative.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Checking one of the three clears the other two; the cleared buttons' handlers then run but
    ''' do nothing because their Checked is False, so no feedback loop forms.
    ''' </summary>
    Private Sub RadioIncreaseGood_CheckedChanged(sender As Object, e As EventArgs) Handles RadioIncreaseGood.CheckedChanged
        Try
            If RadioIncreaseGood.Checked = True Then
                RadioIncreaseBad.Checked = False
                RadioIncreaseNeutral.Checked = False
            End If
        Catch Ex As Exception
            Log.Error(Ex, "Error during RadioIncreaseGood_CheckedChanged")
        End Try
    End Sub

    Private Sub RadioIncreaseBad_CheckedChanged(sender As Object, e As EventArgs) Handles RadioIncreaseBad.CheckedChanged
        Try
            If RadioIncreaseBad.Checked = True Then
                RadioIncreaseGood.Checked = False
                RadioIncreaseNeutral.Checked = False
            End If
        Catch Ex As Exception
            Log.Error(Ex, "Error during RadioIncreaseBad_CheckedChanged")
        End Try
    End Sub

    Private Sub RadioIncreaseNeutral_CheckedChanged(sender As Object, e As EventArgs) Handles RadioIncreaseNeutral.CheckedChanged
        Try
            If RadioIncreaseNeutral.Checked = True Then
                RadioIncreaseBad.Checked = False
                RadioIncreaseGood.Checked = False
            End If
        Catch Ex As Exception
            Log.Error(Ex, "Error during RadioIncreaseNeutral_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' lineColor starts as GOOD and later checks override earlier ones; since the radios are
    ''' exclusive at most one matches, and with none checked GOOD is sent.
    ''' </summary>
    Private Sub BtnUpdateLineColor_Click(sender As Object, e As EventArgs) Handles BtnUpdateLineColor.Click
        Log.InfoExtended("BEG")

        Try

            Dim lineColor As String = "GOOD"

            If RadioIncreaseGood.Checked Then
                lineColor = "GOOD"
            End If

            If RadioIncreaseBad.Checked Then
                lineColor = "BAD"
            End If

            If RadioIncreaseNeutral.Checked Then
                lineColor = "NEUTRAL"
            End If

            Dim ser = ExtractVL_ID(CbxIndex.SelectedItem)


            VELBENO_ChartsMisc.VELBENO_VarianceLine.ChangeLineFormat(lineColor, ser)
        Catch ex As Exception
            Log.Error(ex, "Error during BtnUpdateLineColor_Click")
        End Try
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' The label handlers pass the line ID and a keyword to VELBENO_Labels: INC or DEC here, and
    ''' LEFT or DOWN in the move handlers below.
    ''' </summary>
    Private Sub BtnLblIncrease_Click(sender As Object, e As EventArgs) Handles BtnLblIncrease.Click
        Log.InfoExtended("BEG")

        Try
            VELBENO_ChartsMisc.VELBENO_Labels.VL_IncreaseDecrease(ExtractVL_ID(CbxIndex.SelectedItem), "INC")
        Catch ex As Exception
            Log.Error(ex, "Error during BtnLblIncrease_Click")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub BtnLblDecrease_Click(sender As Object, e As EventArgs) Handles BtnLblDecrease.Click
        Log.InfoExtended("BEG")

        Try
            VELBENO_ChartsMisc.VELBENO_Labels.VL_IncreaseDecrease(ExtractVL_ID(CbxIndex.SelectedItem), "DEC")
        Catch ex As Exception
            Log.Error(ex, "Error during BtnLblDecrease_Click")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub BtnLblMoveLeft_Click(sender As Object, e As EventArgs) Handles BtnLblMoveLeft.Click
        Log.InfoExtended("BEG")

        Try
            VELBENO_ChartsMisc.VELBENO_Labels.VL_Move(ExtractVL_ID(CbxIndex.SelectedItem), "LEFT")
        Catch ex As Exception
            Log.Error(ex, "Error during BtnLblMoveLeft_Click")
        End Try
        Log.InfoExtended("END")
    End Sub

    Private Sub BtnLblMoveDown_Click(sender As Object, e As EventArgs) Handles BtnLblMoveDown.Click
        Log.InfoExtended("BEG")

        Try
            VELBENO_ChartsMisc.VELBENO_Labels.VL_Move(ExtractVL_ID(CbxIndex.SelectedItem), "DOWN")
        Catch ex As Exception
            Log.Error(ex, "Error during BtnLblMoveDown_Click")
        End Try
        Log.InfoExtended("END")
    End Sub

End Class
