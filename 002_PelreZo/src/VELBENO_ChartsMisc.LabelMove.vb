' Nudges chart data labels by one point in a chosen direction, for the chart whose chart area or
' plot area is selected in Excel. Move reads a chart type and a name stem from the name of the
' chart's first embedded shape. It then scans the chart's series from last to first, looking for
' those whose formula contains that stem plus a label suffix that depends on the chart type, and
' keeps up to two matches as a front and a back series. It shifts the labels of each found series
' that has data labels, either all of them or only the one at the given point index. The COM
' references held in locals are released in the Finally block, and any exception is logged rather
' than rethrown.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports ObroVik.XL

Partial Public Class VELBENO_ChartsMisc


    Partial Public Class VELBENO_Labels


        ''' <summary>
        ''' Direction must be exactly "LEFT", "RIGHT", "UP" or "DOWN"; any other value still runs
        ''' the search but changes no label. Series picks which label series to look for: 1 versus
        ''' any other value for most types, and 1 to 8 for stacked types. Point 0 means every label
        ''' of the series, while a positive value means that one label. SeriesNameFromCbx is used
        ''' only for LINE and STEP charts.
        ''' </summary>
        Public Shared Sub Move(ByVal Direction As String, Optional ByVal Series As Integer = 1, Optional ByVal Point As Integer = 0, Optional ByVal SeriesNameFromCbx As String = "")

            ' declaratii Excel
            Dim appExcel As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            ' selectie
            Dim objSelection As Object = Nothing
            ' Each COM reference is declared up front and set to Nothing so the Finally block can
            ' release whichever ones were actually obtained, however far the Try got before ending
            ' or failing.
            Dim PlotArea As Excel.PlotArea = Nothing
            Dim ChartArea As Excel.ChartArea = Nothing
            Dim shapesObj As Excel.Shapes = Nothing
            Dim shapeObj As Excel.Shape = Nothing
            Dim chartObj As Excel.Chart = Nothing
            Dim serieCollection As Excel.SeriesCollection = Nothing
            Dim serieObj As Excel.Series = Nothing
            Dim serieFront As Excel.Series = Nothing
            Dim serieBack As Excel.Series = Nothing
            Dim serieFrontAdd As Excel.Series = Nothing
            Dim serieBackAdd As Excel.Series = Nothing
            Dim DataLabels As Excel.DataLabels = Nothing
            Dim DataLabel As Excel.DataLabel = Nothing


            Try



                ' obiect selectat
                objSelection = appExcel.Selection

                ' Any other selection, such as a series or a single label, makes the method do
                ' nothing. The chart is reached through Parent of whichever area is selected.
                If TypeName(objSelection) = "ChartArea" Or TypeName(objSelection) = "PlotArea" Then

                    If TypeName(objSelection) = "ChartArea" Then
                        ChartArea = objSelection
                        chartObj = ChartArea.Parent
                    Else
                        PlotArea = objSelection
                        chartObj = PlotArea.Parent
                    End If


                    ' SeriesCollection() without an argument gives the whole collection, and its
                    ' Count drives every search loop below.
                    shapesObj = chartObj.Shapes
                    serieCollection = chartObj.SeriesCollection()


                    ' Only the first shape inside the chart is inspected; its name carries the
                    ' chart type and the stem used to recognise the label series.
                    If Not shapesObj.Item(1) Is Nothing Then

                        shapeObj = shapesObj.Item(1)


                        Dim ShapeName As String = shapeObj.Name


                        ' teste pe shape, pentru a prinde user.ChartType (indexul 4) la 0 si a gasi serii ok
                        Dim numUnderscore As Integer = shapeObj.Name.IndexOf("_", shapeObj.Name.IndexOf("_") + 1)
                        ' numUnderscore is the zero-based index of the second underscore, and
                        ' numHashtag is the zero-based index of the first '#'. For a shape named
                        ' P_X_COLUMN#2 they are 3 and 10.
                        Dim numHashtag As Integer = shapeObj.Name.IndexOf("#")
                        ' The length counts the characters strictly between the second underscore
                        ' and '#'. In the example that is 10 - 3 - 1 = 6.
                        Dim lenChartType = numHashtag - numUnderscore - 1
                        ' Mid is one-based, so numUnderscore + 2 is the character just after the
                        ' second underscore. In the example Mid(name, 5, 6) gives COLUMN.
                        Dim ChartType As String = Mid(shapeObj.Name, numUnderscore + 2, lenChartType)
                        ' Left keeps numHashtag + 2 characters, which end with the character right
                        ' after '#', so the example yields 2. Only that single character is taken.
                        Dim ChartNumber As String = Right(Left(shapeObj.Name, numHashtag + 2), 1)

                        ' aici e prefixul grafului, pe baza carua gasim seriile
                        Dim chtName As String = Replace(Left(shapeObj.Name, numHashtag), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)


                        '-----------------------------------------------------------------
                        ' *DIRTY* pentru graficele cu data labels la valori, bara, baby-bar
                        Select Case ChartType
                            ' chtName is the shape name cut before '#' (P_X_COLUMN in the example)
                            ' with the PrefixCht text replaced by Prefix. Every search below
                            ' matches formulas containing chtName followed by a fixed suffix. A
                            ' ChartType not listed in any Case leaves both serieFront and
                            ' serieBack as Nothing, so no label moves.
                            Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"

                                ' Series 1 targets the FRONT label series and any other value the
                                ' BACK ones. The PL match becomes serieFront and the MN match
                                ' serieBack, so both halves move together.
                                If Series = 1 Then
                                    ' Because the loop walks from the highest index down, the
                                    ' lowest-indexed series is the one kept when several match the
                                    ' same suffix.
                                    For i = serieCollection.Count() To 1 Step -1
                                        ' Before serieObj is reused, the previous item is released
                                        ' unless it was kept as serieFront or serieBack. Those two
                                        ' stay alive until the Finally block.
                                        If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                        serieObj = serieCollection.Item(i)
                                        If serieObj.Formula.Contains(chtName & "_LAB_FRONT_VAL_PL") Then serieFront = serieObj
                                        If serieObj.Formula.Contains(chtName & "_LAB_FRONT_VAL_MN") Then serieBack = serieObj
                                    Next
                                Else
                                    For i = serieCollection.Count() To 1 Step -1
                                        If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                        serieObj = serieCollection.Item(i)
                                        If serieObj.Formula.Contains(chtName & "_LAB_BACK_VAL_PL") Then serieFront = serieObj
                                        If serieObj.Formula.Contains(chtName & "_LAB_BACK_VAL_MN") Then serieBack = serieObj
                                    Next
                                End If

                                ' pentru graficele cu data labels la valori
                            Case "LINE", "STEP"

                                ' aici testam dupa UCserie
                                Dim serieIDX As Integer = (New Dictionary(Of Integer, String) From {{1, VELBENO_Language.TPSeriesLineName1}, {2, VELBENO_Language.TPSeriesLineName2}, {3, VELBENO_Language.TPSeriesLineName3}, {4, VELBENO_Language.TPSeriesLineName4}, {5, VELBENO_Language.TPSeriesLineName5}, {6, VELBENO_Language.TPSeriesLineName6}}).FirstOrDefault(Function(x) x.Value = SeriesNameFromCbx).Key


                                ' serieIDX is the key (1 to 6) of the first localized line series
                                ' name equal to SeriesNameFromCbx. When no name matches,
                                ' FirstOrDefault returns a default pair whose key is 0, so the
                                ' search then looks for _LAB_DATA_0_VAL_PL and _LAB_DATA_0_VAL_MN.
                                For i = serieCollection.Count() To 1 Step -1
                                    serieObj = serieCollection.Item(i)
                                    If serieObj.Formula.Contains(chtName & "_LAB_DATA_" & serieIDX & "_VAL_PL") Then serieFront = serieObj
                                    If serieObj.Formula.Contains(chtName & "_LAB_DATA_" & serieIDX & "_VAL_MN") Then serieBack = serieObj
                                    ' Here the release happens after the tests, and serieObj is
                                    ' then cleared, so a kept series is never reached again
                                    ' through serieObj.
                                    If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                    serieObj = Nothing
                                Next

                                ' pentru graficele cu labels total puncte
                            Case "FOOTHOR", "FOOTVER"
                                ' Foot charts search one label series per side, so only serieFront
                                ' is set. Contains is a substring test, so _LAB_FRONT_VAL also
                                ' matches names that go on after it, such as _LAB_FRONT_VAL_PL.
                                If Series = 1 Then
                                    For i = serieCollection.Count() To 1 Step -1
                                        If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                        serieObj = serieCollection.Item(i)
                                        If serieObj.Formula.Contains(chtName & "_LAB_FRONT_VAL") Then serieFront = serieObj
                                    Next
                                Else
                                    For i = serieCollection.Count() To 1 Step -1
                                        If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                        serieObj = serieCollection.Item(i)
                                        If serieObj.Formula.Contains(chtName & "_LAB_BACK_VAL") Then serieFront = serieObj
                                    Next
                                End If
                                ' find data label series
                            Case "TORNADO"
                                ' Series 1 picks the series with _DATA_LAB_MNPOS and any other
                                ' value the one with _DATA_LAB_PLPOS; only serieFront is filled.
                                If Series = 1 Then
                                    For i = serieCollection.Count() To 1 Step -1
                                        If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                        serieObj = serieCollection.Item(i)
                                        If serieObj.Formula.Contains(chtName & "_DATA_LAB_MNPOS") Then serieFront = serieObj
                                    Next
                                Else
                                    For i = serieCollection.Count() To 1 Step -1
                                        If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                        serieObj = serieCollection.Item(i)
                                        If serieObj.Formula.Contains(chtName & "_DATA_LAB_PLPOS") Then serieFront = serieObj
                                    Next
                                End If
                                ' find data label series
                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                For i = serieCollection.Count() To 1 Step -1
                                    If Not serieObj Is Nothing AndAlso Not serieObj Is serieFront AndAlso Not serieObj Is serieBack Then VELBENO_COM.Release(serieObj)
                                    serieObj = serieCollection.Item(i)
                                    ' Series chooses POS1 to POS8. A value outside 1 to 8 matches
                                    ' nothing and leaves serieFront as Nothing.
                                    Select Case Series
                                        Case 1
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS1") Then serieFront = serieObj
                                        Case 2
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS2") Then serieFront = serieObj
                                        Case 3
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS3") Then serieFront = serieObj
                                        Case 4
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS4") Then serieFront = serieObj
                                        Case 5
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS5") Then serieFront = serieObj
                                        Case 6
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS6") Then serieFront = serieObj
                                        Case 7
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS7") Then serieFront = serieObj
                                        Case 8
                                            If serieObj.Formula.Contains(chtName & "_DATA_LAB_POS8") Then serieFront = serieObj
                                    End Select
                                Next
                        End Select
                        '-----------------------------------------------------------------


                        If Not IsNothing(serieFront) Then
                            ' A matched series without data labels is skipped without any message.
                            If serieFront.HasDataLabels = True Then
                                DataLabels = serieFront.DataLabels
                                ' Point 0 moves every label of the series. Any other value is
                                ' passed to DataLabels.Item as a one-based index, and an index
                                ' outside the label count fails in Excel and ends up in the Catch.
                                If Point = 0 Then
                                    Dim cont_DataLabels As Int32

                                    For cont_DataLabels = 1 To DataLabels.Count
                                        DataLabel = DataLabels.Item(cont_DataLabels)
                                        ' Left and Top are in points, so each pass shifts a label
                                        ' by one point. LEFT and UP decrease the coordinate, while
                                        ' RIGHT and DOWN increase it; for example, a label at Left
                                        ' 120 moved RIGHT ends at 121.
                                        Select Case Direction
                                            Case "LEFT"
                                                DataLabel.Left -= 1
                                            Case "RIGHT"
                                                DataLabel.Left += 1
                                            Case "UP"
                                                DataLabel.Top -= 1
                                            Case "DOWN"
                                                DataLabel.Top += 1
                                        End Select
                                        DataLabel = Nothing
                                    Next
                                Else
                                    ' The single label is fetched once and moved with the same
                                    ' one-point rule as the loop above.
                                    DataLabel = DataLabels.Item(Point)
                                    Select Case Direction
                                        Case "LEFT"
                                            DataLabel.Left -= 1
                                        Case "RIGHT"
                                            DataLabel.Left += 1
                                        Case "UP"
                                            DataLabel.Top -= 1
                                        Case "DOWN"
                                            DataLabel.Top += 1
                                    End Select
                                    DataLabel = Nothing
                                End If
                            End If
                        End If

                        ' serieBack is handled the same way as serieFront, with the same Direction
                        ' and Point, so paired PL and MN labels stay aligned with each other.
                        If Not IsNothing(serieBack) Then
                            If serieBack.HasDataLabels = True Then
                                ' The collection taken from serieFront is released before the
                                ' variable is overwritten, since that reference would otherwise
                                ' never reach the Finally block.
                                VELBENO_COM.Release(DataLabels)
                                DataLabels = serieBack.DataLabels
                                If Point = 0 Then
                                    Dim cont_DataLabels As Int32

                                    For cont_DataLabels = 1 To DataLabels.Count
                                        DataLabel = DataLabels.Item(cont_DataLabels)
                                        Select Case Direction
                                            Case "LEFT"
                                                DataLabel.Left -= 1
                                            Case "RIGHT"
                                                DataLabel.Left += 1
                                            Case "UP"
                                                DataLabel.Top -= 1
                                            Case "DOWN"
                                                DataLabel.Top += 1
                                        End Select
                                        DataLabel = Nothing
                                    Next
                                Else
                                    DataLabel = DataLabels.Item(Point)
                                    Select Case Direction
                                        Case "LEFT"
                                            DataLabel.Left -= 1
                                        Case "RIGHT"
                                            DataLabel.Left += 1
                                        Case "UP"
                                            DataLabel.Top -= 1
                                        Case "DOWN"
                                            DataLabel.Top += 1
                                    End Select
                                    DataLabel = Nothing
                                End If
                            End If
                        End If


                    End If

                End If

            Catch ex As Exception
                ' Errors are logged with the direction and series number and then swallowed, so a
                ' caller gets no signal that nothing moved.
                Log.Error(ex, "Error during data label move " & Direction & " - series " & Series)
            Finally
                ' References are released from the innermost objects outward, ending with the
                ' selection. Each variable is passed whether or not it was set, so Release also
                ' receives Nothing for branches that never ran.
                VELBENO_COM.Release(DataLabel)
                VELBENO_COM.Release(DataLabels)
                VELBENO_COM.Release(serieFront)
                VELBENO_COM.Release(serieBack)
                VELBENO_COM.Release(serieFrontAdd)
                VELBENO_COM.Release(serieBackAdd)
                VELBENO_COM.Release(serieObj)
                VELBENO_COM.Release(serieCollection)
                VELBENO_COM.Release(chartObj)
                VELBENO_COM.Release(shapeObj)
                VELBENO_COM.Release(shapesObj)
                VELBENO_COM.Release(ChartArea)
                VELBENO_COM.Release(PlotArea)
                VELBENO_COM.Release(objSelection)
            End Try

        End Sub


    End Class

End Class
