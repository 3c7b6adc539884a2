' Moves the two end points of a numbered variance line on the selected chart by rewriting
' worksheet cells that are reached through workbook defined names. ChangePoints finds the chart
' from the selected chart area or plot area. It reads the first shape's name to get a base name
' and a chart type, and from these builds the names of the cells holding the line's two positions
' and the values at them. For most chart types the value cells get INDEX formulas that look up
' those positions in a backing range, so the chart follows through normal recalculation. The Excel
' objects obtained here are released in a Finally block, whether or not the update succeeds.
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_VarianceLine

        ''' <summary>
        ''' VL_index picks which variance line's names are built, and FirstPoint and SecondPoint are
        ''' written into that line's FIRST and SECOND cells. For some chart types FirstSeries and
        ''' SecondSeries choose the backing range each end reads from. Any exception is logged and
        ''' swallowed, so a caller gets no signal that the cells were left unchanged.
        ''' </summary>
        Public Shared Sub ChangePoints(ByVal VL_index As Integer, ByVal FirstPoint As Integer, ByVal SecondPoint As Integer, _
                                       Optional ByVal FirstSeries As Integer = 0, Optional ByVal SecondSeries As Integer = 0)

            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp

            Dim xlBook As Excel.Workbook = Nothing
            Dim xlSelection As Object = Nothing
            Dim xlNames As Excel.Names = Nothing
            Dim xlName As Excel.Name = Nothing
            Dim xlNameVL_FirstN As Excel.Name = Nothing
            Dim xlNameVL_SecondN As Excel.Name = Nothing
            Dim xlNameVL_LinePosN As Excel.Name = Nothing
            Dim xlNameVL_Line0N As Excel.Name = Nothing
            Dim xlNameVL_FirstValN As Excel.Name = Nothing
            Dim xlNameVL_SecondValN As Excel.Name = Nothing
            Dim xlChartArea As Excel.ChartArea = Nothing
            Dim xlPlotArea As Excel.PlotArea = Nothing
            Dim xlShapes As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            Dim xlChart As Excel.Chart = Nothing
            Dim xlSeriesCollection As Excel.SeriesCollection = Nothing
            Dim xlSeries As Excel.Series = Nothing
            Dim xlRangeVL_First As Excel.Range = Nothing
            Dim xlRangeVL_Second As Excel.Range = Nothing
            Dim xlRangeVL_FirstVal As Excel.Range = Nothing
            Dim xlRangeVL_SecondVal As Excel.Range = Nothing
            Dim xlRangeVL_FirstValF As Excel.Range = Nothing
            Dim xlRangeVL_SecondValF As Excel.Range = Nothing
            Dim xlNameVL_Line0_Val As Excel.Name = Nothing
            Dim xlRangeVL0_Val As Excel.Range = Nothing
            Dim xlPoints As Excel.Points = Nothing
            Dim xlSeriesOld As Excel.Series = Nothing
            Dim xlAxis As Excel.Axis = Nothing

            Try

                ' The active workbook is used because the defined names looked up below are
                ' workbook-level names.
                xlBook = xlApp.ActiveWorkbook
                xlNames = xlBook.Names
                xlSelection = xlApp.Selection

                ' Nothing happens unless the user has selected a chart area or a plot area. With
                ' any other selection the method just releases what it fetched and returns.
                If TypeName(xlSelection) = "ChartArea" Or TypeName(xlSelection) = "PlotArea" Then

                    If TypeName(xlSelection) = "ChartArea" Then
                        xlChartArea = xlSelection
                        xlChart = CType(xlChartArea.Parent, Excel.Chart)
                    Else
                        xlPlotArea = xlSelection
                        ' A plot area's parent is the chart, so the chart area is read from the
                        ' chart to match the chart-area path.
                        xlChart = CType(xlPlotArea.Parent, Excel.Chart)
                        xlChartArea = xlChart.ChartArea
                    End If

                    xlShapes = xlChart.Shapes
                    xlSeriesCollection = xlChart.SeriesCollection
                    xlSeries = xlSeriesCollection(1)

                    ' The first shape on the chart is expected to carry an encoded name that all
                    ' the following parsing depends on.
                    xlShape = xlShapes.Item(1)
                    If xlShape IsNot Nothing Then


                        Dim xlShapeNameL As String = xlShape.Name

                        ' The name is parsed as a base part up to "#", with the type between the
                        ' second "_" and the "#". For "A_B_COLUMN#2", nm1 is 10 and nm2_ is 3, so
                        ' nm3 is 6.
                        Dim nm1 As Integer = xlShape.Name.IndexOf("#")
                        Dim nm2_ As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                        Dim nm3 As Integer = nm1 - nm2_ - 1
                        ' Mid is 1-based, so nm2_ + 2 starts just after the second underscore. In
                        ' the example, Mid from position 5 for 6 characters gives "COLUMN".
                        Dim nmType As String = Mid(xlShape.Name, nm2_ + 2, nm3)
                        ' Only the single character after "#" is taken, for example "2".
                        Dim nmIndex As String = xlShape.Name.Substring(nm1 + 1, 1)
                        ' An index character of "S" is treated as 5 in the type checks below.
                        If nmIndex = "S" Then nmIndex = 5
                        ' The base name is the text before "#", with the chart prefix swapped for
                        ' the general prefix. In the example it is "A_B_COLUMN" before the swap.
                        Dim nmName As String = Replace(Left(xlShape.Name, nm1), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' All cell names share the base name plus "_VL" and the line number. For
                        ' example, VL_index 1 gives "..._VL1_FIRST", and the _VL0_ names are the
                        ' backing ranges shared by every line.
                        Dim VL_FirstNStr As String = nmName & "_VL" & VL_index & "_FIRST"
                        Dim VL_SecondNStr As String = nmName & "_VL" & VL_index & "_SECOND"
                        Dim VL_FirstValNStr As String = nmName & "_VL" & VL_index & "_FIRST_VAL"
                        Dim VL_SecondValNStr As String = nmName & "_VL" & VL_index & "_SECOND_VAL"
                        Dim VL0_BackValNStr_F As String = nmName & "_VL0_F"
                        Dim VL0_BackValNStr_B As String = nmName & "_VL0_B"
                        Dim VL_LinePosNStr As String = nmName & "_VL" & VL_index & "_LINE_POS"

                        Dim IsTornadoT As Boolean = False
                        ' And binds tighter than Or here, so index 2 is required only for COLUMN
                        ' and BAR. FOOTHOR, FOOTVER and TORNADO enter this branch with any index.
                        If nmType = "COLUMN" And nmIndex = 2 Or nmType = "BAR" And nmIndex = 2 Or _
                            nmType = "FOOTHOR" Or nmType = "FOOTVER" Or nmType = "TORNADO" Then

                            ' A tornado chart whose shape name ends in "T" stores its positions
                            ' shifted by one.
                            If nmType = "TORNADO" AndAlso Right(xlShapeNameL, 1) = "T" Then
                                IsTornadoT = True
                            End If

                            xlNameVL_FirstN = xlNames.Item(VL_FirstNStr, , )
                            xlNameVL_SecondN = xlNames.Item(VL_SecondNStr, , )
                            xlRangeVL_First = xlNameVL_FirstN.RefersToRange
                            xlRangeVL_Second = xlNameVL_SecondN.RefersToRange
                            ' BAR positions are stored half a unit lower, for example FirstPoint 3
                            ' is stored as 2.5. The formula below adds the 0.5 back before
                            ' indexing.
                            If nmType = "BAR" Then
                                xlRangeVL_First.Value = FirstPoint - 0.5
                                xlRangeVL_Second.Value = SecondPoint - 0.5
                            Else
                                ' For a "T" tornado, FirstPoint 3 is stored as 4, and the INDEX
                                ' below reads row 4 of the backing range directly.
                                If IsTornadoT Then
                                    xlRangeVL_First.Value = FirstPoint + 1
                                    xlRangeVL_Second.Value = SecondPoint + 1
                                Else
                                    xlRangeVL_First.Value = FirstPoint
                                    xlRangeVL_Second.Value = SecondPoint
                                End If
                            End If

                            ' The value cells are overwritten with formulas rather than values so
                            ' they keep tracking the position cells.
                            xlNameVL_FirstValN = xlNames.Item(VL_FirstValNStr, , )
                            xlNameVL_SecondValN = xlNames.Item(VL_SecondValNStr, , )
                            xlRangeVL_FirstValF = xlNameVL_FirstValN.RefersToRange
                            xlRangeVL_SecondValF = xlNameVL_SecondValN.RefersToRange

                            ' With PlusStr "+0.5)", a BAR formula becomes INDEX(range,
                            ' address+0.5), which turns a stored 2.5 back into row 3.
                            Dim PlusStr As String
                            If nmType = "BAR" Then
                                PlusStr = "+0.5)"
                            Else
                                PlusStr = ")"
                            End If
                            ' A series number of 0 selects the "_VL0_F" backing range. Any other
                            ' number selects "_VL0_B", so only zero versus non-zero matters in
                            ' this branch.
                            If FirstSeries = 0 Then
                                xlRangeVL_FirstValF.Formula = "=INDEX(" & VL0_BackValNStr_F & "," & xlRangeVL_First.Address & PlusStr
                            Else
                                xlRangeVL_FirstValF.Formula = "=INDEX(" & VL0_BackValNStr_B & "," & xlRangeVL_First.Address & PlusStr
                            End If
                            ' The second end chooses its backing range on its own, so the two ends
                            ' of one line can read from different ranges.
                            If SecondSeries = 0 Then
                                xlRangeVL_SecondValF.Formula = "=INDEX(" & VL0_BackValNStr_F & "," & xlRangeVL_Second.Address & PlusStr
                            Else
                                xlRangeVL_SecondValF.Formula = "=INDEX(" & VL0_BackValNStr_B & "," & xlRangeVL_Second.Address & PlusStr
                            End If

                        ElseIf nmType = "LINE" Or nmType = "STEP" Then

                            xlNameVL_FirstN = xlNames.Item(VL_FirstNStr, , )
                            xlNameVL_SecondN = xlNames.Item(VL_SecondNStr, , )
                            xlRangeVL_First = xlNameVL_FirstN.RefersToRange
                            xlRangeVL_Second = xlNameVL_SecondN.RefersToRange
                            xlRangeVL_First.Value = FirstPoint
                            xlRangeVL_Second.Value = SecondPoint

                            xlNameVL_FirstValN = xlNames.Item(VL_FirstValNStr, , )
                            xlNameVL_SecondValN = xlNames.Item(VL_SecondValNStr, , )
                            xlRangeVL_FirstValF = xlNameVL_FirstValN.RefersToRange
                            xlRangeVL_SecondValF = xlNameVL_SecondValN.RefersToRange

                            ' Here the series number is part of the backing name. FirstSeries 2
                            ' gives "<base>_VL0_2", which must exist as a defined name or the
                            ' formula will not resolve.
                            VL0_BackValNStr_F = nmName & "_VL0_" & FirstSeries
                            VL0_BackValNStr_B = nmName & "_VL0_" & SecondSeries
                            Dim PlusStr As String
                            PlusStr = ")"

                            xlRangeVL_FirstValF.Formula = "=INDEX(" & VL0_BackValNStr_F & "," & xlRangeVL_First.Address & PlusStr
                            xlRangeVL_SecondValF.Formula = "=INDEX(" & VL0_BackValNStr_B & "," & xlRangeVL_Second.Address & PlusStr

                        ElseIf nmType = "STACKEDHORSTD" Or nmType = "STACKEDVERSTD" Then

                            ' Stacked types are handled the same way as LINE and STEP, with raw
                            ' positions and per-series backing names.
                            xlNameVL_FirstN = xlNames.Item(VL_FirstNStr, , )
                            xlNameVL_SecondN = xlNames.Item(VL_SecondNStr, , )
                            xlRangeVL_First = xlNameVL_FirstN.RefersToRange
                            xlRangeVL_Second = xlNameVL_SecondN.RefersToRange
                            xlRangeVL_First.Value = FirstPoint
                            xlRangeVL_Second.Value = SecondPoint

                            xlNameVL_FirstValN = xlNames.Item(VL_FirstValNStr, , )
                            xlNameVL_SecondValN = xlNames.Item(VL_SecondValNStr, , )
                            xlRangeVL_FirstValF = xlNameVL_FirstValN.RefersToRange
                            xlRangeVL_SecondValF = xlNameVL_SecondValN.RefersToRange
                            ' The default "_F" and "_B" names built above are replaced, so each
                            ' end points at the range for its chosen series.
                            VL0_BackValNStr_F = nmName & "_VL0_" & FirstSeries
                            VL0_BackValNStr_B = nmName & "_VL0_" & SecondSeries

                            Dim PlusStr As String
                            PlusStr = ")"

                            xlRangeVL_FirstValF.Formula = "=INDEX(" & VL0_BackValNStr_F & "," & xlRangeVL_First.Address & PlusStr
                            xlRangeVL_SecondValF.Formula = "=INDEX(" & VL0_BackValNStr_B & "," & xlRangeVL_Second.Address & PlusStr

                        Else

                            ' For the remaining types only the position cells are rewritten, and
                            ' the value cells keep whatever they held before. FirstSeries and
                            ' SecondSeries have no effect on this path.
                            xlNameVL_FirstN = xlNames.Item(VL_FirstNStr, , )
                            xlNameVL_SecondN = xlNames.Item(VL_SecondNStr, , )
                            xlRangeVL_First = xlNameVL_FirstN.RefersToRange
                            xlRangeVL_Second = xlNameVL_SecondN.RefersToRange
                            ' A BAR chart lands here when its index is not 2, and it still gets
                            ' the half-unit offset used in the first branch.
                            If nmType = "BAR" Then
                                xlRangeVL_First.Value = FirstPoint - 0.5
                                xlRangeVL_Second.Value = SecondPoint - 0.5
                            Else
                                If IsTornadoT Then
                                    xlRangeVL_First.Value = FirstPoint + 1
                                    xlRangeVL_Second.Value = SecondPoint + 1
                                Else
                                    xlRangeVL_First.Value = FirstPoint
                                    xlRangeVL_Second.Value = SecondPoint
                                End If
                            End If

                        End If


                    End If
                End If

            Catch ex As Exception
                ' A missing defined name or an unexpected shape name raises an exception partway
                ' through. Cells written before that point keep their new values.
                Log.Error(ex, "Error during variance line move Left/Right (inside sub)")
            Finally
                ' The objects are released in the Finally block, so they are freed on both the
                ' success path and the logged-error path.
                VELBENO_COM.Release(xlAxis)
                VELBENO_COM.Release(xlSeriesOld)
                VELBENO_COM.Release(xlPoints)
                VELBENO_COM.Release(xlRangeVL0_Val)
                VELBENO_COM.Release(xlNameVL_Line0_Val)
                VELBENO_COM.Release(xlRangeVL_First)
                VELBENO_COM.Release(xlRangeVL_Second)
                VELBENO_COM.Release(xlRangeVL_FirstVal)
                VELBENO_COM.Release(xlRangeVL_SecondVal)
                VELBENO_COM.Release(xlRangeVL_FirstValF)
                VELBENO_COM.Release(xlRangeVL_SecondValF)
                VELBENO_COM.Release(xlSeries)
                VELBENO_COM.Release(xlSeriesCollection)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(xlChartArea)
                VELBENO_COM.Release(xlPlotArea)
                VELBENO_COM.Release(xlNameVL_FirstN)
                VELBENO_COM.Release(xlNameVL_SecondN)
                VELBENO_COM.Release(xlNameVL_LinePosN)
                VELBENO_COM.Release(xlNameVL_Line0N)
                VELBENO_COM.Release(xlNameVL_FirstValN)
                VELBENO_COM.Release(xlNameVL_SecondValN)
                VELBENO_COM.Release(xlName)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlSelection)
                VELBENO_COM.Release(xlBook)
            End Try

        End Sub

    End Class

End Class
