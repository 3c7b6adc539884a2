' Links the data labels of a selected chart's helper series to cells on the calculation sheet. The
' code reads the name of the chart's first shape to get the chart kind and the name prefix. It
' then searches the series formulas for one or two helper series (a positive and a negative side)
' that match that prefix. For each point that has no label yet, it switches the label on, and for
' some chart kinds it sets the label formula to the matching cell of a workbook name. Every COM
' object it acquires is passed to VELBENO_COM.Release, either right after use or in the Finally
' block.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Reflection
Imports System.Runtime.InteropServices

Partial Public Class VELBENO_ChartsMisc
Partial Public Class VELBENO_Labels


    ''' <summary>
    ''' Replace Labels for missing data points by formulas to original data.
    ''' It looks probably a little bit strange. I do this because I couldn't find any other way to do it right.
    ''' </summary>
    Public Shared Sub ReplaceMissingLabels(ByVal Series As Integer, Optional ByVal SeriesNameFromCbx As String = "")


        ' The add-in's running Excel instance supplies both the current selection and the active
        ' workbook. Everything below works on those two.
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application
        ExcelApp = AddinModule.CurrentInstance.ExcelApp

        ' Every COM reference is declared here and set to Nothing, so the Finally block can hand
        ' over whatever was acquired before a failure.
        Dim selObject As Object = Nothing
        Dim objDataset   As  Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim objWorksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim objNames As Microsoft.Office.Interop.Excel.Names = Nothing
        Dim objName As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim plotArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
        Dim chartArea As Microsoft.Office.Interop.Excel.ChartArea = Nothing
        Dim Shapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
        Dim Shape As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim xlChart As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim Serie As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim Seriescollection As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing
        Dim MissingSerie As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim MissingSerie2 As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim MissingSeries As Microsoft.Office.Interop.Excel.Points = Nothing
        Dim Point As Microsoft.Office.Interop.Excel.Point = Nothing
        Dim rPoint As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim rData As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim DataLabel As Microsoft.Office.Interop.Excel.DataLabel = Nothing

        Try

            selObject = ExcelApp.Selection
            objDataset = ExcelApp.ActiveWorkbook
            ' The name of this sheet goes into every label formula. If no sheet has that name, the
            ' lookup throws, the Catch block logs it, and no label is changed.
            objWorksheet = objDataset.Worksheets(VELBENO_Language.CalcSheetName)
            objNames = objDataset.Names

            ' Any other selection, such as a cell or a single series, makes the method end without
            ' doing anything.
            If TypeName(selObject) = "ChartArea" Or TypeName(selObject) = "PlotArea" Then
                If TypeName(selObject) = "ChartArea" Then
                    chartArea = selObject
                    ' If the parent is not a Chart, TryCast yields Nothing and the next line
                    ' throws. The Catch block then logs the error.
                    xlChart = TryCast(chartArea.Parent, Microsoft.Office.Interop.Excel.Chart)
                Else
                    plotArea = selObject
                    xlChart = TryCast(plotArea.Parent, Microsoft.Office.Interop.Excel.Chart)
                End If
                Shapes = xlChart.Shapes
                ' Called with no argument, SeriesCollection returns the whole collection. All
                ' helper series are searched in it by formula text.
                Seriescollection = xlChart.SeriesCollection()

                '  Find SeriesName in ShapeName to select right Series
                If Not Shapes.Item(1) Is Nothing Then

                    Shape = Shapes.Item(1)

                    Dim ChartName1 = Shape.Name

                    ' This is the index of the second underscore. For a name such as
                    ' "AB_CD_COLUMN#1", it is 5 and the "#" is at 12, so the length is 12 - 5 - 1
                    ' = 6.
                    Dim FirstDashPosition As Integer = Shape.Name.IndexOf("_", Shape.Name.IndexOf("_") + 1)
                    Dim SecoundDashPosition As Integer = Shape.Name.IndexOf("#")
                    Dim LengthOfSeriesName As Integer = SecoundDashPosition - FirstDashPosition - 1
                    ' Mid counts from 1, so FirstDashPosition + 2 is the character just after the
                    ' second underscore. In the example above, Mid(name, 7, 6) gives "COLUMN".
                    Dim MainSeriesName As String = Mid(Shape.Name, FirstDashPosition + 2, LengthOfSeriesName)

                    Dim ShapeNumber As String = Right(Left(Shape.Name, SecoundDashPosition + 2), 1)

                    ' The prefix is everything before the "#". If the name has no "#", IndexOf
                    ' returns -1, the Left and Mid calls fail on a negative length, and the error
                    ' is logged.
                    Dim prefix As String = Replace(Left(Shape.Name, SecoundDashPosition), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)  '----------------------  CHT or CMP -> prefix to chartvirtual -------------------

                    Dim Prefix2 As String = ""
                    Dim Prefix3 As String = ""

                    ' The chart kind decides which helper series names are searched. The kind must
                    ' match one of these literal strings exactly, otherwise both helper series
                    ' stay Nothing.
                    Select Case MainSeriesName
                        Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                            ' A Series value of 1 picks the front helper series. Any other value
                            ' picks the back one. Both a plus (PL) and a minus (MN) helper series
                            ' are looked up.
                            If Series = 1 Then
                                Prefix2 = prefix & "_LAB_FRONT_VAL_PL"
                                Prefix3 = prefix & "_LAB_FRONT_VAL_MN"
                            Else
                                Prefix2 = prefix & "_LAB_BACK_VAL_PL"

                                Prefix3 = prefix & "_LAB_BACK_VAL_MN"
                            End If
                            ' The loop runs from the last series down to the first, so if several
                            ' formulas contain the text, the match with the lowest index is the
                            ' one kept.
                            For i = Seriescollection.Count To 1 Step -1
                                Serie = Seriescollection.Item(i)
                                If Serie.Formula.Contains(Prefix2) Then
                                    MissingSerie = Serie
                                End If
                                If Serie.Formula.Contains(Prefix3) Then
                                    MissingSerie2 = Serie
                                End If
                            Next i
                        ' Line and step charts ignore the Series argument and pick the line by the
                        ' combobox text instead.
                        Case "LINE", "STEP"
                            Dim tpSeriesList As System.Collections.Generic.Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
                            tpSeriesList.Add(1, VELBENO_Language.TPSeriesLineName1)
                            tpSeriesList.Add(2, VELBENO_Language.TPSeriesLineName2)
                            tpSeriesList.Add(3, VELBENO_Language.TPSeriesLineName3)
                            tpSeriesList.Add(4, VELBENO_Language.TPSeriesLineName4)
                            tpSeriesList.Add(5, VELBENO_Language.TPSeriesLineName5)
                            tpSeriesList.Add(6, VELBENO_Language.TPSeriesLineName6)

                            ' CompareOrdinal makes the match exact and case-sensitive. If no
                            ' language name matches, FirstOrDefault returns an empty pair whose
                            ' Key is 0, so the search below looks for "_LAB_DATA_0_VAL_PL".
                            Dim item As KeyValuePair(Of Integer, String) = _
                                (From key As KeyValuePair(Of Integer, String) In tpSeriesList
                                 Where String.CompareOrdinal(SeriesNameFromCbx, key.Value) = 0
                                 Select key).FirstOrDefault()
                            Dim ItemNumber As Integer = item.Key

                            ' The number from the dictionary is placed inside the pattern. For
                            ' example, a match on the third name searches for prefix &
                            ' "_LAB_DATA_3_VAL_PL" and prefix & "_LAB_DATA_3_VAL_MN".
                            For i = Seriescollection.Count To 1 Step -1
                                Serie = Seriescollection.Item(i)
                                If Serie.Formula.Contains(prefix & "_LAB_DATA_" & ItemNumber & "_VAL_PL") Then
                                    MissingSerie = Serie
                                End If
                                If Serie.Formula.Contains(prefix & "_LAB_DATA_" & ItemNumber & "_VAL_MN") Then
                                    MissingSerie2 = Serie
                                End If
                                Serie = Nothing
                            Next i
                        ' Footnote-style charts have only one helper series per side, so
                        ' MissingSerie2 stays Nothing and only the first label pass runs.
                        Case "FOOTHOR", "FOOTVER"
                            If Series = 1 Then
                                Prefix2 = prefix + "_LAB_FRONT_VAL"
                                For z = Seriescollection.Count To 1 Step -1
                                    Serie = Seriescollection.Item(z)
                                    If Serie.Formula.Contains(Prefix2) Then
                                        MissingSerie = Serie
                                    End If

                                Next z
                            Else
                                Prefix2 = prefix + "_LAB_BACK_VAL"
                                For z = Seriescollection.Count To 1 Step -1
                                    Serie = Seriescollection.Item(z)
                                    If Serie.Formula.Contains(Prefix2) Then
                                        MissingSerie = Serie
                                    End If

                                Next z
                            End If
                        ' Tornado charts pick the minus-position series for Series 1 and the
                        ' plus-position series otherwise. Only MissingSerie is set.
                        Case "TORNADO"
                            If Series = 1 Then
                                Prefix2 = prefix + "_DATA_LAB_MNPOS"
                                For z = Seriescollection.Count To 1 Step -1
                                    Serie = Seriescollection.Item(z)
                                    If Serie.Formula.Contains(Prefix2) Then
                                        MissingSerie = Serie
                                    End If
                                Next z
                            Else
                                Prefix2 = prefix + "_DATA_LAB_PLPOS"
                                For z = Seriescollection.Count To 1 Step -1
                                    Serie = Seriescollection.Item(z)
                                    If Serie.Formula.Contains(Prefix2) Then
                                        MissingSerie = Serie
                                    End If
                                Next z
                            End If
                        ' Each Series value from 1 to 8 picks the matching stacked position name,
                        ' for example 3 gives prefix & "_DATA_LAB_POS3".
                        Case "STACKEDHORSTD", "STACKEDVERSTD"
                            Select Case Series
                                Case 1
                                    Prefix2 = prefix + "_DATA_LAB_POS1"
                                Case 2
                                    Prefix2 = prefix + "_DATA_LAB_POS2"
                                Case 3
                                    Prefix2 = prefix + "_DATA_LAB_POS3"
                                Case 4
                                    Prefix2 = prefix + "_DATA_LAB_POS4"
                                Case 5
                                    Prefix2 = prefix + "_DATA_LAB_POS5"
                                Case 6
                                    Prefix2 = prefix + "_DATA_LAB_POS6"
                                Case 7
                                    Prefix2 = prefix + "_DATA_LAB_POS7"
                                Case 8
                                    Prefix2 = prefix + "_DATA_LAB_POS8"
                            End Select

                            For z = Seriescollection.Count To 1 Step -1
                                Serie = Seriescollection.Item(z)
                                If Serie.Formula.Contains(Prefix2) Then
                                    MissingSerie = Serie

                                End If
                            Next z
                    End Select

                    ' The first helper series is the positive or only side. Point numbers are
                    ' 1-based and run to the point count read once before the loop.
                    If Not IsNothing(MissingSerie) Then
                        MissingSeries = MissingSerie.Points(System.Reflection.Missing.Value)

                        Dim i As Integer
                        Dim j As Integer = MissingSeries.Count
                        For i = 1 To j Step 1
                            Point = MissingSeries.Item(i)

                            ' Only points without a label are touched. Labels that are already
                            ' there, including ones linked by an earlier call, keep their text, so
                            ' calling this again adds only the labels that are still missing.
                            If Point.HasDataLabel = False Then
                                Point.HasDataLabel = True
                                ' Column, bar, absolute-variance, area-variance, footnote, line
                                ' and step charts match none of the branches below. For them the
                                ' label is only switched on and keeps the default text Excel gives
                                ' it.
                                If MainSeriesName = "STACKEDHORSTD" Or MainSeriesName = "STACKEDVERSTD" Then

                                    ' Replacing "POS" with "VAL" turns the position name into its
                                    ' value name, for example prefix_DATA_LAB_POS3 becomes
                                    ' prefix_DATA_LAB_VAL3. If the workbook has no such name, the
                                    ' lookup throws and the error is logged.
                                    objName = objNames.Item(Replace(Prefix2, "POS", "VAL"), Missing.Value, Missing.Value)
                                    rData = objName.RefersToRange
                                    ' Point i takes the i-th cell of the named range, so the cells
                                    ' of the range must be in the same order as the points of the
                                    ' series.
                                    rPoint = rData.Item(i)
                                    DataLabel = Point.DataLabel
                                    ' The formula is built as "=" plus sheet name plus "!" plus an
                                    ' absolute A1 address, such as "=Calc!$C$7". The sheet part
                                    ' comes from the calculation sheet, not from the range, so the
                                    ' named range is expected to lie on that sheet.
                                    DataLabel.Formula = "=" & objWorksheet.Name & "!" & rPoint.Address(ReferenceStyle:=XlReferenceStyle.xlA1)
                                    ' The objects for each point are handed back before the next
                                    ' point is read. After a normal pass they are Nothing again,
                                    ' and the Finally block only has work to do after an
                                    ' exception.
                                    VELBENO_COM.Release(DataLabel) : DataLabel = Nothing
                                    VELBENO_COM.Release(rPoint) : rPoint = Nothing
                                    VELBENO_COM.Release(rData) : rData = Nothing
                                    VELBENO_COM.Release(objName) : objName = Nothing

                                ElseIf MainSeriesName = "VARIANCEHORREL" Or MainSeriesName = "VARIANCEVERREL" Then
                                    ' Relative variance labels on the positive side read from the
                                    ' POSSUM name of the chart prefix.
                                    objName = objNames.Item(prefix & "_DATA_POSSUM", Missing.Value, Missing.Value)
                                    rData = objName.RefersToRange
                                    rPoint = rData.Item(i)

                                    DataLabel = Point.DataLabel
                                    DataLabel.Formula = "=" & objWorksheet.Name & "!" & rPoint.Address(ReferenceStyle:=XlReferenceStyle.xlA1)
                                    VELBENO_COM.Release(DataLabel) : DataLabel = Nothing
                                    VELBENO_COM.Release(rPoint) : rPoint = Nothing
                                    VELBENO_COM.Release(rData) : rData = Nothing
                                    VELBENO_COM.Release(objName) : objName = Nothing
                                ElseIf MainSeriesName = "WATERFALLHOR" Or MainSeriesName = "WATERFALLVER" Or MainSeriesName = "VARIANCEWATHOR" Or MainSeriesName = "VARIANCEWATVER" Then
                                    ' Waterfall and waterfall-variance charts read labels from the
                                    ' same LABWART name on both the positive and the negative
                                    ' side.
                                    objName = objNames.Item(prefix & "_DATA_LABWART", Missing.Value, Missing.Value)
                                    rData = objName.RefersToRange
                                    rPoint = rData.Item(i)

                                    DataLabel = Point.DataLabel
                                    DataLabel.Formula = "=" & objWorksheet.Name & "!" & rPoint.Address(ReferenceStyle:=XlReferenceStyle.xlA1)
                                    VELBENO_COM.Release(DataLabel) : DataLabel = Nothing
                                    VELBENO_COM.Release(rPoint) : rPoint = Nothing
                                    VELBENO_COM.Release(rData) : rData = Nothing
                                    VELBENO_COM.Release(objName) : objName = Nothing
                                ElseIf MainSeriesName = "TORNADO" Then
                                    ' Removing "POS" maps the tornado position name to its value
                                    ' name, for example prefix_DATA_LAB_MNPOS becomes
                                    ' prefix_DATA_LAB_MN.
                                    objName = objNames.Item(Replace(Prefix2, "POS", ""), Missing.Value, Missing.Value)
                                    rData = objName.RefersToRange
                                    rPoint = rData.Item(i)

                                    DataLabel = Point.DataLabel
                                    DataLabel.Formula = "=" & objWorksheet.Name & "!" & rPoint.Address(ReferenceStyle:=XlReferenceStyle.xlA1)
                                    VELBENO_COM.Release(DataLabel) : DataLabel = Nothing
                                    VELBENO_COM.Release(rPoint) : rPoint = Nothing
                                    VELBENO_COM.Release(rData) : rData = Nothing
                                    VELBENO_COM.Release(objName) : objName = Nothing
                                End If
                            End If
                        Next i
                        ' Leader lines are turned off for the whole helper series once all of its
                        ' points have been handled.
                        MissingSerie.HasLeaderLines = False
                    End If
                    ' The second, negative-side helper series is only set in the column-type and
                    ' line/step branches. Of those, only relative-variance and waterfall kinds get
                    ' label formulas in this pass.
                    If Not IsNothing(MissingSerie2) Then
                        MissingSeries = MissingSerie2.Points(System.Reflection.Missing.Value)
                        Dim i As Integer
                        Dim j As Integer = MissingSeries.Count
                        For i = 1 To j Step 1
                            Point = MissingSeries.Item(i)

                            If Point.HasDataLabel = False Then
                                Point.HasDataLabel = True
                                If MainSeriesName = "WATERFALLHOR" Or MainSeriesName = "WATERFALLVER" Or MainSeriesName = "VARIANCEWATHOR" Or MainSeriesName = "VARIANCEWATVER" Then
                                    objName = objNames.Item(prefix & "_DATA_LABWART", Missing.Value, Missing.Value)
                                    rData = objName.RefersToRange
                                    rPoint = rData.Item(i)

                                    DataLabel = Point.DataLabel
                                    DataLabel.Formula = "=" & objWorksheet.Name & "!" & rPoint.Address(ReferenceStyle:=XlReferenceStyle.xlA1)
                                    VELBENO_COM.Release(DataLabel) : DataLabel = Nothing
                                    VELBENO_COM.Release(rPoint) : rPoint = Nothing
                                    VELBENO_COM.Release(rData) : rData = Nothing
                                    VELBENO_COM.Release(objName) : objName = Nothing
                                ElseIf MainSeriesName = "VARIANCEHORREL" Or MainSeriesName = "VARIANCEVERREL" Then
                                    ' This is the negative-side counterpart of POSSUM. Point i of
                                    ' the minus series shows cell i of the NEGSUM range.
                                    objName = objNames.Item(prefix & "_DATA_NEGSUM", Missing.Value, Missing.Value)
                                    rData = objName.RefersToRange
                                    rPoint = rData.Item(i)

                                    DataLabel = Point.DataLabel
                                    DataLabel.Formula = "=" & objWorksheet.Name & "!" & rPoint.Address(ReferenceStyle:=XlReferenceStyle.xlA1)
                                    VELBENO_COM.Release(DataLabel) : DataLabel = Nothing
                                    VELBENO_COM.Release(rPoint) : rPoint = Nothing
                                    VELBENO_COM.Release(rData) : rData = Nothing
                                    VELBENO_COM.Release(objName) : objName = Nothing
                                End If

                            End If
                        Next i
                        ' As with the first series, leader lines are switched off once all points
                        ' of the series have been processed.
                        MissingSerie2.HasLeaderLines = False
                    End If

                End If
            End If

        Catch ex As Exception
            ' There is no rollback. Labels that were switched on or linked before the error stay
            ' as they are, and the error is only logged.
            Log.Error(ex, "Error during data label format change.")
        Finally
            ' The objects are handed over roughly in reverse order of acquisition, and each
            ' variable is set to Nothing afterwards. This runs on success and on failure,
            ' including the early exits when the selection is not a chart area or plot area.
            VELBENO_COM.Release(DataLabel) : DataLabel = Nothing
            VELBENO_COM.Release(rPoint) : rPoint = Nothing
            VELBENO_COM.Release(rData) : rData = Nothing
            VELBENO_COM.Release(Point) : Point = Nothing
            VELBENO_COM.Release(MissingSeries) : MissingSeries = Nothing
            VELBENO_COM.Release(MissingSerie2) : MissingSerie2 = Nothing
            VELBENO_COM.Release(MissingSerie) : MissingSerie = Nothing
            VELBENO_COM.Release(Serie) : Serie = Nothing
            VELBENO_COM.Release(Seriescollection) : Seriescollection = Nothing
            VELBENO_COM.Release(xlChart) : xlChart = Nothing
            VELBENO_COM.Release(Shape) : Shape = Nothing
            VELBENO_COM.Release(Shapes) : Shapes = Nothing
            VELBENO_COM.Release(chartArea) : chartArea = Nothing
            VELBENO_COM.Release(plotArea) : plotArea = Nothing
            VELBENO_COM.Release(objName) : objName = Nothing
            VELBENO_COM.Release(objNames) : objNames = Nothing
            VELBENO_COM.Release(objWorksheet) : objWorksheet = Nothing
            VELBENO_COM.Release(objDataset) : objDataset = Nothing
            VELBENO_COM.Release(selObject) : selObject = Nothing
        End Try
    End Sub

End Class
End Class
