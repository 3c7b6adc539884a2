' Reads chart metadata encoded in the name of the first shape on a chart. The text between the
' second underscore and the '#' names the chart kind, and the characters after '#' carry a series
' count or stacked variant. Each function works on the active chart when the Excel selection is a
' chart area or plot area, and the first two can instead take a chart passed by the caller. The
' stacked-chart checks derive a base name by swapping the chart prefix for the plain prefix, then
' look up workbook names or series formulas built from it. Errors are logged and turn into each
' function's default result, and COM objects still held at exit are released in the Finally
' blocks.
Imports System.ComponentModel
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports NLog

Partial Public Class TaskPaneChartGeneral
    Inherits ADXExcelTaskPane


    ''' <summary>
    ''' Returns the series count for the passed chart, or for the selected chart when none is
    ''' passed. Declared without a return type, so the Integer reaches callers as Object.
    ''' </summary>
    Private Function ChartSeriesCheck(Optional ByVal paramChart As Excel.Chart = Nothing)
        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim Series As Object = Nothing
        Dim xlWb As Excel.Workbook = Nothing
        Dim objChart As Excel.Chart = Nothing
        Dim objShapes As Excel.Shapes = Nothing
        Dim objShape As Excel.Shape = Nothing
        Dim objRng As Excel.Range = Nothing
        Dim objNames As Excel.Names = Nothing

        ' Stays 0 unless a branch below completes, so callers see 0 when the selection is not a
        ' chart or any step throws.
        Dim ChartSeries As Integer = 0

        Try


            'Precautionary checks on chart sheet/selection

            If Not paramChart Is Nothing Then
                objChart = paramChart
                xlWb = xlApp.ActiveWorkbook
                objNames = xlWb.Names
                objShapes = objChart.Shapes
                ' The first shape's name holds the encoded chart kind and count; a chart with no
                ' shapes throws here and the outer Catch leaves the result at 0.
                objShape = objShapes.Item(1)
                Dim chartname As String = objShape.Name

                ' Index of the second underscore: the inner IndexOf finds the first one, and the
                ' outer search starts one character after it.
                Dim txtLength1 As Integer = objShape.Name.IndexOf("_", objShape.Name.IndexOf("_") + 1)
                Dim txtLength2 As Integer = objShape.Name.IndexOf("#")
                Dim txtLength As Integer = txtLength2 - txtLength1 - 1
                ' Mid is 1-based, so txtLength1 + 2 is the character just after the second
                ' underscore, and the length stops just before '#'. For "a_b_STACKEDVERSTD#3" the
                ' second underscore is at 3 and '#' at 17, so Mid starts at 5 with length 13 and
                ' yields "STACKEDVERSTD". Without a '#' the length goes negative, Mid throws, and
                ' the result is 0.
                Dim shortname As String = Mid(objShape.Name, txtLength1 + 2, txtLength)


                If shortname = "STACKEDHORSTD" Or shortname = "STACKEDVERSTD" Then

                    ' Base name: everything before '#', with the chart prefix swapped for the
                    ' plain prefix, so it matches the workbook names probed below.
                    Dim origName As String = Replace(objShape.Name.Substring(0, txtLength2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                    Dim RangeName As String = ""

                    'chart series checks. If range exists, then it has 2 series. and so on.
                    RangeName = origName & "_VL0_1"
                    ' Starts at 1 because only suffixes 2 to 8 are actually looked up.
                    Dim ExcelRangeExists As Integer = 1
                    ' A missing name makes Names.Item throw, and the local Catch swallows it so
                    ' the next suffix is still tried.
                    Try
                        RangeName = origName & "_VL0_2"
                        objRng = objNames.Item(RangeName).RefersToRange
                        ExcelRangeExists = 2
                        objRng = Nothing

                    Catch ex As Exception
                        objRng = Nothing
                    End Try
                    Try
                        RangeName = origName & "_VL0_3"
                        objRng = objNames.Item(RangeName).RefersToRange
                        ExcelRangeExists = 3
                        objRng = Nothing

                    Catch ex As Exception
                        objRng = Nothing
                    End Try
                    Try
                        RangeName = origName & "_VL0_4"
                        objRng = objNames.Item(RangeName).RefersToRange
                        ExcelRangeExists = 4

                        objRng = Nothing

                    Catch ex As Exception
                        objRng = Nothing
                    End Try
                    Try
                        RangeName = origName & "_VL0_5"
                        objRng = objNames.Item(RangeName).RefersToRange
                        ExcelRangeExists = 5

                        objRng = Nothing

                    Catch ex As Exception
                        objRng = Nothing
                    End Try
                    Try
                        RangeName = origName & "_VL0_6"
                        objRng = objNames.Item(RangeName).RefersToRange
                        ExcelRangeExists = 6
                        objRng = Nothing

                    Catch ex As Exception
                        objRng = Nothing
                    End Try
                    Try
                        RangeName = origName & "_VL0_7"
                        objRng = objNames.Item(RangeName).RefersToRange
                        ExcelRangeExists = 7
                        objRng = Nothing

                    Catch ex As Exception
                        objRng = Nothing
                    End Try
                    Try
                        RangeName = origName & "_VL0_8"
                        objRng = objNames.Item(RangeName).RefersToRange
                        ExcelRangeExists = 8
                        objRng = Nothing

                    Catch ex As Exception
                        objRng = Nothing
                    End Try

                    ' Each successful probe overwrites the count, so the result is the highest
                    ' suffix from 2 to 8 that exists, regardless of gaps. If _VL0_2 and _VL0_5
                    ' exist but _VL0_3 does not, the count is 5.
                    ChartSeries = ExcelRangeExists
                Else
                    ' Non-stacked charts store the count as the single character right after '#',
                    ' so "a_b_LINE#2x" gives 2. A non-digit there makes CInt throw, and the method
                    ' returns 0.
                    ChartSeries = CInt(objShape.Name.Substring(txtLength2 + 1, 1))
                End If


            Else
                'Store current selection
                Series = xlApp.Selection


                ' TypeName gives the COM class name of the selection; only a selected chart area
                ' or plot area leads on to ActiveChart.
                Dim strObjType As String = TypeName(Series)
                '------------------------------------------------------------------------------------------------------
                'find out whether the current selection is a chart, and proceed to do checks if yes
                '------------------------------------------------------------------------------------------------------
                If strObjType = "ChartArea" Or strObjType = "PlotArea" Then

                    xlWb = xlApp.ActiveWorkbook
                    objNames = xlWb.Names
                    ' Same name parsing and range probing as the passed-chart branch, applied to
                    ' the active chart.
                    objChart = xlApp.ActiveChart

                    objShapes = objChart.Shapes
                    objShape = objShapes.Item(1)
                    Dim chartname As String = objShape.Name
                    Dim txtLength1 As Integer = objShape.Name.IndexOf("_", objShape.Name.IndexOf("_") + 1)
                    Dim txtLength2 As Integer = objShape.Name.IndexOf("#")
                    Dim txtLength As Integer = txtLength2 - txtLength1 - 1
                    Dim shortname As String = Mid(objShape.Name, txtLength1 + 2, txtLength)


                    If shortname = "STACKEDHORSTD" Or shortname = "STACKEDVERSTD" Then

                        Dim origName As String = Replace(objShape.Name.Substring(0, txtLength2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        Dim RangeName As String = ""

                        'chart series checks. If range exists, then it has 2 series. and so on.
                        RangeName = origName & "_VL0_1"
                        Dim ExcelRangeExists As Integer = 1
                        Try
                            RangeName = origName & "_VL0_2"
                            objRng = objNames.Item(RangeName).RefersToRange
                            ExcelRangeExists = 2

                            objRng = Nothing

                        Catch ex As Exception
                            objRng = Nothing
                        End Try
                        Try
                            RangeName = origName & "_VL0_3"
                            objRng = objNames.Item(RangeName).RefersToRange
                            ExcelRangeExists = 3

                            objRng = Nothing

                        Catch ex As Exception
                            objRng = Nothing
                        End Try
                        Try
                            RangeName = origName & "_VL0_4"
                            objRng = objNames.Item(RangeName).RefersToRange
                            ExcelRangeExists = 4

                            objRng = Nothing

                        Catch ex As Exception
                            objRng = Nothing
                        End Try
                        Try
                            RangeName = origName & "_VL0_5"
                            objRng = objNames.Item(RangeName).RefersToRange
                            ExcelRangeExists = 5

                            objRng = Nothing

                        Catch ex As Exception
                            objRng = Nothing
                        End Try
                        Try
                            RangeName = origName & "_VL0_6"
                            objRng = objNames.Item(RangeName).RefersToRange
                            ExcelRangeExists = 6
                            objRng = Nothing

                        Catch ex As Exception
                            objRng = Nothing
                        End Try
                        Try
                            RangeName = origName & "_VL0_7"
                            objRng = objNames.Item(RangeName).RefersToRange
                            ExcelRangeExists = 7
                            objRng = Nothing

                        Catch ex As Exception
                            objRng = Nothing
                        End Try
                        Try
                            RangeName = origName & "_VL0_8"
                            objRng = objNames.Item(RangeName).RefersToRange
                            ExcelRangeExists = 8
                            objRng = Nothing

                        Catch ex As Exception
                            objRng = Nothing
                        End Try

                        ChartSeries = ExcelRangeExists
                    Else
                        ChartSeries = CInt(objShape.Name.Substring(txtLength2 + 1, 1))

                    End If
                End If
            End If


        Catch ex As Exception
            ' Any failure lands here, and the method still returns whatever ChartSeries held,
            ' normally 0.
            Log.[Error](ex, "Erorr during checking number of series (front only or front + back)")
        Finally
            VELBENO_COM.Release(objNames)
            VELBENO_COM.Release(objRng)
            VELBENO_COM.Release(objShape)
            VELBENO_COM.Release(objShapes)
            ' A chart passed in belongs to the caller and stays alive; only the chart fetched from
            ' ActiveChart is released here.
            If paramChart Is Nothing Then
                VELBENO_COM.Release(objChart)
            End If
            VELBENO_COM.Release(xlWb)
            VELBENO_COM.Release(Series)

        End Try

        Return ChartSeries
    End Function
    ''' <summary>
    ''' Returns the chart-kind text between the second underscore and '#' in the first shape's name,
    ''' for the passed chart or the selected one. Returns an empty string when the selection is not
    ''' a chart or parsing throws.
    ''' </summary>
    Private Function ChartNameCheck(Optional ByVal paramChart As Excel.Chart = Nothing)


        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim objShape As Excel.Shape = Nothing
        Dim objShapes As Excel.Shapes = Nothing
        Dim objChart As Excel.Chart = Nothing
        Dim Series As Object = Nothing

        Dim shortname As String = ""

        Try

            'Precautionary checks on chart sheet/selection


            If Not paramChart Is Nothing Then
                ' The passed chart is never stored in objChart, so the Finally block releases only
                ' objects fetched here and the caller keeps its reference.
                objShapes = paramChart.Shapes
                objShape = objShapes.Item(1)
                Dim chartname As String = objShape.Name
                Dim txtLength1 As Integer = objShape.Name.IndexOf("_", objShape.Name.IndexOf("_") + 1)
                Dim txtLength As Integer = objShape.Name.IndexOf("#") - txtLength1 - 1
                shortname = Mid(objShape.Name, txtLength1 + 2, txtLength)
            Else
                Series = xlApp.Selection
                Dim strObjType As String = TypeName(Series)
                '------------------------------------------------------------------------------------------------------
                'find out whether the current selection is a chart, and proceed to do checks if yes
                '------------------------------------------------------------------------------------------------------
                If strObjType = "ChartArea" Or strObjType = "PlotArea" Then

                    objChart = xlApp.ActiveChart
                    objShapes = objChart.Shapes
                    objShape = objShapes.Item(1)
                    Dim chartname As String = objShape.Name
                    Dim txtLength1 As Integer = objShape.Name.IndexOf("_", objShape.Name.IndexOf("_") + 1)
                    Dim txtLength As Integer = objShape.Name.IndexOf("#") - txtLength1 - 1
                    shortname = Mid(objShape.Name, txtLength1 + 2, txtLength)
                End If
            End If
            

        Catch ex As Exception
            Log.[Error](ex, "Erorr during checking chart name")
        Finally
            VELBENO_COM.Release(objShape)
            VELBENO_COM.Release(objShapes)
            VELBENO_COM.Release(objChart)
            VELBENO_COM.Release(Series)
        End Try

        Return shortname
    End Function

    ''' <summary>
    ''' Classifies the selected chart by the two characters right after '#' in its first shape's
    ''' name. "1S" gives "STO" and anything else gives "STD"; a selection that is not a chart, or an
    ''' error, gives an empty string.
    ''' </summary>
    Private Function StackedChartTypeCheck() As String

        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim Series As Object = Nothing
        Dim objChart As Excel.Chart = Nothing
        Dim objShapes As Excel.Shapes = Nothing
        Dim objShape As Excel.Shape = Nothing

        Dim strStackedType As String = ""


        Try


            'Store current selection
            Series = xlApp.Selection


            Dim strObjType As String = TypeName(Series)
            '------------------------------------------------------------------------------------------------------
            'find out whether the current selection is a chart, and proceed to do checks if yes
            '------------------------------------------------------------------------------------------------------
            If strObjType = "ChartArea" Or strObjType = "PlotArea" Then

                objChart = xlApp.ActiveChart
                objShapes = objChart.Shapes
                objShape = objShapes.Item(1)
                Dim chartname As String = objShape.Name
                Dim txtLength1 As Integer = objShape.Name.IndexOf("_", objShape.Name.IndexOf("_") + 1)
                Dim txtLength2 As Integer = objShape.Name.IndexOf("#")
                Dim txtLength As Integer = txtLength2 - txtLength1 - 1

                ' Left keeps txtLength2 + 3 characters, which runs two characters past '#', and
                ' Right takes those last two. For "a_b_X#1S", '#' is at 5, so Left keeps all 8
                ' characters and Right returns "1S".
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(objShape.Name, txtLength2 + 3), 2) = "1S" Then
                    strStackedType = "STO"
                Else
                    strStackedType = "STD"
                End If
            End If



        Catch ex As Exception
            Log.[Error](ex, "Erorr during checking chart name")

        Finally

            VELBENO_COM.Release(objShape)
            VELBENO_COM.Release(objShapes)
            VELBENO_COM.Release(objChart)
            VELBENO_COM.Release(Series)

        End Try

        Return strStackedType
    End Function

    ''' <summary>
    ''' Reports whether any series of the selected chart has a formula that references the base name
    ''' plus _LAYLAB_POS. Returns False when the selection is not a chart, no series matches, or an
    ''' error occurs.
    ''' </summary>
    Private Function StackedChartLayerLabelsCheck() As Boolean


        Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim Series As Object = Nothing
        Dim objChart As Excel.Chart = Nothing
        Dim objShapes As Excel.Shapes = Nothing
        Dim objShape As Excel.Shape = Nothing

        Dim objSeriesCollection As Excel.SeriesCollection = Nothing
        Dim objSeries As Excel.Series = Nothing

        Dim strRangeName As String = ""

        Dim returnValue As Boolean = False
        Try


            'Store current selection
            Series = xlApp.Selection


            Dim strObjType As String = TypeName(Series)
            '------------------------------------------------------------------------------------------------------
            'find out whether the current selection is a chart, and proceed to do checks if yes
            '------------------------------------------------------------------------------------------------------
            If strObjType = "ChartArea" Or strObjType = "PlotArea" Then

                objChart = xlApp.ActiveChart
                objShapes = objChart.Shapes
                objShape = objShapes.Item(1)

                Dim chartname As String = objShape.Name

                Dim txtLength1 As Integer = objShape.Name.IndexOf("_", objShape.Name.IndexOf("_") + 1)
                Dim txtLength2 As Integer = objShape.Name.IndexOf("#")
                Dim txtLength As Integer = txtLength2 - txtLength1 - 1

                ' Same base-name derivation as ChartSeriesCheck: the text before '#', with the
                ' chart prefix replaced by the plain prefix.
                Dim origName As String = Replace(objShape.Name.Substring(0, txtLength2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                strRangeName = ""
                strRangeName = origName & "_LAYLAB_POS"


                objSeriesCollection = objChart.SeriesCollection()

                ' SeriesCollection is 1-based; when the chart has no series the loop body never
                ' runs and the result stays False.
                For j As Integer = 1 To objSeriesCollection.Count
                    objSeries = objSeriesCollection.Item(j)

                    ' This is a plain substring test on the series formula, so any formula that
                    ' contains this name text counts as a match.
                    If objSeries.Formula.Contains(strRangeName) Then
                        returnValue = True

                        ' Leaving the loop on a match keeps objSeries set, and the Finally block
                        ' then releases it.
                        Exit For

                    End If
                    VELBENO_COM.Release(objSeries)
                    ' Clearing the variable after releasing it stops the Finally block from
                    ' releasing the same series twice when no series matches.
                    objSeries = Nothing
                Next
            End If


        Catch ex As Exception
            Log.[Error](ex, "Erorr during checking chart name")

        Finally
            VELBENO_COM.Release(objSeries)
            VELBENO_COM.Release(objSeriesCollection)

            VELBENO_COM.Release(objShape)
            VELBENO_COM.Release(objShapes)
            VELBENO_COM.Release(objChart)
            VELBENO_COM.Release(Series)

        End Try

        Return returnValue


    End Function
End Class
