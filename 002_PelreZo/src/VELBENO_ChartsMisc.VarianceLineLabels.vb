' Resizes or moves the data labels of one vertical-line label series in the chart currently
' selected in Excel. VL_IncreaseDecrease changes each label's font size by one point, and VL_Move
' shifts each label by one point. Both take the same path. They resolve the chart from a selected
' ChartArea or PlotArea, cut a name stem out of the chart's first shape name, and pick the series
' whose formula contains that stem plus "_VL", the ID and "_LAB_POS". They then walk that series'
' labels. Errors on a single label are swallowed so the others still change, and every COM
' reference is released in a Finally block.
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.PowerPoint
Imports ObroVik.MSO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Linq
Imports NLog
Imports System.Deployment.Application

Partial Public Class VELBENO_ChartsMisc

#Region "Vertical Line functions"

    Partial Public Class VELBENO_Labels

        ''' <summary>
        ''' Formatting "INC" adds one point to each label's font size and "DEC" takes one away.
        ''' "DEFAULT", or any other value, still visits and releases every label but leaves it
        ''' unchanged. Nothing happens unless the selection is a ChartArea or a PlotArea.
        ''' </summary>
        Public Shared Sub VL_IncreaseDecrease(ID As Integer, Formatting As String)
            Dim oApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oSelection As Object
            Dim oAr As Excel.PlotArea
            Dim oAr2 As Excel.ChartArea
            Dim oShapes As Excel.Shapes
            Dim oShape As Excel.Shape
            Dim oChart As Excel.Chart
            Dim oSers As Excel.SeriesCollection
            Dim oSer As Excel.Series
            Dim oSer2 As Excel.Series
            Dim oDLs As Excel.DataLabels
            Dim oDL As Excel.DataLabel

            Try

                ' The selection is read only once, and TypeName returns its COM class name, which
                ' decides the branch below.
                oSelection = oApp.Selection

                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then
                    If TypeName(oSelection) = "ChartArea" Then
                        oAr2 = oSelection
                        ' For both a ChartArea and a PlotArea the Parent is the Chart, so either
                        ' branch leaves oChart set.
                        oChart = oAr2.Parent
                    Else
                        oAr = oSelection
                        oChart = oAr.Parent
                    End If

                    oShapes = oChart.Shapes
                    oSers = oChart.SeriesCollection

                    ' Only the first shape of the chart is read, and the naming pattern is
                    ' expected on it.
                    If Not (oShapes.Item(1) Is Nothing) Then
                        oShape = oShapes.Item(1)
                        'Parse chart name
                        'Set ShapeName to unique values as in VELBENO_ChartsMisc.VELBENO_Labels.VL_Create using getchartname (CodeNameTX_VL & "#" & CStr(NewID) & "_" & oSelSer.Count)
                        'for supporting scatter chart names (InfoChart, DashBoard charts type 3,4,6,7,8,9)
                        Dim ShapeName As String = oShape.Name
                        'get Violet Line ID
                        Dim StartNDX As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                        ' StartNDX is the zero-based position of the second "_" and EndNDX that of
                        ' the first "#". For a name such as "Cht_Rev_4#1_3" these are 7 and 9.
                        Dim EndNDX As Integer = oShape.Name.IndexOf("#")
                        ' The length counts the characters strictly between the second underscore
                        ' and "#". In the example that is 9 - 7 - 1 = 1.
                        Dim lenght As Integer = EndNDX - StartNDX - 1
                        ' Mid is one-based, so StartNDX + 2 points to the first character after
                        ' the second underscore. In the example this gives "4".
                        Dim currVioletLineID As String = Mid(oShape.Name, StartNDX + 2, lenght)
                        'Get SerCount on the Group
                        Dim idx = EndNDX + 2
                        ' Left(name, EndNDX + 2) ends one character past "#", and Right takes that
                        ' single character. In the example this gives "1", and a multi-character
                        ' value after "#" would be cut to its first character.
                        Dim SerCountStr As String = Right(Left(oShape.Name, idx), 1)
                        'Remove SERCOUNT from names for comparison
                        Dim oShapeNameContains As String = Replace(Left(oShape.Name, EndNDX), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        'The original names for series and their data labels were generated including SeriesCount.
                        'This would break the code if the change of SeriesCount happened. The code is safe now, the issue will be fixed in later versions

                        'Make sure to check all series in case threre are series with different name length
                        For i As Integer = oSers.Count To 1 Step -1
                            ' The loop runs from the last series to the first. With ID 2 the
                            ' searched text is stem & "_VL2_LAB_POS", which does not match
                            ' "_VL12_LAB_POS".
                            oSer = oSers.Item(i)
                            If oSer.Formula.Contains(oShapeNameContains & "_VL" & ID & "_LAB_POS") Then
                                ' When several series match, each new match releases the one held
                                ' before. The lowest-index match is the one that remains in oSer2.
                                If Not IsNothing(oSer2) Then Release(oSer2)
                                oSer2 = oSer
                            Else
                                ' Non-matching series are released at once, so only one series
                                ' reference is held after the loop.
                                Release(oSer)
                            End If
                            ' Clearing oSer keeps the Finally block from releasing a series that
                            ' is now held in oSer2 or was already released.
                            oSer = Nothing
                        Next i

                        ' If no series matches, or the match has no labels, the routine ends
                        ' quietly with nothing logged.
                        If Not IsNothing(oSer2) Then
                            If oSer2.HasDataLabels Then
                                oDLs = oSer2.DataLabels
                                For i = 1 To oDLs.Count
                                    ' Labels are fetched by one-based index, one at a time, so
                                    ' only one label reference is live at any moment.
                                    oDL = oDLs.Item(i)

                                    Select Case Formatting
                                        Case "INC"
                                            ' Each size change has its own Try, so a label that
                                            ' refuses the change does not stop the rest of the
                                            ' loop.
                                            Try
                                                With oDL.Font
                                                    .Size = .Size + 1
                                                End With
                                            Catch ex As Exception

                                            End Try
                                        Case "DEC"
                                            Try
                                                With oDL.Font
                                                    .Size = .Size - 1
                                                End With
                                            Catch ex As Exception

                                            End Try
                                        ' "DEFAULT" is an explicit no-op branch. Values not listed
                                        ' fall through the Select with the same effect.
                                        Case "DEFAULT"

                                    End Select

                                    ' Each label is released and cleared right after use, so the
                                    ' Finally block does not release it a second time.
                                    Release(oDL)
                                    oDL = Nothing
                                Next i
                            End If
                        End If
                    End If
                End If
            Catch ex As System.Exception
                ' Errors outside the per-label Try blocks, such as a failed shape or series
                ' lookup, are logged and not rethrown to the caller.
                Log.Error(ex, "Error during VL data label Increase_Decrease.")
            Finally
                ' Every COM reference taken above is released here, whether the routine finished
                ' or failed. oApp is not released because it comes from the add-in's current
                ' instance.
                Release(oDL)
                Release(oDLs)
                Release(oSer2)
                Release(oSer)
                Release(oSers)
                Release(oChart)
                Release(oShape)
                Release(oShapes)
                Release(oAr2)
                Release(oAr)
                Release(oSelection)
            End Try
        End Sub

        ''' <summary>
        ''' Direction "LEFT" and "RIGHT" change Left by one point, and "UP" reduces Top by one. Any
        ''' other string, including an empty one, lowers Top by one point and so moves labels down,
        ''' since Top grows downward in Excel chart coordinates.
        ''' </summary>
        Public Shared Sub VL_Move(ID As Integer, Direction As String)
            Dim oApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oSelection As Object
            Dim oAr As Excel.PlotArea
            Dim oAr2 As Excel.ChartArea
            Dim oShapes As Excel.Shapes
            Dim oShape As Excel.Shape
            Dim oChart As Excel.Chart
            Dim oSers As Excel.SeriesCollection
            Dim oSer As Excel.Series
            Dim oSer2 As Excel.Series
            Dim oDLs As Excel.DataLabels
            Dim oDL As Excel.DataLabel

            Try

                oSelection = oApp.Selection

                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then
                    If TypeName(oSelection) = "ChartArea" Then
                        oAr2 = oSelection
                        oChart = oAr2.Parent
                    Else
                        oAr = oSelection
                        oChart = oAr.Parent
                    End If

                    oShapes = oChart.Shapes
                    oSers = oChart.SeriesCollection

                    ' Name parsing and series matching below are the same as in
                    ' VL_IncreaseDecrease, so a change to the naming pattern must be made in both
                    ' routines.
                    If Not (oShapes.Item(1) Is Nothing) Then
                        oShape = oShapes.Item(1)
                        'Parse chart name
                        'Set ShapeName to unique values as in VELBENO_ChartsMisc.VELBENO_Labels.VL_Create using getchartname (CodeNameTX_VL & "#" & CStr(NewID) & "_" & oSelSer.Count)
                        'for supporting scatter chart names (InfoChart, DashBoard charts type 3,4,6,7,8,9)
                        Dim ShapeName As String = oShape.Name
                        'get Violet Line ID
                        Dim StartNDX As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                        Dim EndNDX As Integer = oShape.Name.IndexOf("#")
                        Dim lenght As Integer = EndNDX - StartNDX - 1
                        Dim currVioletLineID As String = Mid(oShape.Name, StartNDX + 2, lenght)
                        'Get SerCount on the Group
                        Dim idx = EndNDX + 2
                        Dim SerCountStr As String = Right(Left(oShape.Name, idx), 1)
                        'Remove SERCOUNT from names for comparison
                        Dim oShapeNameContains As String = Replace(Left(oShape.Name, EndNDX), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        'The original names for series and their data labels were generated including SeriesCount.
                        'This would break the code if the change of SeriesCount happened. The code is safe now, the issue will be fixed in later versions

                        'Make sure to check all series in case threre are series with different name length
                        For i As Integer = oSers.Count To 1 Step -1
                            oSer = oSers.Item(i)
                            ' The series holding the vertical line's labels is the one whose
                            ' formula contains stem & "_VL" & ID & "_LAB_POS". The last match
                            ' found going backwards, which is the lowest index, is kept.
                            If oSer.Formula.Contains(oShapeNameContains & "_VL" & ID & "_LAB_POS") Then
                                If Not IsNothing(oSer2) Then Release(oSer2)
                                oSer2 = oSer
                            Else
                                Release(oSer)
                            End If
                            oSer = Nothing
                        Next i

                        If Not IsNothing(oSer2) Then
                            If oSer2.HasDataLabels Then
                                oDLs = oSer2.DataLabels
                                For i = 1 To oDLs.Count
                                    oDL = oDLs.Item(i)

                                    Select Case Direction
                                        Case "LEFT"
                                            Try
                                                With oDL
                                                    ' Left and Top are set on each label separately, so
                                                    ' labels keep their spacing relative to one another
                                                    ' as they move.
                                                    .Left = .Left - 1
                                                End With
                                            Catch ex As Exception

                                            End Try
                                        Case "RIGHT"
                                            Try
                                                With oDL
                                                    .Left = .Left + 1
                                                End With
                                            Catch ex As Exception

                                            End Try
                                        Case "UP"
                                            Try
                                                With oDL
                                                    .Top = .Top - 1
                                                End With
                                            Catch ex As Exception

                                            End Try
                                        ' Case Else is the downward move. A misspelled direction
                                        ' therefore moves labels down rather than doing nothing.
                                        Case Else
                                            Try
                                                With oDL
                                                    .Top = .Top + 1
                                                End With
                                            Catch ex As Exception

                                            End Try
                                    End Select

                                    Release(oDL)
                                    oDL = Nothing
                                Next i
                            End If
                        End If
                    End If
                End If
            Catch ex As System.Exception
                ' The direction is included in the log text, so a failure can be traced back to
                ' the button or command that raised it.
                Log.Error(ex, "Error during VL data label move " & Direction)
            Finally
                ' This mirrors the cleanup in VL_IncreaseDecrease, and it runs after both success
                ' and a logged failure.
                Release(oDL)
                Release(oDLs)
                Release(oSer2)
                Release(oSer)
                Release(oSers)
                Release(oChart)
                Release(oShape)
                Release(oShapes)
                Release(oAr2)
                Release(oAr)
                Release(oSelection)
            End Try
        End Sub

    End Class

#End Region

End Class
