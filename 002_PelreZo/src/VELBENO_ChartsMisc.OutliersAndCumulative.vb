' Two chart commands act on the chart the user has selected in Excel by writing into cells of
' named workbook ranges rather than by changing chart series. Both methods find the chart from a
' selected chart area or plot area and read the name of the first shape inside it. From that name
' they parse a chart type and a base name, and they only continue for their own chart types.
' CuttingOutliers writes a cap value or an "x" marker into a positive or negative switch range.
' MakeColumnCumulative toggles an "X" flag in a pillar-check range. Each method collects its
' references in locals that start as Nothing and hands them to VELBENO_COM.Release in its Finally
' block.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel.XlLineStyle
Imports Microsoft.Office.Interop.Excel.XlRgbColor
Imports Microsoft.Office.Interop.Excel.XlSheetVisibility


Partial Public Class VELBENO_ChartsMisc

Partial Public Class VELBENO_Formatting

    ''' <summary>
    ''' Cutting off the outliers or removing an outlier value from cumulative pillar chart.
    ''' </summary>
    ''' <param name="ptID"></param>
    ''' <param name="CutVal">Value to replace the data value to</param>
    ''' <param name="Pos">True - we cutting off the positives, False - we cutting off the negatives</param>
    ''' <remarks>If the cutvval has a 123456789 value, than we remove the outlier. For example: if we have variance calc and one value is 
    ''' too high, we remove that value, and then it won't be effect the range of the others values...</remarks>
    Public Shared Sub CuttingOutliers(ByVal ptID As Integer, ByVal CutVal As Double, ByVal Pos As Boolean)

        Dim xla As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp

        Dim wbs As Microsoft.Office.Interop.Excel.Workbook = Nothing

        Dim activeSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing

        Dim SelctObj As Object = Nothing

        Dim calcSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing

        Dim sers As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing

        Dim ChartGroup As Microsoft.Office.Interop.Excel.ChartGroup = Nothing

        Dim chtX As Microsoft.Office.Interop.Excel.Chart = Nothing

        Dim chartShapes As Microsoft.Office.Interop.Excel.Shapes = Nothing

        Dim shpx As Microsoft.Office.Interop.Excel.Shape = Nothing

        Dim ca As Microsoft.Office.Interop.Excel.ChartArea = Nothing

        Dim pa As Microsoft.Office.Interop.Excel.PlotArea = Nothing

        Dim workbookNames As Microsoft.Office.Interop.Excel.Names = Nothing

        Dim nm As Microsoft.Office.Interop.Excel.Name = Nothing

        Dim rng As Microsoft.Office.Interop.Excel.Range = Nothing

        Dim rng1 As Microsoft.Office.Interop.Excel.Range = Nothing


        ' Receives the part of the shape name between the second underscore and the "#", and is
        ' compared against fixed type codes.
        Dim ChartMainType As String = ""

        Try

            wbs = xla.ActiveWorkbook
            workbookNames = wbs.Names
            activeSheet = xla.ActiveSheet
            SelctObj = xla.Selection

            ' Worksheets throws when no sheet has this name, so the error is logged here and
            ' calcSheet stays Nothing. The check below then ends the method. The sheet is not used
            ' afterwards; it only serves as a guard that it exists.
            Try
                calcSheet = wbs.Worksheets(VELBENO_Language.CalcSheetName)
            Catch ex As Exception
                Log.Error(ex, "Error during cutting off outlier on chart. There is no chart data worksheet.")
            End Try
            If calcSheet Is Nothing Then
                Exit Sub
            End If

            ' Only a chart area or plot area selection identifies a chart, and the Parent of
            ' either is the Chart. Any other selection, such as cells or a single series, makes
            ' the method do nothing.
            If TypeName(SelctObj) = "ChartArea" Or TypeName(SelctObj) = "PlotArea" Then
                If TypeName(SelctObj) = "ChartArea" Then
                    ca = SelctObj
                    chtX = ca.Parent
                Else
                    pa = SelctObj
                    chtX = pa.Parent
                End If

                chartShapes = chtX.Shapes
                ' The first shape embedded in the chart carries the encoded name that identifies
                ' the chart and its data ranges.
                If chartShapes.Item(1) IsNot Nothing Then
                    shpx = chartShapes.Item(1)
                Else
                    Exit Sub
                End If
                If Left(shpx.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                    ' Worked example for a name like "X_Y_VARIANCEHORREL#3": the first "_" is at
                    ' index 1 and the second at index 3. "#" is at index 18, so typeLength = 18 -
                    ' 3 - 1 = 14. The 1-based Mid start 3 + 2 = 5 then yields "VARIANCEHORREL".
                    Dim secondUnderscorePos As Integer = shpx.Name.IndexOf("_", shpx.Name.IndexOf("_") + 1)
                    Dim hashPos As Integer = shpx.Name.IndexOf("#")
                    Dim typeLength As Integer = hashPos - secondUnderscorePos - 1
                    ChartMainType = Mid(shpx.Name, secondUnderscorePos + 2, typeLength)
                    ' Everything before "#", with PrefixCht swapped for Prefix, becomes the stem
                    ' of the workbook names that hold this chart's data.
                    Dim baseName As String = Replace(Left(shpx.Name, hashPos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1,
                                                CompareMethod.Binary)
                    ' Only the two relative variance chart types have switch ranges; any other
                    ' type leaves the workbook unchanged.
                    If ChartMainType = "VARIANCEHORREL" Or ChartMainType = "VARIANCEVERREL" Then
                        If Pos = True Then
                            ' Pos selects the negative or positive switch range. Names.Item throws
                            ' if the name does not exist, and the outer Catch logs that failure.
                            nm = workbookNames.Item(baseName & "_DATA_POSSWITCH", Type.Missing, Type.Missing)
                        Else
                            nm = workbookNames.Item(baseName & "_DATA_NEGSWITCH", Type.Missing, Type.Missing)
                        End If

                        rng = nm.RefersToRange
                        ' ptID 0 means every cell of the range is overwritten, walking from the
                        ' last cell to the first. Otherwise ptID is a 1-based position, so ptID 3
                        ' writes only the third cell.
                        If ptID = 0 Then
                            For i As Integer = rng.Count To 1 Step -1
                                rng1 = rng.Item(i, Type.Missing)
                                ' The value 123456789 is the remove case from the remarks: the
                                ' cell gets the text "x" instead of a number. Any other CutVal is
                                ' written as the cap value.
                                If CutVal = 123456789 Then
                                    rng1.Value(Type.Missing) = "x"
                                Else
                                    rng1.Value(Type.Missing) = CutVal
                                End If
                                ' Each cell reference is released inside the loop and cleared.
                                ' This keeps the Finally block from releasing the same cell object
                                ' a second time.
                                VELBENO_COM.Release(rng1)
                                rng1 = Nothing
                            Next
                        Else
                            rng1 = rng.Item(ptID, Type.Missing)
                            If CutVal = 123456789 Then
                                rng1.Value(Type.Missing) = "x"
                            Else
                                rng1.Value(Type.Missing) = CutVal
                            End If
                            VELBENO_COM.Release(rng1)
                            rng1 = Nothing
                        End If
                    End If

                End If
            End If


        Catch ex As Exception
            ' Any COM failure lands here, for example a missing name or a ptID beyond the range.
            ' It is only logged, and cells written before the failure keep their new values.
            Log.Error(ex, "Error during cutting off outliers")
        Finally

            ' Finally also runs on the Exit Sub paths inside Try, so every reference is handed to
            ' VELBENO_COM.Release on every exit. Unassigned ones are still Nothing.
            VELBENO_COM.Release(rng1)
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(nm)
            VELBENO_COM.Release(workbookNames)
            VELBENO_COM.Release(pa)
            VELBENO_COM.Release(ca)
            VELBENO_COM.Release(shpx)
            VELBENO_COM.Release(chartShapes)
            VELBENO_COM.Release(chtX)
            VELBENO_COM.Release(ChartGroup)
            VELBENO_COM.Release(sers)
            VELBENO_COM.Release(calcSheet)
            VELBENO_COM.Release(SelctObj)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(wbs)
        End Try
    End Sub

    ''' <summary> Cumulating column chart data (for waterfall or similar charts) or cancel it 
    ''' </summary>
    ''' <param name="ID">The source column ID</param>
    ''' <remarks>This option only applies to the following charts: Waterfall, Waterfall (standard script), Variance Waterfall, Variance Waterfall (standard script)
    ''' If a column is selected and this operation applied that column data cumulating. If we selected a cum column and apply this options, the column will cumulated back</remarks>
    Public Shared Sub MakeColumnCumulative(ByVal ID As Integer)

        ' Uses the same selection check, shape lookup and name parsing as CuttingOutliers; only
        ' the accepted chart types and the range that is edited differ.
        Dim xla As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp

        Dim wbs As Microsoft.Office.Interop.Excel.Workbook = Nothing

        Dim activeSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing

        Dim SelctObj As Object = Nothing

        Dim calcSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing

        Dim sers As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing

        Dim ChartGroup As Microsoft.Office.Interop.Excel.ChartGroup = Nothing

        Dim chtX As Microsoft.Office.Interop.Excel.Chart = Nothing

        Dim chartShapes As Microsoft.Office.Interop.Excel.Shapes = Nothing

        Dim shpx As Microsoft.Office.Interop.Excel.Shape = Nothing

        Dim ca As Microsoft.Office.Interop.Excel.ChartArea = Nothing

        Dim pa As Microsoft.Office.Interop.Excel.PlotArea = Nothing

        Dim workbookNames As Microsoft.Office.Interop.Excel.Names = Nothing

        Dim nm As Microsoft.Office.Interop.Excel.Name = Nothing

        Dim rng As Microsoft.Office.Interop.Excel.Range = Nothing

        Dim rng1 As Microsoft.Office.Interop.Excel.Range = Nothing


        Dim ChartMainType As String = ""

        Try

            wbs = xla.ActiveWorkbook
            workbookNames = wbs.Names
            activeSheet = xla.ActiveSheet
            SelctObj = xla.Selection

            Try
                calcSheet = wbs.Worksheets(VELBENO_Language.CalcSheetName)
            Catch ex As Exception
                Log.Error(ex, "Error during making column cumulative on chart. There is no chart data worksheet.")
            End Try
            If calcSheet Is Nothing Then
                Exit Sub
            End If

            If TypeName(SelctObj) = "ChartArea" Or TypeName(SelctObj) = "PlotArea" Then
                If TypeName(SelctObj) = "ChartArea" Then
                    ca = SelctObj
                    chtX = ca.Parent
                Else
                    pa = SelctObj
                    chtX = pa.Parent
                End If

                chartShapes = chtX.Shapes
                If chartShapes.Item(1) IsNot Nothing Then
                    shpx = chartShapes.Item(1)
                Else
                    Exit Sub
                End If
                If Left(shpx.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                    Dim secondUnderscorePos As Integer = shpx.Name.IndexOf("_", shpx.Name.IndexOf("_") + 1)
                    Dim hashPos As Integer = shpx.Name.IndexOf("#")
                    Dim typeLength As Integer = hashPos - secondUnderscorePos - 1
                    ChartMainType = Mid(shpx.Name, secondUnderscorePos + 2, typeLength)
                    Dim baseName As String = Replace(Left(shpx.Name, hashPos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1,
                                                CompareMethod.Binary)
                    ' Only the horizontal and vertical waterfall and variance-waterfall types
                    ' support cumulative columns; other charts are left unchanged.
                    If ChartMainType = "WATERFALLHOR" Or ChartMainType = "WATERFALLVER" Or
                       ChartMainType = "VARIANCEWATHOR" Or ChartMainType = "VARIANCEWATVER" Then
                        ' ID 0 does not identify a column, so the user sees an information message
                        ' and nothing is written.
                        If ID = 0 Then
                            MsgBox(VELBENO_Language.MsgCannotMakeCumulative, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        Else
                            ' The _PILLARCHK range holds one flag cell per column, and ID picks
                            ' the cell by 1-based position.
                            nm = workbookNames.Item(baseName & "_PILLARCHK", Type.Missing, Type.Missing)
                            rng = nm.RefersToRange
                            rng1 = rng.Item(ID, Type.Missing)
                            ' A toggle based on the displayed text. An exact "X" is cleared, and
                            ' anything else, including an empty cell or a lowercase "x", becomes
                            ' "X". Applying the command twice therefore restores the original
                            ' state.
                            If rng1.Text = "X" Then
                                rng1.ClearContents()
                            Else
                                rng1.Value(Type.Missing) = "X"
                            End If
                        End If
                    End If
                End If
            End If


        Catch ex As Exception
            ' Failures are only logged, so a missing _PILLARCHK name or an ID beyond the range
            ' leaves the flag as it was.
            Log.Error(ex, "Error during changing column to cumulative")
        Finally

            ' References are released starting with the cell, then its range and name, up through
            ' the chart and sheets to the workbook. This runs on every exit from the Try, the
            ' early Exit Sub paths included.
            VELBENO_COM.Release(rng1)
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(nm)
            VELBENO_COM.Release(workbookNames)
            VELBENO_COM.Release(pa)
            VELBENO_COM.Release(ca)
            VELBENO_COM.Release(shpx)
            VELBENO_COM.Release(chartShapes)
            VELBENO_COM.Release(chtX)
            VELBENO_COM.Release(ChartGroup)
            VELBENO_COM.Release(sers)
            VELBENO_COM.Release(calcSheet)
            VELBENO_COM.Release(SelctObj)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(wbs)
        End Try

    End Sub

End Class

End Class
