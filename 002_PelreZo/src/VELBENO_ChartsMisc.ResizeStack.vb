' Moves and optionally resizes the selected charts on the active worksheet so they line up from a
' destination cell: in one column, in one row, or in a grid with a given number of columns. All
' three routines work in the same order. They skip everything when the selected sheets are
' protected, read the selection, check that each chart's first inner shape carries the
' VELBENO_Language.PrefixCht marker, resolve the destination range, and only then set the size and
' position of each chart's ChartObject container. Positions come from Range.Left and Range.Top and
' from the sizes just assigned, all in points. Every COM reference taken along the way is passed
' to VELBENO_COM.Release in the Finally block, which also runs after each GoTo line1 early exit.
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports ObroVik.MSO
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports NLog
Imports NLog.Fluent
Imports System.Runtime.InteropServices


Partial Public Class VELBENO_ChartsMisc

#Region "Resize Charts"

    Partial Public Class VELBENO_Resize

        ''' <summary>
        ''' Stacks the selected charts vertically from the top-left corner of Dest, each one
        ''' directly under the previous. Width and Height are the new size in points, and a value of
        ''' 0 keeps each chart's own size in that dimension. With one selected chart, that chart is
        ''' only sized and moved to Dest.
        ''' </summary>
        Public Shared Sub Resize_Stack_Left(ByVal Width As Double, ByVal Height As Double, ByVal Dest As Object)

            Dim xlApp As Excel.Application

            ' This is the Excel instance hosting the add-in. The selection, active sheet and
            ' active chart below all come from it.
            xlApp = AddinModule.CurrentInstance.ExcelApp

            Dim AA, aChartObj As Object
            Dim ws As Excel.Worksheet = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim o_shapes As Excel.Shapes = Nothing
            Dim o_shape As Excel.Shape = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim CO As Excel.ChartObject = Nothing
            Dim str_name As String
            Dim SR As Excel.ShapeRange = Nothing
            Dim s_R As Object = Nothing
            Dim rngDest As Excel.Range = Nothing
            Dim width_sum As Double = 0
            Dim height_sum As Double = 0
            Dim ProtectionCheck As Boolean
            Dim Nr_Charts As Integer
            Dim ErrorFlag As Boolean = False

            Try

                ' When this returns True, the empty branch means nothing is moved or resized.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then

                Else

                    ProtectionCheck = False

                    AA = xlApp.Selection
                    ws = xlApp.ActiveSheet

                    Try
                        ' If the selection has no Count member, the exception is swallowed and
                        ' Nr_Charts stays 0, so the single-chart path below is taken.
                        Nr_Charts = AA.Count

                    Catch ex As Exception

                    End Try

                    If Nr_Charts <= 1 Then

                        ' The single-chart path works on the active chart rather than on the
                        ' selection. If no chart is active, oChart is Nothing, the next line
                        ' throws, and the outer Catch logs it.
                        oChart = xlApp.ActiveChart
                        o_shapes = oChart.Shapes
                        oChartArea = oChart.ChartArea
                        ' The chart's Parent is the ChartObject that holds it on the sheet. Its
                        ' Left, Top, Width and Height are the values that get changed.
                        CO = oChart.Parent

                        Try
                            ' A chart counts only if the first shape drawn inside it has a name
                            ' containing PrefixCht. A chart with no inner shapes makes Item(1)
                            ' throw and ends up in the Catch with the same message.
                            o_shape = o_shapes.Item(1)
                            str_name = o_shape.Name
                            If Not str_name.Contains(VELBENO_Language.PrefixCht) Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                ErrorFlag = True
                            End If

                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            ErrorFlag = True
                        End Try

                        ' GoTo line1 jumps to the end of the Try block, so the Finally still
                        ' releases everything taken so far.
                        If ErrorFlag = True Then GoTo line1

                        If str_name.Contains(VELBENO_Language.PrefixCht) Then

                            'Range check
                            Try
                                ' An address that Range cannot resolve makes it throw. The routine
                                ' then exits without a message and without touching the chart.
                                rngDest = ws.Range(Dest)
                            Catch ex As Exception

                                ErrorFlag = True
                                GoTo line1
                            End Try

                            Dim Width_outside As Double = Width
                            Dim Height_outside As Double = Height

                            ' Zero means keep the current width. Assigning the property to itself
                            ' leaves it unchanged.
                            If Width_outside = 0 Then
                                CO.Width = CO.Width
                            Else
                                CO.Width = Width_outside
                            End If


                            If Height_outside = 0 Then
                                CO.Height = CO.Height
                            Else
                                CO.Height = Height_outside
                            End If

                            ' Only the top-left corner of Dest is used, so a multi-cell range
                            ' places the chart at its first cell.
                            CO.Left = rngDest.Left
                            CO.Top = rngDest.Top

                        End If

                    Else
                        'Nr selected shapes is greater than 1
                        'Check if the selection consists of charts 
                        SR = AA.ShapeRange

                        ' This first pass only validates. Every chart in the selection must pass
                        ' the marker check before any of them is moved, so one unmarked chart
                        ' leaves the whole selection untouched. Shapes that are not charts are
                        ' skipped here and in the layout pass.
                        For i = 1 To SR.Count
                            s_R = SR.Item(i)
                            If s_R.Type = MsoShapeType.msoChart Then
                                oChart = s_R.Chart
                                o_shapes = oChart.Shapes
                                Try
                                    o_shape = o_shapes.Item(1)
                                    str_name = o_shape.Name
                                    If Not str_name.Contains(VELBENO_Language.PrefixCht) Then
                                        MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                        ErrorFlag = True
                                    End If

                                Catch ex As Exception
                                    MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                    ErrorFlag = True
                                End Try

                                If ErrorFlag = True Then GoTo line1

                                ' This chart's references are released and cleared, so the next
                                ' iteration takes fresh ones and the Finally block does not get
                                ' these again.
                                VELBENO_COM.Release(o_shape)
                                o_shape = Nothing
                                VELBENO_COM.Release(o_shapes)
                                o_shapes = Nothing
                                VELBENO_COM.Release(oChart)
                                oChart = Nothing

                            End If


                            ' Each selected shape's reference is released, whether it is a chart
                            ' or not.
                            VELBENO_COM.Release(s_R)

                        Next

                        'Range check
                        Try
                            ' Dest is resolved only after every chart has passed validation. A bad
                            ' address then exits silently with nothing moved.
                            rngDest = ws.Range(Dest)
                        Catch ex As Exception

                            ErrorFlag = True
                            GoTo line1
                        End Try

                        Dim Width_outside As Double = Width
                        Dim Height_outside As Double = Height
                        Dim First_Chart As Boolean = True

                        ' The second pass lays the charts out in selection order. All of them
                        ' share rngDest.Left. The first takes rngDest.Top, and each later one
                        ' takes the previous chart's Top plus its Height.
                        For i = 1 To SR.Count
                            s_R = SR.Item(i)
                            If s_R.Type = MsoShapeType.msoChart Then
                                oChart = s_R.Chart
                                oChartArea = oChart.ChartArea
                                CO = oChart.Parent

                                If Width_outside = 0 Then
                                    CO.Width = CO.Width
                                Else
                                    CO.Width = Width_outside
                                End If

                                If Height_outside = 0 Then
                                    CO.Height = CO.Height
                                Else
                                    CO.Height = Height_outside
                                End If

                                CO.Left = rngDest.Left

                                If First_Chart Then
                                    CO.Top = rngDest.Top
                                Else
                                    ' Despite their names, width_sum holds the previous chart's
                                    ' Top and height_sum holds its Height. Example: Dest top at
                                    ' 100 points and Height 200 give tops of 100, 300 and 500 for
                                    ' three charts.
                                    CO.Top = height_sum + width_sum
                                End If

                                ' These are recorded after sizing, so with Height 0 the next chart
                                ' starts exactly at this chart's own bottom edge.
                                width_sum = CO.Top
                                height_sum = CO.Height
                                First_Chart = False

                            End If

                        Next

                    End If

                End If


line1:
            Catch ex As Exception
                ' Any unexpected COM or null-reference error ends the routine here. Charts already
                ' repositioned in the layout pass keep their new places.
                Log.Error(ex, "Error during stack left.")
            Finally
                ' This runs on normal completion, after every GoTo line1 and after a logged error.
                ' Variables still set to Nothing are passed as well.
                VELBENO_COM.Release(rngDest)
                VELBENO_COM.Release(s_R)
                VELBENO_COM.Release(SR)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(CO)
                VELBENO_COM.Release(o_shape)
                VELBENO_COM.Release(o_shapes)
                VELBENO_COM.Release(oChartArea)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(AA)
            End Try


        End Sub

        ''' <summary>
        ''' Lines up the selected charts side by side to the right of the top-left corner of Dest,
        ''' each starting where the previous one ends. Width and Height behave as in
        ''' Resize_Stack_Left: 0 keeps the chart's own size. A single selected chart is only sized
        ''' and moved to Dest.
        ''' </summary>
        Public Shared Sub Resize_Stack_Top(ByVal Width As Double, ByVal Height As Double, ByVal Dest As Object)

            Dim xlApp As Excel.Application

            xlApp = AddinModule.CurrentInstance.ExcelApp

            Dim AA, aChartObj As Object
            Dim ws As Excel.Worksheet = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim oPlotArea As Excel.PlotArea = Nothing
            Dim o_shapes As Excel.Shapes = Nothing
            Dim o_shape As Excel.Shape = Nothing
            Dim CO As Excel.ChartObject = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim str_name As String
            Dim SR As Excel.ShapeRange = Nothing
            Dim s_R As Object = Nothing
            Dim rngDest As Excel.Range = Nothing
            Dim width_sum As Double = 0
            Dim height_sum As Double = 0
            Dim ProtectionCheck As Boolean
            Dim Nr_Charts As Integer
            Dim ErrorFlag As Boolean = False

            Try

                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then

                Else

                    ProtectionCheck = False

                    'Get the Selection Object
                    AA = xlApp.Selection
                    ws = xlApp.ActiveSheet

                    Try
                        ' As in Resize_Stack_Left, a selection without Count leaves Nr_Charts at 0
                        ' and selects the single-chart path.
                        Nr_Charts = AA.Count

                    Catch ex As Exception

                    End Try

                    If Nr_Charts <= 1 Then
                        'check if the selection is a chart 
                        oChart = xlApp.ActiveChart
                        o_shapes = oChart.Shapes
                        oChartArea = oChart.ChartArea
                        ' The plot area is read but only released at the end. The layout uses the
                        ' ChartObject alone.
                        oPlotArea = oChart.PlotArea
                        CO = oChart.Parent

                        Try
                            ' This is the same marker test as in the other routines. A missing
                            ' inner shape or a name without PrefixCht shows the message and exits.
                            o_shape = o_shapes.Item(1)
                            str_name = o_shape.Name
                            If Not str_name.Contains(VELBENO_Language.PrefixCht) Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                ErrorFlag = True
                            End If

                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            ErrorFlag = True
                        End Try

                        If ErrorFlag = True Then GoTo line1

                        If str_name.Contains(VELBENO_Language.PrefixCht) Then

                            'Range check
                            Try
                                ' An unresolvable Dest exits silently, leaving the chart as it
                                ' was.
                                rngDest = ws.Range(Dest)
                            Catch ex As Exception

                                ErrorFlag = True
                                GoTo line1
                            End Try

                            Dim Width_outside As Double = Width
                            Dim Height_outside As Double = Height

                            If Width_outside = 0 Then
                                CO.Width = CO.Width
                            Else
                                CO.Width = Width_outside
                            End If


                            If Height_outside = 0 Then
                                CO.Height = CO.Height
                            Else
                                CO.Height = Height_outside
                            End If

                            CO.Left = rngDest.Left
                            CO.Top = rngDest.Top

                        End If

                    Else
                        'Nr selected shapes is greater than 1
                        'Check if the selection consists of charts 

                        SR = AA.ShapeRange

                        ' This is the same all-or-nothing validation pass as in Resize_Stack_Left,
                        ' done before any chart is sized or moved.
                        For i = 1 To SR.Count
                            s_R = SR.Item(i)
                            If s_R.Type = MsoShapeType.msoChart Then
                                oChart = s_R.Chart
                                o_shapes = oChart.Shapes
                                Try
                                    o_shape = o_shapes.Item(1)
                                    str_name = o_shape.Name
                                    If Not str_name.Contains(VELBENO_Language.PrefixCht) Then
                                        MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                        ErrorFlag = True
                                    End If

                                Catch ex As Exception
                                    MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                    ErrorFlag = True
                                End Try

                                If ErrorFlag = True Then GoTo line1

                                ' The references are cleared after release so the Finally block
                                ' only sees whatever the layout loop leaves behind.
                                VELBENO_COM.Release(o_shape)
                                o_shape = Nothing
                                VELBENO_COM.Release(o_shapes)
                                o_shapes = Nothing
                                VELBENO_COM.Release(oChart)
                                oChart = Nothing

                            End If

                            VELBENO_COM.Release(s_R)

                        Next

                        'Range Check

                        Try
                            ' Dest is resolved only after all charts pass validation. A bad
                            ' address exits silently.
                            rngDest = ws.Range(Dest)
                        Catch ex As Exception

                            ErrorFlag = True
                            GoTo line1
                        End Try

                        Dim Width_outside As Double = Width
                        Dim Height_outside As Double = Height
                        Dim First_Chart As Boolean = True

                        ' In the layout pass every chart shares rngDest.Top. The first takes
                        ' rngDest.Left, and each later one takes the previous chart's Left plus
                        ' its Width.
                        For i = 1 To SR.Count
                            s_R = SR.Item(i)
                            If s_R.Type = MsoShapeType.msoChart Then
                                oChart = s_R.Chart
                                oChartArea = oChart.ChartArea
                                CO = oChart.Parent

                                If Width_outside = 0 Then
                                    CO.Width = CO.Width
                                Else
                                    CO.Width = Width_outside
                                End If

                                If Height_outside = 0 Then
                                    CO.Height = CO.Height
                                Else
                                    CO.Height = Height_outside
                                End If

                                CO.Top = rngDest.Top

                                If First_Chart Then
                                    CO.Left = rngDest.Left
                                Else
                                    ' Here height_sum holds the previous Left and width_sum the
                                    ' previous Width. Example: Dest left at 50 points and Width
                                    ' 300 give lefts of 50, 350 and 650 for three charts.
                                    CO.Left = width_sum + height_sum
                                End If

                                ' These are recorded after sizing, so with Width 0 the next chart
                                ' starts at this chart's own right edge.
                                height_sum = CO.Left
                                width_sum = CO.Width
                                First_Chart = False

                            End If

                        Next

                    End If

                End If


line1:
            Catch ex As Exception
                ' The exception is logged and the Finally still runs. Charts positioned before the
                ' error stay where they were put.
                Log.Error(ex, "Error during size check.")
            Finally
                ' This is the same release sequence as Resize_Stack_Left, plus the plot area that
                ' only this routine reads.
                VELBENO_COM.Release(rngDest)
                VELBENO_COM.Release(s_R)
                VELBENO_COM.Release(SR)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(CO)
                VELBENO_COM.Release(o_shape)
                VELBENO_COM.Release(o_shapes)
                VELBENO_COM.Release(oPlotArea)
                VELBENO_COM.Release(oChartArea)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(AA)
            End Try


        End Sub

        ''' <summary>
        ''' Arranges the selected charts in a grid of Col columns from the top-left corner of Dest,
        ''' filling each row left to right before moving down. Row only bounds the capacity: the
        ''' routine refuses when the selection holds more shapes than Col times Row. Width and
        ''' Height work as in the other two routines. A single selected chart ignores Col and Row
        ''' and is only sized and moved to Dest.
        ''' </summary>
        Public Shared Sub Resize_Stack_Choose(ByVal Width As Double, ByVal Height As Double, ByVal Dest As Object, ByVal Col As Double, ByVal Row As Double)

            Dim xlApp As Excel.Application

            xlApp = AddinModule.CurrentInstance.ExcelApp

            Dim AA, aChartObj As Object
            Dim ws As Excel.Worksheet = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim o_shapes As Excel.Shapes = Nothing
            Dim o_shape As Excel.Shape = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim CO As Excel.ChartObject = Nothing
            Dim str_name As String
            Dim SR As Excel.ShapeRange = Nothing
            Dim s_R As Object = Nothing
            Dim rngDest As Excel.Range = Nothing
            Dim width_sum As Double = 0
            Dim height_sum As Double = 0
            Dim ProtectionCheck As Boolean
            Dim Nr_Charts As Integer
            Dim ErrorFlag As Boolean = False
            Dim Width_outside As Double
            Dim Height_outside As Double
            Dim ColCh As Double
            Dim RowCh As Double

            Try

                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then

                Else

                    ProtectionCheck = False

                    AA = xlApp.Selection
                    ws = xlApp.ActiveSheet

                    ErrorFlag = False

                    Try
                        ' If the selection has no Count member, Nr_Charts stays 0 and the
                        ' single-chart path is used.
                        Nr_Charts = AA.Count

                    Catch ex As Exception

                    End Try


                    If Nr_Charts <= 1 Then
                        'check if the selection is a chart 
                        oChart = xlApp.ActiveChart
                        o_shapes = oChart.Shapes
                        oChartArea = oChart.ChartArea
                        CO = oChart.Parent

                        Try
                            ' The marker test rejects charts whose first inner shape lacks
                            ' PrefixCht, and charts with no inner shape at all.
                            o_shape = o_shapes.Item(1)
                            str_name = o_shape.Name
                            If Not str_name.Contains(VELBENO_Language.PrefixCht) Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                ErrorFlag = True
                            End If

                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            ErrorFlag = True
                        End Try

                        If ErrorFlag = True Then GoTo line1

                        'Range check
                        If str_name.Contains(VELBENO_Language.PrefixCht) Then

                            Try
                                ' An unresolvable Dest exits silently before any size change.
                                rngDest = ws.Range(Dest)
                            Catch ex As Exception

                                ErrorFlag = True
                                GoTo line1
                            End Try

                            Width_outside = Width
                            Height_outside = Height

                            If Width_outside = 0 Then
                                CO.Width = CO.Width
                            Else
                                CO.Width = Width_outside
                            End If


                            If Height_outside = 0 Then
                                CO.Height = CO.Height
                            Else
                                CO.Height = Height_outside
                            End If

                            CO.Left = rngDest.Left
                            CO.Top = rngDest.Top

                        End If

                    Else
                        'Nr selected shapes is greater than 1

                        'Check if the selection consists of charts 
                        SR = AA.ShapeRange

                        ' This is the same all-or-nothing marker check as the other routines, done
                        ' before Dest or the grid size are examined.
                        For i = 1 To SR.Count
                            s_R = SR.Item(i)
                            If s_R.Type = MsoShapeType.msoChart Then
                                oChart = s_R.Chart
                                o_shapes = oChart.Shapes
                                Try
                                    o_shape = o_shapes.Item(1)
                                    str_name = o_shape.Name
                                    If Not str_name.Contains(VELBENO_Language.PrefixCht) Then
                                        MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                        ErrorFlag = True
                                    End If

                                Catch ex As Exception
                                    MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                    ErrorFlag = True
                                End Try

                                If ErrorFlag = True Then GoTo line1

                                VELBENO_COM.Release(o_shape)
                                o_shape = Nothing
                                VELBENO_COM.Release(o_shapes)
                                o_shapes = Nothing
                                VELBENO_COM.Release(oChart)
                                oChart = Nothing

                            End If

                            VELBENO_COM.Release(s_R)

                        Next

                        'Range check
                        Try
                            ' An unresolvable Dest exits here, before the capacity check, without
                            ' a message.
                            rngDest = ws.Range(Dest)
                        Catch ex As Exception

                            ErrorFlag = True
                            GoTo line1
                        End Try


                        Width_outside = Width

                        Height_outside = Height

                        ColCh = Col

                        RowCh = Row

                        ' The capacity check counts every shape in the selection, charts or not.
                        ' Example: five selected shapes with Col 2 and Row 2 give 5 > 4, so the
                        ' user is told the grid is too small and nothing is moved. A Col or Row of
                        ' 0 makes any non-empty selection fail here.
                        If SR.Count > ColCh * RowCh Then
                            MsgBox(VELBENO_Language.MsgNumberOfChartsGreaterThanGrid, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            GoTo line1
                        End If

                        ' counterCol starts at -1 so that the first increment below puts the first
                        ' chart in column 0. counterRow counts the rows already filled.
                        Dim counterCol As Integer = -1
                        Dim lastLeft As Double
                        Dim lastWidth As Double
                        Dim counterRow As Integer = 0

                        ' The layout pass runs in selection order. Non-chart shapes are skipped
                        ' here, though the capacity check above still counted them.
                        For i = 1 To SR.Count
                            s_R = SR.Item(i)
                            If s_R.Type = MsoShapeType.msoChart Then
                                oChart = s_R.Chart
                                oChartArea = oChart.ChartArea
                                CO = oChart.Parent

                                If Width_outside = 0 Then
                                    CO.Width = CO.Width
                                Else
                                    CO.Width = Width_outside
                                End If


                                If Height_outside = 0 Then
                                    CO.Height = CO.Height
                                Else
                                    CO.Height = Height_outside
                                End If

                                ' This wraps to a new row when the previous chart filled the last
                                ' column. The test compares for equality with ColCh, so Col is
                                ' expected to be a whole number. Example with Col 2: the first two
                                ' charts get columns 0 and 1 in row 0, and the third sees 1 + 1 =
                                ' 2, resets, and lands in column 0 of row 1.
                                If (counterCol + 1) = ColCh Then
                                    counterCol = -1
                                    counterRow += 1
                                End If

                                counterCol += 1
                                'First chart in the row
                                If counterCol = 0 Then
                                    ' The offsets multiply the current chart's own Height and
                                    ' Width, so the grid is regular when Width and Height are
                                    ' given. With 0, the spacing follows each chart's own size.
                                    ' Example: Dest at (0, 0) with 300 by 200 charts puts the
                                    ' third chart of a two-column grid at Left 0, Top 200.
                                    CO.Top = rngDest.Top + (CO.Height * counterRow)
                                    CO.Left = rngDest.Left
                                ElseIf counterCol > 0 And counterCol < ColCh Then
                                    CO.Top = rngDest.Top + (CO.Height * counterRow)
                                    CO.Left = rngDest.Left + (CO.Width * counterCol)
                                End If

                            End If

                        Next

                    End If

                End If


line1:
            Catch ex As Exception
                ' The exception is logged with the same text as in Resize_Stack_Left. Charts
                ' already placed keep their positions.
                Log.Error(ex, "Error during stack left.")
            Finally
                ' This is the same release sequence as the other routines. The references from the
                ' last chart handled in the layout loop are released here.
                VELBENO_COM.Release(rngDest)
                VELBENO_COM.Release(s_R)
                VELBENO_COM.Release(SR)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(CO)
                VELBENO_COM.Release(o_shape)
                VELBENO_COM.Release(o_shapes)
                VELBENO_COM.Release(oChartArea)
                VELBENO_COM.Release(ws)
                VELBENO_COM.Release(AA)
            End Try


        End Sub


    End Class

#End Region


End Class

Partial Public Class VELBENO_ChartsMisc

#Region "Comments"

    Partial Public Class VELBENO_Comments

    End Class

#End Region

End Class
