' Writes groupNr into the alternative text of a chart's first embedded shape, but only when that
' shape's name starts with VELBENO_Language.PrefixCht. A selected chart area or plot area leads to
' its one parent chart. A selection of drawing objects is walked shape by shape, and only chart
' shapes are handled. Every COM reference obtained is released, per shape inside the loop and once
' more in Finally.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsMisc

#Region "VELBENO_Scale (Part 5)"
    Partial Public Class VELBENO_Scale

        Public Shared Sub ChangeScaleGroup(groupNr As String)
            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim selectedObj As Object = Nothing
            Dim chArea As Excel.ChartArea = Nothing
            Dim plArea As Excel.PlotArea = Nothing
            Dim chart As Excel.Chart = Nothing
            Dim charObjs As Excel.Shapes = Nothing
            Dim charObj As Excel.Shape = Nothing
            Dim shapeRange As Excel.ShapeRange = Nothing
            ' All COM references are declared before Try so that Finally can release whatever was
            ' acquired, whichever path ran or failed.
            Dim drawingItem As Object = Nothing

            Try
                selectedObj = xlApp.Selection
                Dim selType As String = TypeName(selectedObj)
                ' TypeName gives the selection's COM class name; any other selection type, such as
                ' cells, leaves everything unchanged.
                If selType = "ChartArea" Or selType = "PlotArea" Then
                    If selType = "ChartArea" Then
                        chArea = selectedObj
                        chart = chArea.Parent
                    Else
                        plArea = selectedObj
                        chart = plArea.Parent
                    End If
                    charObjs = chart.Shapes
                    Try
                        ' Errors in this block are swallowed by the inner Catch, so the chart is
                        ' skipped without reaching the outer log.
                        If charObjs.Item(1) IsNot Nothing Then
                            charObj = charObjs.Item(1)
                            ' Only the first shape is checked; Left cuts its name to the prefix's
                            ' length for an exact prefix match.
                            If Left(charObj.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                                charObj.AlternativeText = ""
                                charObj.AlternativeText = groupNr
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf selType = "DrawingObjects" Then
                    'Selektion sind Bilder
                    shapeRange = selectedObj.ShapeRange
                    ' ShapeRange is 1-based, and an empty range runs no iterations.
                    For i As Integer = 1 To shapeRange.Count
                        drawingItem = shapeRange.Item(i)
                        If drawingItem.Type = MsoShapeType.msoChart Then
                            chart = drawingItem.Chart
                            charObjs = chart.Shapes
                            Try
                                If charObjs.Item(1) IsNot Nothing Then
                                    charObj = charObjs.Item(1)
                                    If Left(charObj.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                                        charObj.AlternativeText = ""
                                        charObj.AlternativeText = groupNr
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                        End If
                        ' Releasing and clearing per item frees each shape's references before the
                        ' next item reuses these variables, and stops Finally from releasing them
                        ' again.
                        VELBENO_COM.Release(charObj)
                        charObj = Nothing
                        VELBENO_COM.Release(charObjs)
                        charObjs = Nothing
                        VELBENO_COM.Release(chart)
                        chart = Nothing
                        VELBENO_COM.Release(drawingItem)
                        drawingItem = Nothing
                    Next
                End If
            Catch ex As Exception
                ' Failures are logged with the group value and not rethrown, so callers get no
                ' error signal.
                Log.Error(ex, "Error while setting the sort group: " & groupNr)
            Finally
                VELBENO_COM.Release(drawingItem)
                VELBENO_COM.Release(shapeRange)
                VELBENO_COM.Release(charObj)
                VELBENO_COM.Release(charObjs)
                VELBENO_COM.Release(chart)
                VELBENO_COM.Release(plArea)
                VELBENO_COM.Release(chArea)
                VELBENO_COM.Release(selectedObj)
            End Try
        End Sub

    End Class
#End Region

End Class
