' Adds a straight two-point line to a chart the user has selected, but only if the chart's first
' shape name carries the chart prefix. The chart type is read from that shape name. The line's
' coordinates are written to a fresh block under the last used row of the calculation sheet, and
' workbook names are defined over those cells. A scatter series is then bound to those names, with
' X and Y swapped for horizontal-category chart types. Every COM object the method obtains is
' passed to the release helper in the Finally block.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_ChartsMisc
    Partial Public Class VELBENO_Bands_Lines

        ''' <summary>
        ''' FirstPoint and SecondPoint are positions along the category axis, and FirstValue and
        ''' SecondValue are the matching values. Nothing is returned; any failure is logged.
        ''' </summary>
        Public Shared Sub Line_Create(ByVal FirstPoint As Double, ByVal SecondPoint As Double, ByVal FirstValue As Double, ByVal SecondValue As Double)

            Dim XApp = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim DisplayNamesinFormulas = VELBENO_Language.CalcSheetNamesVisible

            Dim workbook As Excel.Workbook = Nothing
            Dim activeWorkSheet As Excel.Worksheet = Nothing
            Dim formatSheet As Excel.Worksheet = Nothing
            Dim Cells As Excel.Range = Nothing
            Dim selection = Nothing
            Dim rnames As Excel.Names = Nothing
            Dim chartarea As Excel.ChartArea = Nothing
            Dim shapes As Excel.Shapes = Nothing
            Dim shape As Excel.Shape = Nothing
            Dim formulachart As Excel.Chart = Nothing
            Dim TempName As Name = Nothing
            Dim NewName_BEG As Name = Nothing
            Dim NewName_Points As Name = Nothing
            Dim NewName_Values As Name = Nothing
            Dim range_BEG As Excel.Range = Nothing
            Dim range_END As Excel.Range = Nothing
            Dim temprange As Excel.Range = Nothing
            Dim seriellist As SeriesCollection = Nothing
            Dim newseriell As Series = Nothing

            Try
                ' Protected sheets stop the method before anything is written. The Finally block
                ' still runs on this exit.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then Exit Sub

                XApp.ScreenUpdating = True
                workbook = XApp.ActiveWorkbook
                activeWorkSheet = XApp.ActiveSheet
                rnames = workbook.Names
                formatSheet = workbook.Worksheets.Item(VELBENO_Language.CalcSheetName)
                selection = XApp.Selection

                ' Only a selected chart area is accepted; any other selection falls through to the
                ' message at the end.
                If TypeName(selection) = "ChartArea" Then
                    chartarea = CType(selection, Excel.ChartArea)
                    formulachart = chartarea.Parent
                    shapes = formulachart.Shapes
                    seriellist = formulachart.SeriesCollection()
                    Dim tempChart As Boolean = False

                    Try
                        ' A chart with no shapes makes Item(1) throw, and the catch shows the same
                        ' message as a shape whose name lacks the prefix.
                        shape = shapes.Item(1)
                        If Not shape.Name.Contains(VELBENO_Language.PrefixCht) Then
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            tempChart = True
                        End If
                    Catch ex As Exception
                        MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        tempChart = True
                    End Try

                    If tempChart = True Then Exit Sub

                    Dim TempShapeName = shape.Name


                    ' The chart type lies between the second "_" and the "#". For "a_b_BAR#3",
                    ' FirstCR is 7 and SecondCR is 3, so the length is 3. Mid is 1-based, so it
                    ' starts at SecondCR+2, which is 5, and yields "BAR".
                    Dim FirstCR As Integer = shape.Name.IndexOf("#")
                    Dim SecondCR As Integer = shape.Name.IndexOf("_", shape.Name.IndexOf("_") + 1)
                    Dim LengthBewteenCRs As Integer = FirstCR - SecondCR - 1
                    Dim UpdateWhichChart As String = Mid(shape.Name, SecondCR + 2, LengthBewteenCRs)


                    ' The range name is the part of the shape name before "#", with the chart
                    ' prefix swapped for the range prefix.
                    Dim RangeName = Replace(Left(shape.Name, FirstCR), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                    'BE CAREFUL WITH THIS VALUE CHANGING
                    Dim DelimitedName = RangeName & "_WTXLINE"
                    Dim NameNum As Integer
                    Dim BackStr As String

                    ' IDs are found by parsing the digits between DelimitedName and the next "_".
                    ' For a DelimitedName of length 9 and the name "D_WTXLINE3_POS", the "_" sits
                    ' at index 10, so FirstCR is 11 and Mid(name, 10, 1) gives "3". A segment that
                    ' is not numeric makes CInt throw into the outer handler.
                    Dim LargestFound As Integer = 1

                    For i = 1 To rnames.Count

                        TempName = rnames(i)
                        BackStr = TempName.Name
                        If BackStr.Contains(DelimitedName) Then
                            FirstCR = BackStr.IndexOf("_", DelimitedName.Length) + 1
                            NameNum = CInt(Mid(BackStr, DelimitedName.Length + 1, FirstCR - DelimitedName.Length - 1))
                            If NameNum > LargestFound Then LargestFound = NameNum

                        End If
                    Next

                    ' LargestFound starts at 1, so the first line on a chart gets ID 2.
                    Dim INewNameID As Integer = LargestFound + 1

                    'BE CAREFUL WITH THE DEFAULT VALUES OF ROWS
                    Dim BEGRangeName As String = DelimitedName & INewNameID & "_BEG"
                    Dim ENDRangeName As String = DelimitedName & INewNameID & "_END"

                    ' Three adjacent columns are used: Column holds the BEG/END labels, Column2
                    ' holds the points and Column3 holds the values.
                    Dim Column As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn)
                    Dim Column2 As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 1)
                    Dim Column3 As String = GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 2)

                    Dim GenName As String = Replace(DelimitedName, VELBENO_Language.Prefix, VELBENO_Language.PrefixCht) & INewNameID & "_GEN"
                    Dim PointsName As String = DelimitedName & INewNameID & "_POS"
                    Dim ValuesName As String = DelimitedName & INewNameID & "_VAL"

                    Dim NewBaseName = "VELBENO Line " & CStr(INewNameID)

                    Cells = formatSheet.Cells


                    ' Searching backwards by rows for "*" finds the last non-empty row, so the
                    ' block starts on the row after it. On an empty sheet, Find returns Nothing
                    ' and reading .Row throws.
                    Dim StartRow As Long = Cells.Find("*", , , , XlSearchOrder.xlByRows, XlSearchDirection.xlPrevious).Row + 1

                    ' The block covers four rows. StartRow holds the BEG label, StartRow+1 and
                    ' StartRow+2 hold the two data rows, and StartRow+3 holds the END label.
                    range_BEG = formatSheet.Range(Column & CStr(StartRow))
                    range_BEG.Value = BEGRangeName

                    range_END = formatSheet.Range(Column & CStr(StartRow + 3))
                    range_END.Value = ENDRangeName


                    'Defining name range
                    NewName_BEG = rnames.Add(GenName, formatSheet.Range(range_BEG.Address & ":" & range_END.Address), DisplayNamesinFormulas)


                    temprange = formatSheet.Range(Column2 & CStr(StartRow + 1))
                    ' For BAR charts each point is moved down by 0.5, so a FirstPoint of 3 is
                    ' stored as 2.5.
                    If UpdateWhichChart = "BAR" Then
                        temprange.Value = FirstPoint - 0.5
                    Else
                        temprange.Value = FirstPoint
                    End If
                    temprange = Nothing

                    temprange = formatSheet.Range(Column2 & CStr(StartRow + 2))
                    If UpdateWhichChart = "BAR" Then
                        temprange.Value = SecondPoint - 0.5
                    Else
                        temprange.Value = SecondPoint
                    End If
                    temprange = Nothing

                    'Defining name range
                    NewName_Points = rnames.Add(PointsName, formatSheet.Range(Column2 & CStr(StartRow + 1) & ":" & Column2 & CStr(StartRow + 2)), DisplayNamesinFormulas)


                    ' The series reference qualifies the workbook-level name with the active
                    ' sheet's name, not with the calculation sheet's name.
                    Dim SheetEN = "'" & activeWorkSheet.Name & "'!" & PointsName

                    temprange = formatSheet.Range(Column3 & CStr(StartRow + 1))
                    temprange.Value = FirstValue
                    temprange = Nothing

                    temprange = formatSheet.Range(Column3 & CStr(StartRow + 2))
                    temprange.Value = SecondValue
                    temprange = Nothing

                    'Defining name range
                    NewName_Values = rnames.Add(ValuesName, formatSheet.Range(Column3 & CStr(StartRow + 1) & ":" & Column3 & CStr(StartRow + 2)), DisplayNamesinFormulas)

                    Dim SheetRN = "'" & activeWorkSheet.Name & "'!" & ValuesName

                    ' A new series is added only after all three names exist, because its Values
                    ' and XValues refer to them by name.
                    newseriell = seriellist.NewSeries
                    With newseriell
                        ' -4169 is XlChartType.xlXYScatter, so the two points are plotted at exact
                        ' coordinates rather than by category index.
                        .ChartType = -4169

                        .Name = NewBaseName
                        ' In the first group of chart types the values run along Y. In the second
                        ' group the axes are swapped, so the positions feed Values. A type in
                        ' neither list leaves the series without data.
                        Select Case UpdateWhichChart
                            Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "FOOTHOR", "STACKEDHORSTD"
                                .Values = SheetRN
                                .XValues = SheetEN
                            Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                                .Values = SheetEN
                                .XValues = SheetRN
                        End Select
                        ' -4142 is xlMarkerStyleNone, so only the line is drawn, in blue with a
                        ' weight of 2.
                        .MarkerStyle = -4142

                        .Format.Line.Visible = True
                        .Format.Line.ForeColor.RGB = RGB(0, 0, 255)
                        .Format.Line.Weight = 2
                        .Format.Fill.Visible = True
                        .Format.Fill.Solid()
                    End With
                Else
                    MsgBox(VELBENO_Language.MsgYouHaveNotSelectedChart, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                End If

            Catch ex As Exception
                ' Errors are logged and not rethrown. Cells and names already written before the
                ' failure stay in the workbook.
                Log.Error(ex, "Error during line creation")
            Finally
                ' Releases run newest first. The Finally block covers the early Exit Sub paths and
                ' the error path as well.
                VELBENO_COM.Release(newseriell)
                VELBENO_COM.Release(seriellist)
                VELBENO_COM.Release(temprange)
                VELBENO_COM.Release(range_END)
                VELBENO_COM.Release(range_BEG)
                VELBENO_COM.Release(NewName_BEG)
                VELBENO_COM.Release(NewName_Values)
                VELBENO_COM.Release(NewName_Points)
                VELBENO_COM.Release(TempName)
                VELBENO_COM.Release(formulachart)
                VELBENO_COM.Release(shape)
                VELBENO_COM.Release(shapes)
                VELBENO_COM.Release(chartarea)
                VELBENO_COM.Release(rnames)
                VELBENO_COM.Release(selection)
                VELBENO_COM.Release(Cells)
                VELBENO_COM.Release(formatSheet)
                VELBENO_COM.Release(activeWorkSheet)
                VELBENO_COM.Release(workbook)
            End Try
        End Sub


    End Class


End Class
