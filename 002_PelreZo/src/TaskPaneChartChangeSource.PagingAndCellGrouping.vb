Imports System.Data.OleDb
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

#Region "States"

    ''' <summary>
    ''' Steps back to the nearest lower standard line panel that LineList holds, testing LineIndex -
    ''' 1 down to 1 and taking the first match. Example: with LineList {1, 3, 6} and LineIndex 6,
    ''' numbers 5 and 4 are absent and 3 matches. Panel 6 is hidden, panel 3 is shown and LineIndex
    ''' becomes 3. A second click tests 2 and 1 and lands on 1.
    ''' </summary>
    Private Sub BtnLinePrevious_Click(sender As Object, e As EventArgs) Handles BtnLinePrevious.Click
        ' Every step sits in the Try, so a failing panel property is logged by the catch and the
        ' handler returns without raising.
        Try
            Select Case LineIndex
                ' The ElseIf chain below tests 5, 4, 3, 2 and 1 in that order and stops at the
                ' first number present. That order is what makes the step go to the nearest lower
                ' line and not the lowest.
                Case 6
                    ' LineList is searched only for the target number; whether LineIndex itself is
                    ' in LineList is never checked.
                    If LineList.Contains(5) Then
                        ' Only the panel being left is hidden and only the target is shown. Panels
                        ' whose numbers were skipped are left untouched, so they must already be
                        ' hidden for one panel to be visible at a time.
                        PanelStandardLine6.Visible = False
                        ' The target is moved to (0, 35) before it is shown. That way every line
                        ' panel appears in the same place, whichever one is current.
                        PanelStandardLine5.Location = New Point(0, 35)
                        ' Location is set while the panel is still hidden, so it is already in
                        ' place when it becomes visible.
                        PanelStandardLine5.Visible = True
                        ' LineIndex is updated last. If any earlier step throws, the catch logs
                        ' the error and LineIndex keeps the old number.
                        LineIndex = 5

                    ElseIf LineList.Contains(4) Then
                        ' This branch runs only when 5 is missing from LineList. It goes straight
                        ' from panel 6 to panel 4 and keeps the same order: hide, move, show,
                        ' update.
                        PanelStandardLine6.Visible = False
                        PanelStandardLine4.Location = New Point(0, 35)
                        PanelStandardLine4.Visible = True
                        LineIndex = 4

                    ElseIf LineList.Contains(3) Then
                        PanelStandardLine6.Visible = False
                        PanelStandardLine3.Location = New Point(0, 35)
                        PanelStandardLine3.Visible = True
                        LineIndex = 3

                    ElseIf LineList.Contains(2) Then
                        ' Reached when 5, 4 and 3 are all missing, which makes panel 2 the nearest
                        ' lower line.
                        PanelStandardLine6.Visible = False
                        PanelStandardLine2.Location = New Point(0, 35)
                        PanelStandardLine2.Visible = True
                        LineIndex = 2

                    ElseIf LineList.Contains(1) Then
                        PanelStandardLine6.Visible = False
                        PanelStandardLine1.Location = New Point(0, 35)
                        PanelStandardLine1.Visible = True
                        LineIndex = 1
                    End If
                Case 5
                    If LineList.Contains(4) Then
                        PanelStandardLine5.Visible = False
                        PanelStandardLine4.Location = New Point(0, 35)
                        PanelStandardLine4.Visible = True
                        LineIndex = 4
                    ElseIf LineList.Contains(3) Then
                        PanelStandardLine5.Visible = False
                        PanelStandardLine3.Location = New Point(0, 35)
                        PanelStandardLine3.Visible = True
                        LineIndex = 3

                    ElseIf LineList.Contains(2) Then
                        PanelStandardLine5.Visible = False
                        PanelStandardLine2.Location = New Point(0, 35)
                        PanelStandardLine2.Visible = True
                        LineIndex = 2

                    ElseIf LineList.Contains(1) Then
                        PanelStandardLine5.Visible = False
                        PanelStandardLine1.Location = New Point(0, 35)
                        PanelStandardLine1.Visible = True
                        LineIndex = 1
                    End If
                Case 4
                    If LineList.Contains(3) Then
                        PanelStandardLine4.Visible = False
                        PanelStandardLine3.Location = New Point(0, 35)
                        PanelStandardLine3.Visible = True
                        LineIndex = 3

                    ElseIf LineList.Contains(2) Then
                        PanelStandardLine4.Visible = False
                        PanelStandardLine2.Location = New Point(0, 35)
                        PanelStandardLine2.Visible = True
                        LineIndex = 2

                    ElseIf LineList.Contains(1) Then
                        PanelStandardLine4.Visible = False
                        PanelStandardLine1.Location = New Point(0, 35)
                        PanelStandardLine1.Visible = True
                        LineIndex = 1
                    End If
                Case 3
                    If LineList.Contains(2) Then
                        PanelStandardLine3.Visible = False
                        PanelStandardLine2.Location = New Point(0, 35)
                        PanelStandardLine2.Visible = True
                        LineIndex = 2

                    ElseIf LineList.Contains(1) Then
                        PanelStandardLine3.Visible = False
                        PanelStandardLine1.Location = New Point(0, 35)
                        PanelStandardLine1.Visible = True
                        LineIndex = 1
                    End If
                Case 2
                    If LineList.Contains(1) Then
                        PanelStandardLine2.Visible = False
                        PanelStandardLine1.Location = New Point(0, 35)
                        PanelStandardLine1.Visible = True
                        LineIndex = 1
                    End If
            End Select
        Catch ex As Exception
            ' Handle exception and log
            Log.Error(ex, "Error in BtnLinePrevious_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Steps forward to the nearest higher standard line panel in LineList, testing LineIndex + 1
    ''' up to 6 and taking the first match. Example: with LineList {1, 2, 5} and LineIndex 2,
    ''' numbers 3 and 4 are absent. Panel 2 is hidden, panel 5 is shown at (0, 35) and LineIndex
    ''' becomes 5. It keeps the same hide, place, show, update order as BtnLinePrevious.
    ''' </summary>
    Private Sub BtnLineNext_Click(sender As Object, e As EventArgs) Handles BtnLineNext.Click
        Try
            Select Case LineIndex
                Case 1
                    If LineList.Contains(2) Then
                        PanelStandardLine1.Visible = False
                        PanelStandardLine2.Location = New Point(0, 35)
                        PanelStandardLine2.Visible = True
                        LineIndex = 2
                    ElseIf LineList.Contains(3) Then
                        PanelStandardLine1.Visible = False
                        PanelStandardLine3.Location = New Point(0, 35)
                        PanelStandardLine3.Visible = True
                        LineIndex = 3
                    ElseIf LineList.Contains(4) Then
                        PanelStandardLine1.Visible = False
                        PanelStandardLine4.Location = New Point(0, 35)
                        PanelStandardLine4.Visible = True
                        LineIndex = 4
                    ElseIf LineList.Contains(5) Then
                        PanelStandardLine1.Visible = False
                        PanelStandardLine5.Location = New Point(0, 35)
                        PanelStandardLine5.Visible = True
                        LineIndex = 5
                    ElseIf LineList.Contains(6) Then
                        PanelStandardLine1.Visible = False
                        PanelStandardLine6.Location = New Point(0, 35)
                        PanelStandardLine6.Visible = True
                        LineIndex = 6
                    End If
                Case 2

                    If LineList.Contains(3) Then
                        PanelStandardLine2.Visible = False
                        PanelStandardLine3.Location = New Point(0, 35)
                        PanelStandardLine3.Visible = True
                        LineIndex = 3

                    ElseIf LineList.Contains(4) Then
                        PanelStandardLine2.Visible = False
                        PanelStandardLine4.Location = New Point(0, 35)
                        PanelStandardLine4.Visible = True
                        LineIndex = 4
                    ElseIf LineList.Contains(5) Then
                        PanelStandardLine2.Visible = False
                        PanelStandardLine5.Location = New Point(0, 35)
                        PanelStandardLine5.Visible = True
                        LineIndex = 5
                    ElseIf LineList.Contains(6) Then
                        PanelStandardLine2.Visible = False
                        PanelStandardLine6.Location = New Point(0, 35)
                        PanelStandardLine6.Visible = True
                        LineIndex = 6
                    End If
                Case 3
                    If LineList.Contains(4) Then
                        PanelStandardLine3.Visible = False
                        PanelStandardLine4.Location = New Point(0, 35)
                        PanelStandardLine4.Visible = True
                        LineIndex = 4
                    ElseIf LineList.Contains(5) Then
                        PanelStandardLine3.Visible = False
                        PanelStandardLine5.Location = New Point(0, 35)
                        PanelStandardLine5.Visible = True
                        LineIndex = 5
                    ElseIf LineList.Contains(6) Then
                        PanelStandardLine3.Visible = False
                        PanelStandardLine6.Location = New Point(0, 35)
                        PanelStandardLine6.Visible = True
                        LineIndex = 6
                    End If
                Case 4
                    If LineList.Contains(5) Then
                        PanelStandardLine4.Visible = False
                        PanelStandardLine5.Location = New Point(0, 35)
                        PanelStandardLine5.Visible = True
                        LineIndex = 5

                    ElseIf LineList.Contains(6) Then
                        PanelStandardLine4.Visible = False
                        PanelStandardLine6.Location = New Point(0, 35)
                        PanelStandardLine6.Visible = True
                        LineIndex = 6
                    End If
                Case 5

                    If LineList.Contains(6) Then
                        PanelStandardLine5.Visible = False
                        PanelStandardLine6.Location = New Point(0, 35)
                        PanelStandardLine6.Visible = True
                        LineIndex = 6
                    End If
            End Select
        Catch ex As Exception
            ' Handle exception and log
            Log.Error(ex, "Error in BtnLineNext_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Same search over LayerList with numbers 1 to 8, moving down to the nearest lower listed
    ''' layer. Layer 1 has no case. Example: with LayerList {1, 4, 8} and LineIndex 8, the panel
    ''' goes from 8 to 4.
    ''' </summary>
    Private Sub BtnLayerPrevious_Click(sender As Object, e As EventArgs) Handles BtnLayerPrevious.Click
        ' Errors are caught and logged as in the line handlers. LineIndex is set only after the
        ' target panel has been shown, so a failure leaves the old number in place.
        Try
            ' The layer buttons read and set the same LineIndex field as the line buttons. While
            ' these buttons run, its value is taken as a layer number from 1 to 8.
            Select Case LineIndex
                ' From layer 8 the chain tests 7 down to 1, seven candidates in all, and stops at
                ' the first one LayerList holds.
                Case 8
                    If LayerList.Contains(7) Then
                        PanelStandardLayer8.Visible = False
                        PanelStandardLayer7.Location = New Point(0, 35)
                        PanelStandardLayer7.Visible = True
                        LineIndex = 7

                    ElseIf LayerList.Contains(6) Then
                        PanelStandardLayer8.Visible = False
                        PanelStandardLayer6.Location = New Point(0, 35)
                        PanelStandardLayer6.Visible = True
                        LineIndex = 6

                    ElseIf LayerList.Contains(5) Then
                        PanelStandardLayer8.Visible = False
                        PanelStandardLayer5.Location = New Point(0, 35)
                        PanelStandardLayer5.Visible = True
                        LineIndex = 5

                    ElseIf LayerList.Contains(4) Then
                        PanelStandardLayer8.Visible = False
                        PanelStandardLayer4.Location = New Point(0, 35)
                        PanelStandardLayer4.Visible = True
                        LineIndex = 4

                    ElseIf LayerList.Contains(3) Then
                        PanelStandardLayer8.Visible = False
                        PanelStandardLayer3.Location = New Point(0, 35)
                        PanelStandardLayer3.Visible = True
                        LineIndex = 3

                    ElseIf LayerList.Contains(2) Then
                        PanelStandardLayer8.Visible = False
                        PanelStandardLayer2.Location = New Point(0, 35)
                        PanelStandardLayer2.Visible = True
                        LineIndex = 2

                    ElseIf LayerList.Contains(1) Then
                        ' Layer 1 is reached from layer 8 only when LayerList holds none of 2 to
                        ' 7. If 1 is missing as well, panel 8 stays visible.
                        PanelStandardLayer8.Visible = False
                        PanelStandardLayer1.Location = New Point(0, 35)
                        PanelStandardLayer1.Visible = True
                        LineIndex = 1
                    End If

                ' From layer 7 the candidates are 6 down to 1. Example: LayerList {2, 7} finds 6
                ' to 3 missing and moves to 2.
                Case 7
                    If LayerList.Contains(6) Then
                        PanelStandardLayer7.Visible = False
                        PanelStandardLayer6.Location = New Point(0, 35)
                        PanelStandardLayer6.Visible = True
                        LineIndex = 6

                    ElseIf LayerList.Contains(5) Then
                        PanelStandardLayer7.Visible = False
                        PanelStandardLayer5.Location = New Point(0, 35)
                        PanelStandardLayer5.Visible = True
                        LineIndex = 5

                    ElseIf LayerList.Contains(4) Then
                        PanelStandardLayer7.Visible = False
                        PanelStandardLayer4.Location = New Point(0, 35)
                        PanelStandardLayer4.Visible = True
                        LineIndex = 4

                    ElseIf LayerList.Contains(3) Then
                        PanelStandardLayer7.Visible = False
                        PanelStandardLayer3.Location = New Point(0, 35)
                        PanelStandardLayer3.Visible = True
                        LineIndex = 3

                    ElseIf LayerList.Contains(2) Then
                        PanelStandardLayer7.Visible = False
                        PanelStandardLayer2.Location = New Point(0, 35)
                        PanelStandardLayer2.Visible = True
                        LineIndex = 2

                    ElseIf LayerList.Contains(1) Then
                        PanelStandardLayer7.Visible = False
                        PanelStandardLayer1.Location = New Point(0, 35)
                        PanelStandardLayer1.Visible = True
                        LineIndex = 1
                    End If
                ' From layer 6 the search covers 5 down to 1.
                Case 6
                    If LayerList.Contains(5) Then
                        PanelStandardLayer6.Visible = False
                        PanelStandardLayer5.Location = New Point(0, 35)
                        PanelStandardLayer5.Visible = True
                        LineIndex = 5

                    ElseIf LayerList.Contains(4) Then
                        PanelStandardLayer6.Visible = False
                        PanelStandardLayer4.Location = New Point(0, 35)
                        PanelStandardLayer4.Visible = True
                        LineIndex = 4

                    ElseIf LayerList.Contains(3) Then
                        PanelStandardLayer6.Visible = False
                        PanelStandardLayer3.Location = New Point(0, 35)
                        PanelStandardLayer3.Visible = True
                        LineIndex = 3

                    ElseIf LayerList.Contains(2) Then
                        PanelStandardLayer6.Visible = False
                        PanelStandardLayer2.Location = New Point(0, 35)
                        PanelStandardLayer2.Visible = True
                        LineIndex = 2

                    ElseIf LayerList.Contains(1) Then
                        PanelStandardLayer6.Visible = False
                        PanelStandardLayer1.Location = New Point(0, 35)
                        PanelStandardLayer1.Visible = True
                        LineIndex = 1
                    End If
                ' From layer 5 the search covers 4 down to 1.
                Case 5
                    If LayerList.Contains(4) Then
                        PanelStandardLayer5.Visible = False
                        PanelStandardLayer4.Location = New Point(0, 35)
                        PanelStandardLayer4.Visible = True
                        LineIndex = 4

                    ElseIf LayerList.Contains(3) Then
                        PanelStandardLayer5.Visible = False
                        PanelStandardLayer3.Location = New Point(0, 35)
                        PanelStandardLayer3.Visible = True
                        LineIndex = 3

                    ElseIf LayerList.Contains(2) Then
                        PanelStandardLayer5.Visible = False
                        PanelStandardLayer2.Location = New Point(0, 35)
                        PanelStandardLayer2.Visible = True
                        LineIndex = 2

                    ElseIf LayerList.Contains(1) Then
                        PanelStandardLayer5.Visible = False
                        PanelStandardLayer1.Location = New Point(0, 35)
                        PanelStandardLayer1.Visible = True
                        LineIndex = 1
                    End If
                ' From layer 4 the candidates are 3, 2 and 1.
                Case 4
                    If LayerList.Contains(3) Then
                        PanelStandardLayer4.Visible = False
                        PanelStandardLayer3.Location = New Point(0, 35)
                        PanelStandardLayer3.Visible = True
                        LineIndex = 3

                    ElseIf LayerList.Contains(2) Then
                        PanelStandardLayer4.Visible = False
                        PanelStandardLayer2.Location = New Point(0, 35)
                        PanelStandardLayer2.Visible = True
                        LineIndex = 2

                    ElseIf LayerList.Contains(1) Then
                        PanelStandardLayer4.Visible = False
                        PanelStandardLayer1.Location = New Point(0, 35)
                        PanelStandardLayer1.Visible = True
                        LineIndex = 1
                    End If
                ' From layer 3 only 2 and 1 remain.
                Case 3
                    If LayerList.Contains(2) Then
                        PanelStandardLayer3.Visible = False
                        PanelStandardLayer2.Location = New Point(0, 35)
                        PanelStandardLayer2.Visible = True
                        LineIndex = 2

                    ElseIf LayerList.Contains(1) Then
                        PanelStandardLayer3.Visible = False
                        PanelStandardLayer1.Location = New Point(0, 35)
                        PanelStandardLayer1.Visible = True
                        LineIndex = 1
                    End If
                ' Layer 2 can only step back to layer 1. If 1 is not listed, layer 2 stays
                ' current.
                Case 2
                    If LayerList.Contains(1) Then
                        PanelStandardLayer2.Visible = False
                        PanelStandardLayer1.Location = New Point(0, 35)
                        PanelStandardLayer1.Visible = True
                        LineIndex = 1
                    End If
            End Select
        Catch ex As Exception
            ' Handle exception and log
            Log.Error(ex, "Error in BtnLayerPrevious_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Steps up to the nearest higher number in LayerList, up to 8. Layer 8 has no case, so Next
    ''' does nothing there.
    ''' </summary>
    Private Sub BtnLayerNext_Click(sender As Object, e As EventArgs) Handles BtnLayerNext.Click
        ' A failure in any panel step is logged by the catch. LineIndex is then left at its old
        ' value, because it is the last thing each branch sets.
        Try
            ' Cases 1 to 7 search upward from LineIndex + 1 to 8. Any LineIndex outside 1 to 7
            ' matches nothing, so the click is ignored.
            Select Case LineIndex
                ' From layer 1 with LayerList {1, 3, 8}, 2 is absent and 3 matches, so LineIndex
                ' becomes 3. A second Next tests 4 to 7, finds none, and lands on 8.
                Case 1
                    If LayerList.Contains(2) Then

                        PanelStandardLayer1.Visible = False
                        PanelStandardLayer2.Location = New Point(0, 35)
                        PanelStandardLayer2.Visible = True
                        LineIndex = 2

                    ElseIf LayerList.Contains(3) Then
                        PanelStandardLayer1.Visible = False
                        PanelStandardLayer3.Location = New Point(0, 35)
                        PanelStandardLayer3.Visible = True
                        LineIndex = 3

                    ElseIf LayerList.Contains(4) Then
                        PanelStandardLayer1.Visible = False
                        PanelStandardLayer4.Location = New Point(0, 35)
                        PanelStandardLayer4.Visible = True
                        LineIndex = 4

                    ElseIf LayerList.Contains(5) Then
                        PanelStandardLayer1.Visible = False
                        PanelStandardLayer5.Location = New Point(0, 35)
                        PanelStandardLayer5.Visible = True
                        LineIndex = 5

                    ElseIf LayerList.Contains(6) Then
                        PanelStandardLayer1.Visible = False
                        PanelStandardLayer6.Location = New Point(0, 35)
                        PanelStandardLayer6.Visible = True
                        LineIndex = 6

                    ElseIf LayerList.Contains(7) Then
                        PanelStandardLayer1.Visible = False
                        PanelStandardLayer7.Location = New Point(0, 35)
                        PanelStandardLayer7.Visible = True
                        LineIndex = 7

                    ElseIf LayerList.Contains(8) Then
                        PanelStandardLayer1.Visible = False
                        PanelStandardLayer8.Location = New Point(0, 35)
                        PanelStandardLayer8.Visible = True
                        LineIndex = 8
                    End If
                ' From layer 2 the candidates are 3 to 8, tested in rising order.
                Case 2
                    If LayerList.Contains(3) Then
                        PanelStandardLayer2.Visible = False
                        PanelStandardLayer3.Location = New Point(0, 35)
                        PanelStandardLayer3.Visible = True
                        LineIndex = 3
                    ElseIf LayerList.Contains(4) Then
                        PanelStandardLayer2.Visible = False
                        PanelStandardLayer4.Location = New Point(0, 35)
                        PanelStandardLayer4.Visible = True
                        LineIndex = 4
                    ElseIf LayerList.Contains(5) Then
                        PanelStandardLayer2.Visible = False
                        PanelStandardLayer5.Location = New Point(0, 35)
                        PanelStandardLayer5.Visible = True
                        LineIndex = 5

                    ElseIf LayerList.Contains(6) Then

                        PanelStandardLayer2.Visible = False
                        PanelStandardLayer6.Location = New Point(0, 35)
                        PanelStandardLayer6.Visible = True
                        LineIndex = 6

                    ElseIf LayerList.Contains(7) Then
                        PanelStandardLayer2.Visible = False
                        PanelStandardLayer7.Location = New Point(0, 35)
                        PanelStandardLayer7.Visible = True
                        LineIndex = 7

                    ElseIf LayerList.Contains(8) Then
                        PanelStandardLayer2.Visible = False
                        PanelStandardLayer8.Location = New Point(0, 35)
                        PanelStandardLayer8.Visible = True
                        LineIndex = 8
                    End If
                ' From layer 3 the candidates are 4 to 8.
                Case 3
                    If LayerList.Contains(4) Then
                        PanelStandardLayer3.Visible = False
                        PanelStandardLayer4.Location = New Point(0, 35)
                        PanelStandardLayer4.Visible = True
                        LineIndex = 4
                    ElseIf LayerList.Contains(5) Then
                        PanelStandardLayer3.Visible = False
                        PanelStandardLayer5.Location = New Point(0, 35)
                        PanelStandardLayer5.Visible = True
                        LineIndex = 5

                    ElseIf LayerList.Contains(6) Then

                        PanelStandardLayer3.Visible = False
                        PanelStandardLayer6.Location = New Point(0, 35)
                        PanelStandardLayer6.Visible = True
                        LineIndex = 6

                    ElseIf LayerList.Contains(7) Then
                        PanelStandardLayer3.Visible = False
                        PanelStandardLayer7.Location = New Point(0, 35)
                        PanelStandardLayer7.Visible = True
                        LineIndex = 7

                    ElseIf LayerList.Contains(8) Then
                        PanelStandardLayer3.Visible = False
                        PanelStandardLayer8.Location = New Point(0, 35)
                        PanelStandardLayer8.Visible = True
                        LineIndex = 8
                    End If
                ' From layer 4 the candidates are 5 to 8.
                Case 4
                    If LayerList.Contains(5) Then
                        PanelStandardLayer4.Visible = False
                        PanelStandardLayer5.Location = New Point(0, 35)
                        PanelStandardLayer5.Visible = True
                        LineIndex = 5
                    ElseIf LayerList.Contains(6) Then
                        PanelStandardLayer4.Visible = False
                        PanelStandardLayer6.Location = New Point(0, 35)
                        PanelStandardLayer6.Visible = True
                        LineIndex = 6

                    ElseIf LayerList.Contains(7) Then
                        PanelStandardLayer4.Visible = False
                        PanelStandardLayer7.Location = New Point(0, 35)
                        PanelStandardLayer7.Visible = True
                        LineIndex = 7

                    ElseIf LayerList.Contains(8) Then
                        PanelStandardLayer4.Visible = False
                        PanelStandardLayer8.Location = New Point(0, 35)
                        PanelStandardLayer8.Visible = True
                        LineIndex = 8
                    End If
                ' From layer 5 the candidates are 6, 7 and 8.
                Case 5

                    If LayerList.Contains(6) Then
                        PanelStandardLayer5.Visible = False
                        PanelStandardLayer6.Location = New Point(0, 35)
                        PanelStandardLayer6.Visible = True
                        LineIndex = 6

                    ElseIf LayerList.Contains(7) Then
                        PanelStandardLayer5.Visible = False
                        PanelStandardLayer7.Location = New Point(0, 35)
                        PanelStandardLayer7.Visible = True
                        LineIndex = 7

                    ElseIf LayerList.Contains(8) Then
                        PanelStandardLayer5.Visible = False
                        PanelStandardLayer8.Location = New Point(0, 35)
                        PanelStandardLayer8.Visible = True
                        LineIndex = 8
                    End If
                ' From layer 6 only 7 and 8 are higher.
                Case 6
                    If LayerList.Contains(7) Then
                        PanelStandardLayer6.Visible = False
                        PanelStandardLayer7.Location = New Point(0, 35)
                        PanelStandardLayer7.Visible = True
                        LineIndex = 7

                    ElseIf LayerList.Contains(8) Then
                        PanelStandardLayer6.Visible = False
                        PanelStandardLayer8.Location = New Point(0, 35)
                        PanelStandardLayer8.Visible = True
                        LineIndex = 8
                    End If

                Case 7

                    ' Layer 7 has a single candidate. Without 8 in LayerList, Next stays on layer
                    ' 7.
                    If LayerList.Contains(8) Then
                        PanelStandardLayer7.Visible = False
                        PanelStandardLayer8.Location = New Point(0, 35)
                        PanelStandardLayer8.Visible = True
                        LineIndex = 8
                    End If
            End Select
        Catch ex As Exception
            ' Handle exception and log
            Log.Error(ex, "Error in BtnLayerNext_Click event")
        End Try
    End Sub

#End Region


#Region "Functions"

    ''' <summary>
    ''' Returns runs of neighbouring cells, with each run in sorted order. An empty input gives an
    ''' empty result. Only absolute references of the form Sheet!$COL$ROW with an upper-case column
    ''' are kept; any other entry is dropped without being logged. If an exception occurs, the
    ''' groups finished so far are returned.
    ''' </summary>
    Public Function GroupAdjacentCells(cellList As List(Of String)) As List(Of List(Of String))
        ' result is created outside the Try, so the Return at the end has a list to hand back even
        ' when parsing or grouping stops with an exception.
        Dim result As New List(Of List(Of String))()

        Try
            ' Parse and sort the cells by sheet, column, and row
            Dim parsedCells As New List(Of (Sheet As String, Column As String, Row As Integer))()
            ' The sheet part may contain anything except "!", including spaces and quotes. A
            ' reference such as A1 without "$", or a lower-case column, does not match.
            Dim cellRegex As New Regex("^(?<Sheet>[^!]+)!\$(?<Column>[A-Z]+)\$(?<Row>\d+)$")

            ' A Nothing cellList makes For Each throw. The catch logs it and the empty result is
            ' returned.
            For Each cell In cellList
                ' The pattern is anchored at both ends, so the whole string must match. A trailing
                ' space, or a range such as Sheet1!$A$1:$A$2, fails and the entry is skipped.
                Dim match = cellRegex.Match(cell)
                If match.Success Then
                    ' The sheet text is kept exactly as matched. A quoted name keeps its quotes
                    ' and is treated as a different sheet from the same name without them.
                    Dim sheet As String = match.Groups("Sheet").Value
                    Dim column As String = match.Groups("Column").Value
                    ' The \d+ group can hold more digits than Integer allows. Integer.Parse then
                    ' throws, the catch below logs it, and an empty result is returned, because
                    ' nothing has been added to result yet.
                    Dim row As Integer = Integer.Parse(match.Groups("Row").Value)
                    ' Duplicate references are all kept here. The grouping below puts each repeat
                    ' in a group of its own.
                    parsedCells.Add((sheet, column, row))
                End If
            Next

            ' Sort the cells
            parsedCells = parsedCells.OrderBy(Function(c) c.Sheet).ThenBy(Function(c) ColumnToIndex(c.Column)).ThenBy(Function(c) c.Row).ToList()

            ' Group adjacent cells (both vertical and horizontal)
            Dim currentGroup As New List(Of String)()
            ' Nothing marks the first cell, which has no predecessor to compare with.
            Dim lastCell As (Sheet As String, Column As String, Row As Integer)? = Nothing

            ' Each cell is compared only with the one just before it in sorted order. Example on
            ' one sheet: {$A$1, $A$2, $B$2} gives [[A1, A2], [B2]]. B2 follows A2, which is
            ' neither directly above it nor directly to its left. {$A$1, $B$1} gives one group,
            ' and {$A$1, $A$3} gives two.
            For Each cell In parsedCells
                ' lastCell is Nothing only for the first sorted cell. That cell is added without
                ' any comparison, so it always opens the first group.
                If lastCell IsNot Nothing Then
                    ' All the flags below compare the current cell with lastCell alone, never with
                    ' earlier members of the group.
                    Dim sameSheet = (cell.Sheet = lastCell.Value.Sheet)
                    ' The sort also orders columns through ColumnToIndex, so Z (26) comes before
                    ' AA (27). Plain text order would put AA first.
                    Dim sameColumn = (cell.Column = lastCell.Value.Column)
                    ' Rows within one column are sorted, so a gap shows as a difference larger
                    ' than one. Example: rows 4 then 6 give adjacentRow False and split the column
                    ' into two groups.
                    Dim adjacentRow = (cell.Row = lastCell.Value.Row + 1)
                    ' Cells are sorted by column before row, so a cell is tested horizontally only
                    ' against the last cell of the previous column. Example: {$A$1, $A$2, $B$1}
                    ' sorts as A1, A2, B1. B1 is on row 1 and A2 on row 2, so B1 starts a new
                    ' group although it sits right of A1.
                    Dim sameRow = (cell.Row = lastCell.Value.Row)
                    ' Columns are compared as numbers from ColumnToIndex, so a neighbouring column
                    ' means an index exactly one higher. Example: B is 2 and A is 1.
                    Dim adjacentColumn = (ColumnToIndex(cell.Column) = ColumnToIndex(lastCell.Value.Column) + 1)

                    ' AndAlso binds tighter than OrElse. A new group starts when the sheet
                    ' changes, or when the cell is neither directly below the previous one (same
                    ' column, row + 1) nor directly to its right (same row, column + 1). A
                    ' duplicate reference fails both tests, so it starts a new group of its own.
                    If (Not sameSheet OrElse
                    (Not sameColumn OrElse Not adjacentRow) AndAlso
                    (Not sameRow OrElse Not adjacentColumn)) Then
                        ' A copy is added because currentGroup is cleared and reused next. Adding
                        ' the list itself would empty the group just stored.
                        result.Add(New List(Of String)(currentGroup))
                        ' Clear runs after the copy is stored. The stored group keeps its cells,
                        ' and currentGroup is empty for the cell added next.
                        currentGroup.Clear()
                    End If
                End If

                ' The reference is rebuilt from the parsed parts, so the row loses any leading
                ' zeros. Example: "$A$01" comes back as "$A$1".
                currentGroup.Add($"{cell.Sheet}!${cell.Column}${cell.Row}")
                ' lastCell is updated for every cell, including one that has just opened a new
                ' group, so the next cell is always compared with its direct predecessor.
                lastCell = cell
            Next

            ' This guard keeps an empty input from adding one empty group. The last group can be
            ' added without copying because currentGroup is not used again.
            If currentGroup.Count > 0 Then
                ' Every inner list holds at least one reference. A group is copied out only after
                ' lastCell has been added to it, and this last add is guarded by the Count check.
                result.Add(currentGroup)
            End If
        Catch ex As Exception
            ' Handle exception and log
            Log.Error(ex, "Error in GroupAdjacentCells function")
        End Try

        ' Groups come out in sorted order, by the sheet, column and row of their first cell, and
        ' not in the order of cellList.
        Return result
    End Function

    ''' <summary>
    ''' Converts column letters to a 1-based number, reading the letters as base 26 with A = 1.
    ''' Examples: "A" = 1, "Z" = 26, "AA" = 1*26 + 1 = 27, "AB" = 28. An empty string gives 0.
    ''' </summary>
    Public Function ColumnToIndex(column As String) As Integer
        ' index starts at 0 and each letter is folded in, so an empty string skips the loop and
        ' returns 0 without logging.
        Dim index As Integer = 0
        ' A Nothing column makes For Each throw. The exception is logged and 0 is returned.
        Try
            ' Each letter shifts the value one base-26 place. For "AB": 0 * 26 + 1 = 1, then 1 *
            ' 26 + 2 = 28.
            For Each c In column
                ' Asc(c) - 64 maps only "A" to "Z" onto 1 to 26. Other characters give values
                ' outside that range. A very long column overflows Integer; the exception is
                ' logged, and the partial value built so far is returned.
                index = index * 26 + (Asc(c) - 64)
            Next
        Catch ex As Exception
            ' Handle exception and log
            Log.Error(ex, "Error in ColumnToIndex function")
        End Try

        ' Within GroupAdjacentCells the columns always come from the [A-Z]+ regex group. There the
        ' result is used only for sorting and for the plus-one adjacency test.
        Return index
    End Function

#End Region


End Class
