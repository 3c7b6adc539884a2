' Adds a shaded band between a bottom and a top value to the chart whose chart area is selected,
' but only for charts whose first embedded shape carries the add-in's chart prefix. The shape name
' is split into a chart kind and a stem. The workbook's names are scanned for the next free band
' number, and the chart's series are scanned for how far the category axis reaches. Bottom values,
' top values and their difference are written as a new block below the last used row of the
' calculation sheet and exposed through workbook names. Two scatter series plot those names, and
' wide translucent minus error bars on the top series fill the gap between the two lines.
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports ObroVik.XL
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports NLog

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Bands_Lines

        ''' <summary>
        ''' BottomBand and TopBand are written unchanged into every row of the new block, so both
        ''' band edges are flat lines. The method returns nothing. Problems reach the user as
        ''' message boxes for a wrong selection or a chart from outside the add-in, and are logged
        ''' for any other exception.
        ''' </summary>
        Public Shared Sub Bands_Create(ByVal BottomBand As Double, ByVal TopBand As Double)
            ' Starts at 0 and only ever grows. It ends as the largest point count, XValues upper
            ' bound or qualifying category value seen in the measured series, and it sets how many
            ' rows the band block gets.
            Dim BandAxisMax As Double
            Dim appxl As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            ' Passed as Visible to all four names.Add calls, so the band names show in Excel's
            ' name list only when this setting is True.
            Dim Sheet_Language As Boolean = VELBENO_Language.CalcSheetNamesVisible
            Dim wb As Excel.Workbook = Nothing
            Dim ws As Excel.Worksheet = Nothing
            Dim ws_Calc As Excel.Worksheet = Nothing
            Dim rng As Excel.Range = Nothing
            Dim Selection As Object = Nothing
            Dim names As Excel.Names = Nothing
            Dim chaarea As Excel.ChartArea = Nothing
            Dim shps As Excel.Shapes = Nothing
            Dim shp As Excel.Shape = Nothing
            Dim chrt As Excel.Chart = Nothing
            Dim nName As Excel.Name = Nothing
            Dim nmBAND_GEN As Excel.Name = Nothing
            Dim nmBAND_BOT As Excel.Name = Nothing
            Dim nmBAND_TOP As Excel.Name = Nothing
            Dim nmBAND_DIFF As Excel.Name = Nothing
            Dim rngGEN As Excel.Range = Nothing
            Dim rngEND As Excel.Range = Nothing
            Dim rngBOT As Excel.Range = Nothing
            Dim rngTOP As Excel.Range = Nothing
            Dim rngDIFF As Excel.Range = Nothing
            Dim SerColl As Excel.SeriesCollection = Nothing
            Dim srs As Excel.Series = Nothing
            Dim BandBot As Excel.Series = Nothing
            Dim Bandtop As Excel.Series = Nothing
            Dim pts As Excel.Points = Nothing
            Dim ErrBars As Excel.ErrorBars = Nothing

            Try
                Dim AxisCheck As Double
                ' Leaves before anything is read or written when the protection check reports
                ' True. The Finally block still runs on Exit Sub, but every local is still Nothing
                ' at this point.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then
                    Exit Sub
                End If
                appxl.ScreenUpdating = True
                wb = appxl.ActiveWorkbook
                ws = CType(appxl.ActiveSheet, Excel.Worksheet)
                names = wb.Names
                ' The calculation sheet is looked up by its configured name. If no sheet has that
                ' name, the indexer throws and the outer Catch logs it before any cell is touched.
                ws_Calc = CType(wb.Worksheets(VELBENO_Language.CalcSheetName), Excel.Worksheet)
                Selection = appxl.Selection
                ' TypeName gives the COM class name of the selection. Only a selected chart area
                ' leads to band creation; a selected series, axis, plot area or cell range falls
                ' to Case Else.
                Select Case TypeName(Selection)
                    Case "ChartArea"
                        chaarea = CType(Selection, Excel.ChartArea)
                        ' The chart is the chart area's Parent. Its Shapes identify whether it is
                        ' an add-in chart, and its SeriesCollection is both measured and extended
                        ' below.
                        chrt = CType(chaarea.Parent, Excel.Chart)
                        shps = chrt.Shapes
                        SerColl = chrt.SeriesCollection
                        Dim NoLink As Boolean
                        NoLink = False
                        ' Add-in charts are recognised by the name of their first embedded shape,
                        ' which must contain PrefixCht. A chart without shapes makes Item(1)
                        ' throw, and that is handled exactly like a foreign name.
                        Try
                            shp = shps.Item(1)
                            If shp.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                NoLink = True
                            End If
                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            NoLink = True
                        End Try
                        ' Exit Sub here still passes through Finally, so the chart, shapes and
                        ' selection obtained so far are released.
                        If NoLink = True Then Exit Sub
                        Dim shpdefblank As String = shp.Name
                        ' The shape name is read as stem, chart kind and suffix. shpstring is the
                        ' text between the second underscore and "#". IndexOf is zero-based while
                        ' Mid is one-based, hence the +2. For a name "AB_CD_LINE#3" the second
                        ' underscore is at 5 and "#" at 10, so the length is 10-5-1 = 4 and Mid
                        ' from position 7 yields "LINE".
                        Dim startpos As Integer = shp.Name.IndexOf("#")
                        Dim stringpos As Integer = shp.Name.IndexOf("_", shp.Name.IndexOf("_") + 1)
                        Dim shpstringlen As Integer = startpos - stringpos - 1
                        Dim shpstring As String = Mid(shp.Name, stringpos + 2, shpstringlen)
                        ' Everything before "#" with PrefixCht swapped for Prefix; this stem ties
                        ' all band names to this particular chart.
                        Dim shpStartCH As String = Replace(Left(shp.Name, startpos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        Dim n As Integer
                        Dim nLast As Integer
                        Dim nn As Integer
                        Dim sFirstPart As String
                        Dim wsName As String
                        Dim i As Integer
                        Dim j As Integer
                        nLast = 0
                        ' Every band name for this chart begins with this stem, immediately
                        ' followed by the band number and an underscore.
                        sFirstPart = shpStartCH & "_WTXBAND"
                        ' Finds the highest band number already present. Each matching name is
                        ' read as if it starts with sFirstPart. For a stem of length 10 and a name
                        ' ending "12_TOP", IndexOf("_", 10) is 12, j becomes 13, and Mid from
                        ' position 11 for 13-10-1 = 2 characters gives 12. A matching name whose
                        ' text after the stem is not a number makes CInt throw, which aborts the
                        ' call through the outer Catch.
                        For nn = 1 To names.Count

                            nName = CType(names(nn), Excel.Name)
                            wsName = nName.Name
                            If wsName.Contains(sFirstPart) Then
                                j = wsName.IndexOf("_", sFirstPart.Length) + 1
                                n = CInt(Mid(wsName, sFirstPart.Length + 1, j - sFirstPart.Length - 1))
                                If n > nLast Then
                                    nLast = n
                                End If
                            End If
                        Next nn
                        ' The new band gets one more than the highest number found, so the first
                        ' band on a chart is 1 and later bands never reuse a number below the
                        ' current maximum.
                        nLast = nLast + 1
                        Dim NameBoxBeg As String
                        Dim NameBoxEnd As String
                        Dim shpStart As String
                        ' These two strings are plain marker texts written into cells at the top
                        ' and bottom of the band's block, not workbook names.
                        NameBoxBeg = sFirstPart & CStr(nLast) & "_BEG"
                        NameBoxEnd = sFirstPart & CStr(nLast) & "_END"

                        Dim shpRLETTERBeg As String
                        Dim shpRLETTERBegVal As String
                        Dim shpRLETTEREndVal As String
                        Dim shpRLETTERTypVal As String
                        ' Four adjacent calculation-sheet columns starting at CalcSheetFirstColumn
                        ' hold, in order, the markers, the bottom values, the top values and the
                        ' difference formula.
                        shpRLETTERBeg = GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn))
                        shpRLETTERBegVal = GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 1))
                        shpRLETTEREndVal = GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 2))
                        shpRLETTERTypVal = GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 3))
                        ' Converts the stem back to the chart prefix. Only the _GEN name carries
                        ' PrefixCht, while _BOT, _TOP and _DIFF keep Prefix.
                        shpStart = Replace(sFirstPart, VELBENO_Language.Prefix, VELBENO_Language.PrefixCht)
                        Dim SeriesNameGEN As String
                        Dim SeriesNameBOT As String
                        Dim SeriesNameTOP As String
                        Dim SeriesNameDIFF As String
                        Dim strReferenceBOT As String
                        Dim strReferenceTOP As String
                        SeriesNameGEN = shpStart & CStr(nLast) & "_GEN"
                        SeriesNameBOT = sFirstPart & CStr(nLast) & "_BOT"
                        SeriesNameTOP = sFirstPart & CStr(nLast) & "_TOP"
                        SeriesNameDIFF = sFirstPart & CStr(nLast) & "_DIFF"
                        Dim SerBandBot As String
                        Dim serBandTop As String
                        ' Legend names of the two new series, numbered like the workbook names so
                        ' several bands on one chart stay distinguishable.
                        SerBandBot = "VELBENO Band bottom " & CStr(nLast)
                        serBandTop = "VELBENO Band top " & CStr(nLast)

                        ' The chart kind decides which series count toward the axis extent and
                        ' which of their values are read. A kind not listed here leaves
                        ' BandAxisMax at 0, so the block gets a single value row.
                        Select Case shpstring
                            Case "COLUMN"
                                ' Each series is measured three ways: its point count, the upper
                                ' bound of its XValues array, and each category value itself.
                                ' Assigning a text category to the Double AxisCheck throws, which
                                ' ends that series' value scan. The empty Catch keeps the maximum
                                ' reached so far.
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    AxisCheck = CDbl(pts.Count)
                                    If AxisCheck > BandAxisMax Then
                                        BandAxisMax = AxisCheck
                                    End If
                                    Try
                                        ' For the one-based arrays that XValues returns, the upper
                                        ' bound equals the number of categories. If XValues is not
                                        ' an array, UBound throws and the step is skipped.
                                        AxisCheck = UBound(srs.XValues)
                                        If AxisCheck > BandAxisMax Then
                                            BandAxisMax = AxisCheck
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        For j = LBound(srs.XValues) To UBound(srs.XValues)
                                            AxisCheck = srs.XValues(j)
                                            If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                BandAxisMax = AxisCheck
                                            End If
                                        Next j
                                    Catch ex As Exception
                                    End Try
                                    ' Clearing the references each pass leaves only the current
                                    ' series and points for the Finally block to release.
                                    pts = Nothing
                                    srs = Nothing
                                Next i
                            ' Series whose formula text contains VAL, SCALE or LAB_POS are left
                            ' out of the measurement; every other series is measured as for
                            ' COLUMN.
                            Case "BAR"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    Dim sRefFormula As String
                                    sRefFormula = CStr(srs.Formula)
                                    ' Contains is a case-sensitive substring test, so "VAL" also
                                    ' excludes any series whose references contain a longer token
                                    ' that includes it.
                                    If sRefFormula.Contains("VAL") = False Then
                                        If sRefFormula.Contains("SCALE") = False Then
                                            If sRefFormula.Contains("LAB_POS") = False Then
                                                AxisCheck = CDbl(pts.Count)
                                                If AxisCheck > BandAxisMax Then
                                                    BandAxisMax = AxisCheck
                                                End If
                                                Try
                                                    AxisCheck = UBound(srs.XValues)
                                                    If AxisCheck > BandAxisMax Then
                                                        BandAxisMax = AxisCheck
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                                Try
                                                    For j = LBound(srs.XValues) To UBound(srs.XValues)
                                                        AxisCheck = srs.XValues(j)
                                                        If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                            BandAxisMax = AxisCheck
                                                        End If
                                                    Next j
                                                Catch ex As Exception
                                                End Try
                                                pts = Nothing
                                                srs = Nothing
                                            End If
                                        End If
                                    End If
                                Next i
                            ' Measured like COLUMN, but with an explicit CDbl. A non-numeric
                            ' category still throws and ends the value scan for that series.
                            Case "LINE"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    AxisCheck = CDbl(pts.Count)
                                    If AxisCheck > BandAxisMax Then
                                        BandAxisMax = AxisCheck
                                    End If
                                    Try
                                        AxisCheck = UBound(srs.XValues)
                                        If AxisCheck > BandAxisMax Then
                                            BandAxisMax = AxisCheck
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        For j = LBound(srs.XValues) To UBound(srs.XValues)
                                            AxisCheck = CDbl(srs.XValues(j))
                                            If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                BandAxisMax = AxisCheck
                                            End If
                                        Next j
                                    Catch ex As Exception
                                    End Try
                                    pts = Nothing
                                    srs = Nothing
                                Next i
                            ' Only numeric X values count here, with no point count or array
                            ' bound. A series whose name contains "Axis support" adds 1 to the
                            ' running maximum before its values are read. With a maximum of 4 and
                            ' such a series whose values reach 3, the result is 5.
                            Case "STEP"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    Try
                                        If srs.Name.Contains("Axis support") Then BandAxisMax = BandAxisMax + 1
                                        For j = LBound(srs.XValues) To UBound(srs.XValues)
                                            AxisCheck = srs.XValues(j)
                                            If IsNumeric(AxisCheck) Then
                                                If AxisCheck > BandAxisMax Then
                                                    BandAxisMax = AxisCheck
                                                End If
                                            End If
                                        Next j
                                    Catch ex As Exception
                                    End Try
                                    pts = Nothing
                                    srs = Nothing
                                Next i
                            ' Point count and XValues bound count for every series. The category
                            ' values themselves are read only from series whose formula contains
                            ' LAB_FREE.
                            Case "WATERFALLHOR"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    AxisCheck = CDbl(pts.Count)
                                    If AxisCheck > BandAxisMax Then
                                        BandAxisMax = AxisCheck
                                    End If
                                    Try
                                        AxisCheck = UBound(srs.XValues)
                                        If AxisCheck > BandAxisMax Then
                                            BandAxisMax = AxisCheck
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    If srs.Formula().Contains("LAB_FREE") Then
                                        Try
                                            For j = LBound(srs.XValues) To UBound(srs.XValues)
                                                AxisCheck = srs.XValues(j)
                                                If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                    BandAxisMax = AxisCheck
                                                End If
                                            Next j
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    pts = Nothing
                                    srs = Nothing
                                Next i
                            ' Five substrings exclude a series here: VAL, LABWART, YVALS, CONNECT
                            ' and SCALE.
                            Case "WATERFALLVER"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    Dim sRefFormula As String
                                    sRefFormula = CStr(srs.Formula)
                                    If sRefFormula.Contains("VAL") = False Then
                                        If sRefFormula.Contains("LABWART") = False Then
                                            If sRefFormula.Contains("YVALS") = False Then
                                                If sRefFormula.Contains("CONNECT") = False Then
                                                    If sRefFormula.Contains("SCALE") = False Then
                                                        AxisCheck = CDbl(pts.Count)
                                                        If AxisCheck > BandAxisMax Then
                                                            BandAxisMax = AxisCheck
                                                        End If
                                                        Try
                                                            AxisCheck = UBound(srs.XValues)
                                                            If AxisCheck > BandAxisMax Then
                                                                BandAxisMax = AxisCheck
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                        ' For LAB_FREE series this kind reads the series'
                                                        ' Values rather than its XValues, so plotted values
                                                        ' can stretch the band's extent.
                                                        If srs.Formula().Contains("LAB_FREE") Then
                                                            Try
                                                                For j = LBound(srs.Values) To UBound(srs.Values)
                                                                    AxisCheck = CDbl(srs.Values(j))
                                                                    If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                                        BandAxisMax = AxisCheck
                                                                    End If
                                                                Next j
                                                            Catch ex As Exception
                                                            End Try
                                                        End If
                                                        pts = Nothing
                                                        srs = Nothing
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Next i
                            ' Measured the same way as LINE, with the explicit CDbl on each
                            ' category value.
                            Case "FOOTHOR"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    AxisCheck = CDbl(pts.Count)
                                    If AxisCheck > BandAxisMax Then
                                        BandAxisMax = AxisCheck
                                    End If
                                    Try
                                        AxisCheck = UBound(srs.XValues)
                                        If AxisCheck > BandAxisMax Then
                                            BandAxisMax = AxisCheck
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        For j = LBound(srs.XValues) To UBound(srs.XValues)
                                            AxisCheck = CDbl(srs.XValues(j))
                                            If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                BandAxisMax = AxisCheck
                                            End If
                                        Next j
                                    Catch ex As Exception
                                    End Try
                                    pts = Nothing
                                    srs = Nothing
                                Next i
                            ' Uses the same exclusion of VAL, SCALE and LAB_POS series as BAR,
                            ' with explicit CDbl on each value.
                            Case "FOOTVER"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    Dim sRefFormula As String
                                    sRefFormula = CStr(srs.Formula)
                                    If sRefFormula.Contains("VAL") = False Then
                                        If sRefFormula.Contains("SCALE") = False Then
                                            If sRefFormula.Contains("LAB_POS") = False Then
                                                AxisCheck = CDbl(pts.Count)
                                                If AxisCheck > BandAxisMax Then
                                                    BandAxisMax = AxisCheck
                                                End If
                                                Try
                                                    AxisCheck = UBound(srs.XValues)
                                                    If AxisCheck > BandAxisMax Then
                                                        BandAxisMax = AxisCheck
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                                Try
                                                    For j = LBound(srs.XValues) To UBound(srs.XValues)
                                                        AxisCheck = CDbl(srs.XValues(j))
                                                        If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                            BandAxisMax = AxisCheck
                                                        End If
                                                    Next j
                                                Catch ex As Exception
                                                End Try
                                                pts = Nothing
                                                srs = Nothing
                                            End If
                                        End If
                                    End If
                                Next i
                            ' Uses the same exclusion and measurement as FOOTVER.
                            Case "TORNADO"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    Dim sRefFormula As String
                                    sRefFormula = CStr(srs.Formula)
                                    If sRefFormula.Contains("VAL") = False Then
                                        If sRefFormula.Contains("SCALE") = False Then
                                            If sRefFormula.Contains("LAB_POS") = False Then
                                                AxisCheck = CDbl(pts.Count)
                                                If AxisCheck > BandAxisMax Then
                                                    BandAxisMax = AxisCheck
                                                End If
                                                Try
                                                    AxisCheck = UBound(srs.XValues)
                                                    If AxisCheck > BandAxisMax Then
                                                        BandAxisMax = AxisCheck
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                                Try
                                                    For j = LBound(srs.XValues) To UBound(srs.XValues)
                                                        AxisCheck = CDbl(srs.XValues(j))
                                                        If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                            BandAxisMax = AxisCheck
                                                        End If
                                                    Next j
                                                Catch ex As Exception
                                                End Try
                                                pts = Nothing
                                                srs = Nothing
                                            End If
                                        End If
                                    End If
                                Next i
                            ' Measured exactly as COLUMN, with implicit conversion of each
                            ' category value.
                            Case "STACKEDHORSTD"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    AxisCheck = CDbl(pts.Count)
                                    If AxisCheck > BandAxisMax Then
                                        BandAxisMax = AxisCheck
                                    End If
                                    Try
                                        AxisCheck = UBound(srs.XValues)
                                        If AxisCheck > BandAxisMax Then
                                            BandAxisMax = AxisCheck
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        For j = LBound(srs.XValues) To UBound(srs.XValues)
                                            AxisCheck = srs.XValues(j)
                                            If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                BandAxisMax = AxisCheck
                                            End If
                                        Next j
                                    Catch ex As Exception
                                    End Try
                                    pts = Nothing
                                    srs = Nothing
                                Next i
                            ' Uses the same exclusion of VAL, SCALE and LAB_POS series as BAR and
                            ' measures the rest as COLUMN does.
                            Case "STACKEDVERSTD"
                                For i = 1 To SerColl.Count
                                    srs = SerColl.Item(i)
                                    pts = srs.Points
                                    Dim sRefFormula As String
                                    sRefFormula = CStr(srs.Formula)
                                    If sRefFormula.Contains("VAL") = False Then
                                        If sRefFormula.Contains("SCALE") = False Then
                                            If sRefFormula.Contains("LAB_POS") = False Then
                                                AxisCheck = CDbl(pts.Count)
                                                If AxisCheck > BandAxisMax Then
                                                    BandAxisMax = AxisCheck
                                                End If
                                                Try
                                                    AxisCheck = UBound(srs.XValues)
                                                    If AxisCheck > BandAxisMax Then
                                                        BandAxisMax = AxisCheck
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                                Try
                                                    For j = LBound(srs.XValues) To UBound(srs.XValues)
                                                        AxisCheck = srs.XValues(j)
                                                        If IsNumeric(AxisCheck) And AxisCheck > BandAxisMax Then
                                                            BandAxisMax = AxisCheck
                                                        End If
                                                    Next j
                                                Catch ex As Exception
                                                End Try
                                                pts = Nothing
                                                srs = Nothing
                                            End If
                                        End If
                                    End If
                                Next i
                        End Select
                        ' Both band series take their X values from the series named exactly
                        ' "Axis". Its one-based XValues are shifted into the zero-based two-slot
                        ' ArrAxis, so that series must carry at most two X values. A third would
                        ' index past ArrAxis(1) and throw into the outer Catch. Without an "Axis"
                        ' series, both slots stay Nothing.
                        Dim ArrAxis(0 To 1) As Object
                        Dim m As Integer
                        For m = 1 To SerColl.Count
                            srs = SerColl.Item(m)
                            If srs.Name = "Axis" Then
                                For n = LBound(srs.XValues) To UBound(srs.XValues)
                                    ArrAxis(n - 1) = srs.XValues(n)
                                Next n
                                Exit For
                            End If
                            srs = Nothing
                        Next m
                        rng = ws_Calc.Cells
                        ' Searching backwards by rows for "*" finds the last row holding anything
                        ' on the calculation sheet; the new block starts on the row below. On an
                        ' empty sheet Find returns Nothing, reading Row throws, and the call ends
                        ' in the outer Catch.
                        Dim LastRow As Long = rng.Find(What:="*",
                                                         SearchOrder:=XlSearchOrder.xlByRows,
                                                         SearchDirection:=XlSearchDirection.xlPrevious).Row + 1
                        ' The begin marker goes on the first row of the block and the end marker
                        ' three rows further down; the _GEN name spans those four rows of the
                        ' first column.
                        rngGEN = ws_Calc.Range(shpRLETTERBeg & CStr(LastRow))
                        rngGEN.Value = NameBoxBeg
                        rngEND = ws_Calc.Range(shpRLETTERBeg & CStr(LastRow + 3))
                        rngEND.Value = NameBoxEnd
                        ' Every optional parameter is passed as Missing so COM interop treats it
                        ' as omitted. Only Name, RefersTo and Visible are actually set.
                        nmBAND_GEN = names.Add(Name:=SeriesNameGEN, RefersTo:=ws_Calc.Range(rngGEN.Address(ReferenceStyle:=XlReferenceStyle.xlA1) & ":" & rngEND.Address(ReferenceStyle:=XlReferenceStyle.xlA1)), Visible:=Sheet_Language, MacroType:=Reflection.Missing.Value, ShortcutKey:=Reflection.Missing.Value, Category:=Reflection.Missing.Value, NameLocal:=Reflection.Missing.Value, RefersToLocal:=Reflection.Missing.Value, CategoryLocal:=Reflection.Missing.Value, RefersToR1C1:=Reflection.Missing.Value, RefersToR1C1Local:=Reflection.Missing.Value)
                        Dim valNumberOfPoints As Integer
                        ' RoundDown to zero digits truncates, for example 5.5 to 5. That count
                        ' plus one rows are filled, so 5 gives six rows, LastRow+1 through
                        ' LastRow+6.
                        valNumberOfPoints = CInt(appxl.WorksheetFunction.RoundDown(BandAxisMax, 0))
                        Dim ArrBandAxis() As Double
                        ReDim ArrBandAxis(0 To valNumberOfPoints)

                        For n = 0 To valNumberOfPoints
                            If n = valNumberOfPoints Then
                                ArrBandAxis(n) = BandAxisMax
                            Else
                                ArrBandAxis(n) = n
                            End If
                        Next n
                        ' Every row receives the same BottomBand, so the bottom series plots as a
                        ' level line across the chart.
                        For nn = 1 To valNumberOfPoints + 1
                            rngBOT = ws_Calc.Range(shpRLETTERBegVal & CStr(LastRow + nn))
                            rngBOT.Value = BottomBand
                            rngBOT = Nothing
                        Next nn
                        ' The _BOT name covers exactly the rows just filled in the second column,
                        ' LastRow+1 to LastRow+valNumberOfPoints+1.
                        nmBAND_BOT = names.Add(Name:=SeriesNameBOT, RefersTo:=ws_Calc.Range(shpRLETTERBegVal & CStr(LastRow + 1) & ":" & shpRLETTERBegVal & CStr((LastRow + valNumberOfPoints + 1))), Visible:=Sheet_Language, MacroType:=Reflection.Missing.Value, ShortcutKey:=Reflection.Missing.Value, Category:=Reflection.Missing.Value, NameLocal:=Reflection.Missing.Value, RefersToLocal:=Reflection.Missing.Value, CategoryLocal:=Reflection.Missing.Value, RefersToR1C1:=Reflection.Missing.Value, RefersToR1C1Local:=Reflection.Missing.Value)
                        ' Series reference text made of the quoted active-sheet name, "!" and the
                        ' new name; the quotes keep sheet names with spaces valid.
                        strReferenceBOT = "'" & ws.Name & "'" & "!" & SeriesNameBOT
                        ' The top values fill the same rows in the third column, one cell per
                        ' bottom value.
                        For nn = 1 To valNumberOfPoints + 1
                            rngTOP = ws_Calc.Range(shpRLETTEREndVal & CStr(LastRow + nn))
                            rngTOP.Value = TopBand
                            rngTOP = Nothing
                        Next nn
                        nmBAND_TOP = names.Add(Name:=SeriesNameTOP, RefersTo:=ws_Calc.Range(shpRLETTEREndVal & CStr(LastRow + 1) & ":" & shpRLETTEREndVal & CStr((LastRow + valNumberOfPoints + 1))), Visible:=Sheet_Language, MacroType:=Reflection.Missing.Value, ShortcutKey:=Reflection.Missing.Value, Category:=Reflection.Missing.Value, NameLocal:=Reflection.Missing.Value, RefersToLocal:=Reflection.Missing.Value, CategoryLocal:=Reflection.Missing.Value, RefersToR1C1:=Reflection.Missing.Value, RefersToR1C1Local:=Reflection.Missing.Value)
                        strReferenceTOP = "'" & ws.Name & "'" & "!" & SeriesNameTOP
                        ' One formula cell in the fourth column subtracts the first bottom cell
                        ' from the first top cell. Because all rows hold the same pair, one
                        ' difference serves every point: bottom 20 and top 35 give 15.
                        rngDIFF = ws_Calc.Range(shpRLETTERTypVal & CStr(LastRow + 1))

                        rngBOT = ws_Calc.Range(shpRLETTERBegVal & CStr(LastRow + 1))
                        rngTOP = ws_Calc.Range(shpRLETTEREndVal & CStr(LastRow + 1))

                        rngDIFF.Formula = ("=" & rngTOP.Address(ReferenceStyle:=XlReferenceStyle.xlA1) & "-" & rngBOT.Address(ReferenceStyle:=XlReferenceStyle.xlA1))
                        rngTOP = Nothing

                        rngBOT = Nothing
                        rngDIFF = Nothing
                        ' The _DIFF name points at that single cell; the top series' custom error
                        ' bars read it as their minus amount.
                        nmBAND_DIFF = names.Add(Name:=SeriesNameDIFF, RefersTo:=ws_Calc.Range(shpRLETTERTypVal & CStr(LastRow + 1)), Visible:=Sheet_Language, MacroType:=Reflection.Missing.Value, ShortcutKey:=Reflection.Missing.Value, Category:=Reflection.Missing.Value, NameLocal:=Reflection.Missing.Value, RefersToLocal:=Reflection.Missing.Value, CategoryLocal:=Reflection.Missing.Value, RefersToR1C1:=Reflection.Missing.Value, RefersToR1C1Local:=Reflection.Missing.Value)
                        Dim ErBarRef As String
                        ErBarRef = "'" & ws.Name & "'" & "!" & SeriesNameDIFF
                        ' First new series: scatter type, no markers, a 2-point blue line and no
                        ' fill. Its Y values come from the _BOT name and its X values from
                        ' ArrAxis.
                        BandBot = SerColl.NewSeries()

                        With BandBot
                            .ChartType = XlChartType.xlXYScatter
                            .Name = SerBandBot
                            .Values = strReferenceBOT
                            .XValues = ArrAxis
                            .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                            .Format.Line.Visible = MsoTriState.msoTrue
                            .Format.Line.ForeColor.RGB = (RGB(0, 0, 255))
                            .Format.Line.Weight = 2
                            .Format.Fill.Visible = MsoTriState.msoFalse
                        End With
                        ' Second new series, styled the same way and plotting the _TOP name. It
                        ' also carries the error bars that shade the band.
                        Bandtop = SerColl.NewSeries()
                        With Bandtop
                            .ChartType = XlChartType.xlXYScatter
                            .Name = serBandTop
                            .Values = strReferenceTOP
                            .XValues = ArrAxis
                            .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                            .Format.Line.Visible = MsoTriState.msoTrue
                            .Format.Line.ForeColor.RGB = (RGB(0, 0, 255))
                            .Format.Line.Weight = 2
                            .Format.Fill.Visible = MsoTriState.msoFalse
                            ' For these kinds the error bars run along X, otherwise along Y. Only
                            ' the minus side is drawn, the plus amount is 0, and the minus length
                            ' is the _DIFF value. Each bar therefore reaches from the top value
                            ' back by top minus bottom and ends on the bottom line. The positional
                            ' call passes Direction, Include, Type, Amount and MinusValues in that
                            ' order.
                            If shpstring = "BAR" Or shpstring = "WATERFALLVER" Or shpstring = "FOOTVER" Or shpstring = "TORNADO" Or shpstring = "STACKEDVERSTD" Then
                                .ErrorBar(Direction:=XlErrorBarDirection.xlX, Include:=XlErrorBarInclude.xlErrorBarIncludeMinusValues, Type:=XlErrorBarType.xlErrorBarTypeCustom, Amount:=0, MinusValues:=ErBarRef)
                            Else
                                .ErrorBar(XlErrorBarDirection.xlY, XlErrorBarInclude.xlErrorBarIncludeMinusValues, XlErrorBarType.xlErrorBarTypeCustom, 0, ErBarRef)
                            End If
                            ErrBars = Bandtop.ErrorBars
                            ' The bars lose their caps and are given a weight of 15 * 100 with
                            ' 0.85 transparency, so each is drawn as a very wide, faint blue
                            ' stroke that shades the space between the two lines.
                            ErrBars.EndStyle = XlEndStyleCap.xlNoCap
                            With ErrBars
                                .Format.Line.ForeColor.RGB = (RGB(0, 0, 255))
                                .Format.Line.Transparency = 0.85
                                .Format.Line.Weight = 15 * 100
                            End With
                            ErrBars = Nothing
                        End With
                    Case Else
                        ' Any selection other than a chart area ends here with a notice, and
                        ' nothing in the workbook is changed.
                        MsgBox(VELBENO_Language.MsgYouHaveNotSelectedChart, vbInformation, VELBENO_Language.MsgBoxTITLE)
                End Select
            Catch ex As Exception
                ' The exception is only logged, with no message box. Cells and names written
                ' before the failure stay in the workbook, because nothing is rolled back.
                Log.Error(ex, "Error during band creation")
            Finally
                ' Runs after a normal finish, after every Exit Sub and after the Catch. Each COM
                ' object held in a local is passed to VELBENO_COM.Release, from error bars and
                ' series up through names, ranges and sheets to the workbook, including locals
                ' that are still Nothing.
                VELBENO_COM.Release(ErrBars)
                VELBENO_COM.Release(pts)
                VELBENO_COM.Release(Bandtop)
                VELBENO_COM.Release(BandBot)
                VELBENO_COM.Release(srs)
                VELBENO_COM.Release(SerColl)
                VELBENO_COM.Release(rngTOP)
                VELBENO_COM.Release(rngBOT)
                VELBENO_COM.Release(rngDIFF)
                VELBENO_COM.Release(rngEND)
                VELBENO_COM.Release(rngGEN)
                VELBENO_COM.Release(nmBAND_GEN)
                VELBENO_COM.Release(nmBAND_BOT)
                VELBENO_COM.Release(nmBAND_TOP)
                VELBENO_COM.Release(nmBAND_DIFF)
                VELBENO_COM.Release(nName)
                VELBENO_COM.Release(chrt)
                VELBENO_COM.Release(shp)
                VELBENO_COM.Release(shps)
                VELBENO_COM.Release(chaarea)
                VELBENO_COM.Release(names)
                VELBENO_COM.Release(Selection)
                VELBENO_COM.Release(rng)
                VELBENO_COM.Release(ws_Calc)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(wb)
            End Try
        End Sub
    End Class
End Class
