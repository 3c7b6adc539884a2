' Toggles per-bar settings on the chart currently selected in Excel by writing values into cells
' behind workbook defined names. Both routines accept the selection only when it is a ChartArea or
' PlotArea, climb to the parent Chart, and parse the name of the chart's first shape to recover a
' chart type and a base name. That base name plus a fixed suffix selects a named range.
' SumPreviousBars writes a bar count into one cell of a _PILLARCHK range for waterfall types,
' while MarkerShowHide writes 1 or 0 into one or all cells of a marker range. Each Excel object
' taken from the application is passed to VELBENO_COM.Release in a Finally block, and exceptions
' are logged, not rethrown.
Partial Public Class VELBENO_ChartsMisc


    Partial Public Class VELBENO_Formatting

        ''' <summary>
        ''' Sum predefined numbers of previous bars excluding up/down or variance bars
        ''' </summary>
        ''' <param name="ID">ID = 0 cumulative sum of all previous bars, ID = 1 Not needed, ID = x sum of predefined number of previous bars</param>
        ''' <param name="NumberOfBars">Selected series from Combo box</param>
        Public Shared Sub SumPreviousBars(ByVal ID As Integer, ByVal NumberOfBars As Integer)

            Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            ' Typed as Object because Selection can be any kind of Excel object; its kind is
            ' tested later with TypeName.
            Dim SelectedChartObject As Object = Nothing
            Dim CalcSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            Dim oSerColl As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing
            Dim oChartGroup As Microsoft.Office.Interop.Excel.ChartGroup = Nothing
            Dim oChart As Microsoft.Office.Interop.Excel.Chart = Nothing
            Dim oShapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
            Dim oShape As Microsoft.Office.Interop.Excel.Shape = Nothing
            Dim ChartArea As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            Dim PlotArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            Dim NamesCalc As Microsoft.Office.Interop.Excel.Names = Nothing
            Dim PillarCHKName As Microsoft.Office.Interop.Excel.Name = Nothing
            Dim PillarChkRange As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim PillarChkRangeSingle As Microsoft.Office.Interop.Excel.Range = Nothing

            ' Filled from the shape name with the text between the second underscore and the "#".
            Dim ChartType As String = ""

            Try

                ' ID 0 leaves before any workbook object is read, so the Finally block only sees
                ' Nothing references.
                If ID = 0 Then Exit Sub 'do nothing only ask for bar NO


                ' ID 1 is refused with an informational message and no workbook access.
                If ID = 1 Then
                    MsgBox(VELBENO_Language.MsgCannotSumPreviousBars, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If

                xlWorkBook = xlApp.ActiveWorkbook
                NamesCalc = xlWorkBook.Names

                xlWorkSheet = xlApp.ActiveSheet
                SelectedChartObject = xlApp.Selection

                Try
                    ' A missing calculation sheet makes this indexer throw; the error is logged,
                    ' CalcSheet stays Nothing and the check below ends the routine.
                    CalcSheet = xlWorkBook.Worksheets(VELBENO_Language.CalcSheetName)
                Catch ex As Exception
                    Log.Error(ex, "Error during sub sum chart. There is no chart data worksheet.")
                End Try

                If CalcSheet Is Nothing Then
                    Exit Sub
                End If


                ' Any other selection, such as a series or a cell range, falls through to Exit Sub
                ' without changing anything.
                If TypeName(SelectedChartObject) = "ChartArea" _
                    Or TypeName(SelectedChartObject) = "PlotArea" Then

                    ' get chart name
                    If TypeName(SelectedChartObject) = "ChartArea" Then
                        ChartArea = SelectedChartObject
                        oChart = ChartArea.Parent
                    Else 'series and data point are inside plotarea
                        PlotArea = SelectedChartObject
                        oChart = PlotArea.Parent
                    End If

                    oShapes = oChart.Shapes
                    ' The chart's first embedded shape is the one whose name encodes the chart
                    ' type and base name.
                    If oShapes.Item(1) IsNot Nothing Then
                        oShape = oShapes.Item(1)
                    Else
                        Exit Sub
                    End If

                    ' Unlike MarkerShowHide, this routine parses the name only when it starts with
                    ' PrefixCht; other charts are left untouched.
                    If Left(oShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                        Dim LastUnderScorePosition As Integer = oShape.Name.IndexOf("_")
                        Dim SecondToLastUnderScorePosition As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                        Dim HashPosition As Integer = oShape.Name.IndexOf("#")
                        ' Same parsing as MarkerShowHide; a name with no "#" gives a negative
                        ' length, so Mid or Left throws and the outer Catch logs it.
                        Dim ChartTypeNameLength As Integer = HashPosition - SecondToLastUnderScorePosition - 1

                        ChartType = Mid(oShape.Name, SecondToLastUnderScorePosition + 2, ChartTypeNameLength)
                        ' Base name for the defined names: the text before "#" with PrefixCht
                        ' swapped for Prefix.
                        Dim oChartName As String = Replace((Left(oShape.Name, HashPosition)), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' Only the four waterfall variants keep a pillar-check range; every other
                        ' chart type ends without a change.
                        If ChartType = "WATERFALLHOR" Or ChartType = "WATERFALLVER" Or ChartType = "VARIANCEWATHOR" Or ChartType = "VARIANCEWATVER" Then
                            If ID = 0 Then
                                MsgBox(VELBENO_Language.MsgCannotMakeCumulative, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                Exit Sub
                            End If

                            'turn on pillar check
                            PillarCHKName = NamesCalc.Item(oChartName & "_PILLARCHK")
                            PillarChkRange = PillarCHKName.RefersToRange
                            ' Range indexing is 1-based and relative to the named range, so ID
                            ' picks the ID-th cell, one per bar.
                            PillarChkRangeSingle = PillarChkRange(ID)
                            ' An "X" left in the cell is cleared first, so the toggle below starts
                            ' from a blank cell.
                            If PillarChkRangeSingle.Text = "X" Then
                                PillarChkRangeSingle.ClearContents()
                            End If

                            ' A count of 0 always clears the cell.
                            If NumberOfBars = 0 Then
                                PillarChkRangeSingle.ClearContents()
                            Else

                                ' Choosing the count already stored switches it off: a cell
                                ' holding 3 is cleared when NumberOfBars is 3 and becomes 4 when
                                ' NumberOfBars is 4.
                                If PillarChkRangeSingle.Value = NumberOfBars Then
                                    PillarChkRangeSingle.ClearContents()
                                Else
                                    PillarChkRangeSingle.Value = NumberOfBars
                                End If

                            End If

                        End If

                    End If 'if VELBENO Chart compare

                End If '//chartarea and plot area

                ' Exit Sub inside Try still runs the Finally block, so releases happen on every
                ' path, including the early exits above.
                Exit Sub

            Catch ex As Exception
                Log.Error(ex, "Error during sub sum on chart")
            Finally
                ' Objects are released roughly in reverse order of acquisition, child objects
                ' before the workbook they came from.
                VELBENO_COM.Release(PillarChkRangeSingle)
                VELBENO_COM.Release(PillarChkRange)
                VELBENO_COM.Release(PillarCHKName)
                VELBENO_COM.Release(NamesCalc)
                VELBENO_COM.Release(PlotArea)
                VELBENO_COM.Release(ChartArea)
                VELBENO_COM.Release(oShape)
                VELBENO_COM.Release(oShapes)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(oChartGroup)
                VELBENO_COM.Release(oSerColl)
                VELBENO_COM.Release(CalcSheet)
                VELBENO_COM.Release(SelectedChartObject)
                VELBENO_COM.Release(xlWorkSheet)
                VELBENO_COM.Release(xlWorkBook)
            End Try

        End Sub


        ''' <summary>
        ''' Show or Hide marker series
        ''' </summary>
        ''' <param name="Series">0=Thin Line 1=Thick Line</param>
        ''' <param name="ID">  ID = 0 from checkbox - all bars, Id = x row number</param>
        ''' <param name="SeriesNameFromCbx">Get series name from combo box</param>
        Public Shared Sub MarkerShowHide(Optional ByVal Series As Integer = 1, Optional ByVal ID As Integer = 0, Optional ByVal SeriesNameFromCbx As String = "", Optional ByVal Show As Boolean = True)

            ' Series only matters for the two variance-area types, where 0 selects the front
            ' marker and any other value the back marker; SeriesNameFromCbx only matters for LINE
            ' and STEP.
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim SelectedChartObject As Object = Nothing
            Dim PlotArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            Dim ChartArea As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            Dim oShapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
            Dim oShape As Microsoft.Office.Interop.Excel.Shape = Nothing
            Dim chart As Microsoft.Office.Interop.Excel.Chart = Nothing
            Dim NamesCalc As Microsoft.Office.Interop.Excel.Names = Nothing
            Dim MarkerName As Microsoft.Office.Interop.Excel.Name = Nothing
            Dim MarkerRange As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim MarkerRangeSingle As Microsoft.Office.Interop.Excel.Range = Nothing

            Dim ChartType As String = ""
            Try
                xlWorkBook = xlApp.ActiveWorkbook
                NamesCalc = xlWorkBook.Names

                SelectedChartObject = xlApp.Selection

                If TypeName(SelectedChartObject) = "ChartArea" _
                Or TypeName(SelectedChartObject) = "PlotArea" Then

                    ' get chart name
                    If TypeName(SelectedChartObject) = "ChartArea" Then
                        ChartArea = SelectedChartObject
                        chart = ChartArea.Parent
                    Else 'series and data point are inside plotarea
                        PlotArea = SelectedChartObject
                        chart = PlotArea.Parent
                    End If

                    oShapes = chart.Shapes
                    If oShapes.Item(1) IsNot Nothing Then
                        oShape = oShapes.Item(1)
                    Else
                        Exit Sub
                    End If


                    Dim oldTxt As String = oShape.Name

                    Dim LastUnderScorePosition As Integer = oShape.Name.IndexOf("_")
                    Dim SecondToLastUnderScorePosition As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                    Dim HashPosition As Integer = oShape.Name.IndexOf("#")
                    Dim ChartTypeNameLength As Integer = HashPosition - SecondToLastUnderScorePosition - 1

                    ' For a shape named X_Y_LINE#1, the underscores sit at 1 and 3 and "#" at 8
                    ' (0-based), so the length is 8-3-1=4 and Mid from 1-based position 5 yields
                    ' "LINE".
                    ChartType = Mid(oShape.Name, SecondToLastUnderScorePosition + 2, ChartTypeNameLength)
                    ' The single character right after "#", "1" in the X_Y_LINE#1 example.
                    Dim HashPosition2 As String = Right(Left(oShape.Name, HashPosition + 2), 1)

                    ' Unlike SumPreviousBars, no prefix check is made here, so the swap only
                    ' changes names that contain PrefixCht.
                    Dim oChartName As String = Replace((Left(oShape.Name, HashPosition)), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                    Dim MarkerNameStr As String = ""

                    ' The two variance-area types use front/back markers, LINE and STEP use
                    ' numbered markers, and every other type exits without a change.
                    If ChartType <> "VARIANCEAREAZERO" AndAlso ChartType <> "VARIANCEAREAINPUT" Then
                        If ChartType = "LINE" OrElse ChartType = "STEP" Then
                            Dim LinesDictionary = New Dictionary(Of Integer, String) From {
                            {1, VELBENO_Language.TPSeriesLineName1},
                            {2, VELBENO_Language.TPSeriesLineName2},
                            {3, VELBENO_Language.TPSeriesLineName3},
                            {4, VELBENO_Language.TPSeriesLineName4},
                            {5, VELBENO_Language.TPSeriesLineName5},
                            {6, VELBENO_Language.TPSeriesLineName6}
                        }
                            ' The combo text is mapped back to its line number: text equal to
                            ' TPSeriesLineName3 gives key 3 and the name base_MARKER3_CHECK, while
                            ' unmatched text gives the default key 0.
                            Dim ChkBoxTextSeparate = LinesDictionary.FirstOrDefault(Function(kvp) kvp.Value = SeriesNameFromCbx).Key
                            MarkerNameStr = oChartName & "_MARKER" & ChkBoxTextSeparate & "_CHECK"
                        Else
                            Exit Sub
                        End If ' one of all 123456 series
                    Else
                        If Series = 0 Then
                            MarkerNameStr = oChartName & "_MARKER_FRONT_CHECK"
                        Else
                            MarkerNameStr = oChartName & "_MARKER_BACK_CHECK"
                        End If
                    End If 'ChartType <> VARIANCEAREAZERO

                    ' All four name patterns end in _CHECK and differ only in the marker part.
                    MarkerName = NamesCalc.Item(MarkerNameStr)

                    ' When no name or range is obtained, nothing is written and the routine ends
                    ' normally.
                    If MarkerName IsNot Nothing Then
                        MarkerRange = MarkerName.RefersToRange
                    End If

                    If MarkerRange IsNot Nothing Then

                        ' ID 0 writes every cell of the range; any other ID writes just the ID-th
                        ' cell.
                        If ID = 0 Then
                            'all bars
                            'loop backwards

                            For i As Integer = MarkerRange.Count To 1 Step -1
                                MarkerRangeSingle = MarkerRange(i)

                                If Show = True Then
                                    ' 1 means shown and 0 hidden, written the same way for all
                                    ' cells or a single one.
                                    MarkerRangeSingle.Value = 1
                                Else
                                    MarkerRangeSingle.Value = 0
                                End If

                                ' Each cell reference is released inside the loop so only one cell
                                ' object is held at a time, and it is reset to Nothing so the
                                ' Finally block does not release it again.
                                VELBENO_COM.Release(MarkerRangeSingle)
                                MarkerRangeSingle = Nothing
                            Next


                        Else
                            'single bar
                            MarkerRangeSingle = MarkerRange(ID)
                            If Show = True Then
                                MarkerRangeSingle.Value = 1
                            Else
                                MarkerRangeSingle.Value = 0
                            End If
                            VELBENO_COM.Release(MarkerRangeSingle)
                            ' Reset for the same reason as in the loop, so the Finally release
                            ' sees Nothing.
                            MarkerRangeSingle = Nothing

                        End If


                    End If 'range is not nothing

                End If '    '//chartarea and plot area

                ' The Finally block runs after this Exit Sub as well as after the earlier exits.
                Exit Sub

            Catch ex As Exception
                Log.Error(ex, "Error during marker show hide")
            Finally
                VELBENO_COM.Release(MarkerRangeSingle)
                VELBENO_COM.Release(MarkerRange)
                VELBENO_COM.Release(MarkerName)
                VELBENO_COM.Release(NamesCalc)
                VELBENO_COM.Release(chart)
                VELBENO_COM.Release(oShape)
                VELBENO_COM.Release(oShapes)
                VELBENO_COM.Release(ChartArea)
                VELBENO_COM.Release(PlotArea)
                VELBENO_COM.Release(SelectedChartObject)
                VELBENO_COM.Release(xlWorkBook)
            End Try

        End Sub


    End Class


    Partial Public Class VELBENO_VarianceLine

        ''' <summary>
        ''' Shared, so one value serves all callers in the application domain; it starts at 0 until
        ''' assigned.
        ''' </summary>
        Private Shared VL_counter As Integer

    End Class
End Class
