' Rotates chart data labels one step at a time in Excel, for the chart whose chart area or plot
' area is currently selected. Y_Orientation reads the name of the chart's first embedded shape to
' learn a chart type and a name prefix. It then scans the chart's series to pick the label-bearing
' series for that type, and moves every label (or one chosen label) of each picked series one
' notch along a fixed ladder of angles. Up to two series are handled, a "positive" and a
' "negative" one, and each gets the same rotation logic in turn. Every Excel object fetched along
' the way is passed to VELBENO_COM.Release in the Finally block, and any error is logged rather
' than raised.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal

Partial Public Class VELBENO_ChartsMisc
#Region "BUILTIN FUNCTIONS"
    
    Partial Public Class VELBENO_Labels
        ''' <summary>
        ''' Direction must be exactly "LEFT" or "RIGHT"; any other text finds the series but changes
        ''' no angle. What Series selects depends on the chart type: front versus back labels for
        ''' column-like and foot charts, minus versus plus side for tornado charts, and a position 1
        ''' to 8 for stacked charts. Line and step charts ignore Series and use SeriesNameFromCbx
        ''' instead. Point 0 rotates all labels of the series; any other value rotates only the
        ''' label with that 1-based index.
        ''' </summary>
        Public Shared Sub Y_Orientation(ByVal Direction As String, Optional ByVal Series As Integer = 1, Optional ByVal Point As Integer = 0, Optional ByVal SeriesNameFromCbx As String = "")

            ' The add-in host exposes the application as an untyped object, so it is cast to the
            ' interop type before Selection can be read.
            Dim App As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim oSelObject As Object = Nothing
            Dim oPlotArea As Excel.PlotArea = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing

            Dim oShapes As Excel.Shapes = Nothing
            Dim oShapesT As Excel.Shape = Nothing
            Dim oChart As Excel.Chart = Nothing


            '/// SERIES
            Dim oSeriesAll As Excel.SeriesCollection = Nothing
            ' Holds the series being tested in a scan loop; it is cleared after each pass, so it
            ' is only still set in the Finally block if an error hits mid-loop.
            Dim oSeries As Excel.Series = Nothing
            ' The matched series stay referenced in oSeries_Pos and oSeries_Neg until the Finally
            ' block, because their labels are changed after the scan loops end.
            Dim oSeries_Pos As Excel.Series = Nothing
            Dim oSeries_Neg As Excel.Series = Nothing
            Dim oSeries_LINE As Excel.Series = Nothing
            Dim oSeries_LINEMaj As Excel.Series = Nothing

            Dim oDLabels As Excel.DataLabels = Nothing
            Dim oDLabel As Excel.DataLabel = Nothing

            Try

                ' Selection is read once; any other kind of selection, such as a series or a cell
                ' range, skips straight to cleanup without changing anything.
                oSelObject = App.Selection

                ' TypeName returns the COM class name of the selected object, so this test checks
                ' whether the chart background or the inner plot is selected.
                If TypeName(oSelObject) = "ChartArea" Or TypeName(oSelObject) = "PlotArea" Then

                    If TypeName(oSelObject) = "ChartArea" Then
                        oChartArea = oSelObject
                        ' Both the chart area and the plot area have the chart itself as Parent,
                        ' so either selection leads to the same oChart.
                        oChart = oChartArea.Parent
                    Else
                        oPlotArea = oSelObject
                        oChart = oPlotArea.Parent
                    End If

                    oShapes = oChart.Shapes

                    ' All series of the chart are fetched once and then scanned by index in the
                    ' branches below.
                    oSeriesAll = oChart.SeriesCollection()

                    ' The chart's first embedded shape carries the encoded name that the rest of
                    ' the method parses; a chart with no embedded shapes makes Item(1) fail, and
                    ' that error ends in the Catch block.
                    oShapesT = oShapes.Item(1)
                    If Not oShapesT Is Nothing Then

                        Dim ChartName As String = oShapesT.Name
                        ' For a name "P_Q_COLUMN#1", the underscores are at indexes 1 and 3, so
                        ' IndexFirstLine is 3, IndexFirstKey is 10 and lKeyLen is 10 - 3 - 1 = 6.
                        Dim IndexFirstLine As Integer = oShapesT.Name.IndexOf("_", oShapesT.Name.IndexOf("_") + 1) 'geets first undescore and the next undescore index
                        Dim IndexFirstKey As Integer = oShapesT.Name.IndexOf("#") 'gets the index of the #
                        Dim lKeyLen As Integer = IndexFirstKey - IndexFirstLine - 1 'gets len betw first undescore and the key for the substring

                        ' Mid is 1-based while IndexOf is 0-based, hence the +2: in the example
                        ' Mid starts at position 5 (index 4) and takes 6 characters, giving
                        ' "COLUMN". A name without "#" yields IndexFirstKey -1, a negative length
                        ' and an error that is logged.
                        Dim ChartType As String = Mid(oShapesT.Name, IndexFirstLine + 2, lKeyLen)
                        ' Takes the single character just after the "#": for "P_Q_COLUMN#1", Left
                        ' keeps all 12 characters and Right returns "1".
                        Dim SeriesUhI_PlusMinus As String = Right(Left(oShapesT.Name, IndexFirstKey + 2), 1)

                        ' The prefix is everything before the "#" ("P_Q_COLUMN" in the example),
                        ' with the chart form of the language prefix swapped for the plain form so
                        ' it can be matched against series formula text.
                        Dim ChartPrefixTmp As String = Replace(Left(oShapesT.Name, IndexFirstKey), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' Each branch looks for series whose Formula text contains the prefix plus
                        ' a fixed suffix; a chart type not listed here leaves both targets
                        ' Nothing, so no label changes.
                        Select Case ChartType
                            Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                                ' The scan runs from the last series to the first; when several
                                ' series match the same suffix, the lowest-indexed one is what
                                ' remains in the target variable.
                                For iSeries = oSeriesAll.Count To 1 Step -1
                                    oSeries = oSeriesAll.Item(iSeries)
                                    ' Series 1 picks the front label series and any other value
                                    ' the back one; both a plus and a minus series may match,
                                    ' giving two series to rotate.
                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_FRONT_VAL_PL") Then oSeries_Pos = oSeries
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_FRONT_VAL_MN") Then oSeries_Neg = oSeries
                                    Else
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_BACK_VAL_PL") Then oSeries_Pos = oSeries
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_BACK_VAL_MN") Then oSeries_Neg = oSeries
                                    End If

                                    ' A series that matched neither target is released right away;
                                    ' a matched one is kept because its labels are edited below.
                                    If oSeries IsNot oSeries_Pos AndAlso oSeries IsNot oSeries_Neg Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing

                                Next iSeries

                            Case "LINE", "STEP"

                                ' The combo box text is mapped back to a line number 1 to 6 by
                                ' comparing it with the six localized names. When nothing matches,
                                ' FirstOrDefault returns a default pair whose Key is 0, so the
                                ' search below looks for "_LAB_DATA_0_VAL_PL".
                                Dim SeriesNumberLab As Integer = New Dictionary(Of Integer, String) From {
                                    {1, VELBENO_Language.TPSeriesLineName1},
                                    {2, VELBENO_Language.TPSeriesLineName2},
                                    {3, VELBENO_Language.TPSeriesLineName3},
                                    {4, VELBENO_Language.TPSeriesLineName4},
                                    {5, VELBENO_Language.TPSeriesLineName5},
                                    {6, VELBENO_Language.TPSeriesLineName6}}.
                                    FirstOrDefault(Function(x) x.Value.Equals(SeriesNameFromCbx)).Key

                                For iSeries = oSeriesAll.Count To 1 Step -1
                                    oSeries = oSeriesAll.Item(iSeries)

                                    ' Only the chosen line's plus and minus label series are
                                    ' picked; the Series argument plays no part in this branch.
                                    If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_DATA_" & SeriesNumberLab & "_VAL_PL") Then oSeries_Pos = oSeries
                                    If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_DATA_" & SeriesNumberLab & "_VAL_MN") Then oSeries_Neg = oSeries

                                    If oSeries IsNot oSeries_Pos AndAlso oSeries IsNot oSeries_Neg Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing

                                Next

                            ' Foot charts have a single label series per side, so only oSeries_Pos
                            ' is set and the negative block later is skipped.
                            Case "FOOTHOR", "FOOTVER"
                                For iSeries = oSeriesAll.Count To 1 Step -1
                                    oSeries = oSeriesAll.Item(iSeries)

                                    If Series = 1 Then
                                        ' Contains matches any formula that holds this text, so a
                                        ' suffix with more characters after "_LAB_FRONT_VAL" also
                                        ' qualifies.
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_FRONT_VAL") Then oSeries_Pos = oSeries
                                    Else
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_LAB_BACK_VAL") Then oSeries_Pos = oSeries
                                    End If

                                    If oSeries IsNot oSeries_Pos AndAlso oSeries IsNot oSeries_Neg Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing
                                Next

                            ' Series 1 selects the minus-side position series and any other value
                            ' the plus side; both are stored in oSeries_Pos.
                            Case "TORNADO"
                                For iSeries = oSeriesAll.Count To 1 Step -1
                                    oSeries = oSeriesAll.Item(iSeries)

                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_MNPOS") Then oSeries_Pos = oSeries
                                    Else
                                        If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_PLPOS") Then oSeries_Pos = oSeries
                                    End If

                                    If oSeries IsNot oSeries_Pos AndAlso oSeries IsNot oSeries_Neg Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing
                                Next

                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                For iSeries = oSeriesAll.Count To 1 Step -1
                                    oSeries = oSeriesAll.Item(iSeries)

                                    ' Series outside 1 to 8 matches no case, leaving oSeries_Pos
                                    ' Nothing and the chart unchanged.
                                    Select Case Series
                                        Case 1
                                            ' Each position 1 to 8 has its own label series,
                                            ' identified by the digit at the end of the suffix.
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS1") Then oSeries_Pos = oSeries

                                        Case 2
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS2") Then oSeries_Pos = oSeries

                                        Case 3
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS3") Then oSeries_Pos = oSeries

                                        Case 4
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS4") Then oSeries_Pos = oSeries

                                        Case 5
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS5") Then oSeries_Pos = oSeries

                                        Case 6
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS6") Then oSeries_Pos = oSeries

                                        Case 7
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS7") Then oSeries_Pos = oSeries

                                        Case 8
                                            If oSeries.Formula.Contains(ChartPrefixTmp & "_DATA_LAB_POS8") Then oSeries_Pos = oSeries

                                    End Select
                                    If oSeries IsNot oSeries_Pos AndAlso oSeries IsNot oSeries_Neg Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing
                                Next

                        End Select

                        ' Rotation only happens when the picked series exists and currently shows
                        ' data labels; a series without labels is left untouched rather than given
                        ' new ones.
                        If Not IsNothing(oSeries_Pos) Then
                            If oSeries_Pos.HasDataLabels() Then

                                'POSITIVE SERIES (or ASSOCIATED)
                                oDLabels = oSeries_Pos.DataLabels()

                                ' The loop walks label indexes 1 to Count, so every label of the
                                ' series moves by one step in a single call.
                                If Point = 0 Then 'Tutti
                                    For iDLabel As Integer = 1 To oDLabels.Count
                                        oDLabel = oDLabels.Item(iDLabel)

                                        ' Directions other than "LEFT" and "RIGHT" fall through
                                        ' without change.
                                        Select Case Direction
                                            Case "LEFT"
                                                ' LEFT moves one step along the ladder xlDownward,
                                                ' -77, -45, -22, horizontal, 22, 45, 77, xlUpward. A
                                                ' label at -45 becomes -22, and on the next call it
                                                ' becomes horizontal. A label already at xlUpward,
                                                ' or at an angle not on the ladder such as 30,
                                                ' matches no case and keeps its angle.
                                                Select Case oDLabel.Orientation
                                                    Case Excel.XlOrientation.xlDownward
                                                        oDLabel.Orientation = -77
                                                    Case -77
                                                        oDLabel.Orientation = -45
                                                    Case -45
                                                        oDLabel.Orientation = -22
                                                    Case -22
                                                        oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                    Case Excel.XlOrientation.xlHorizontal
                                                        oDLabel.Orientation = 22
                                                    Case 22
                                                        oDLabel.Orientation = 45
                                                    Case 45
                                                        oDLabel.Orientation = 77
                                                    Case 77
                                                        oDLabel.Orientation = Excel.XlOrientation.xlUpward
                                                End Select

                                            Case "RIGHT"
                                                ' RIGHT walks the same ladder in reverse, from
                                                ' xlUpward toward xlDownward; a label already at
                                                ' xlDownward or at an off-ladder angle stays where
                                                ' it is.
                                                Select Case oDLabel.Orientation
                                                    Case Excel.XlOrientation.xlUpward
                                                        oDLabel.Orientation = 77
                                                    Case 77
                                                        oDLabel.Orientation = 45
                                                    Case 45
                                                        oDLabel.Orientation = 22
                                                    Case 22
                                                        oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                    Case Excel.XlOrientation.xlHorizontal
                                                        oDLabel.Orientation = -22
                                                    Case -22
                                                        oDLabel.Orientation = -45
                                                    Case -45
                                                        oDLabel.Orientation = -77
                                                    Case -77
                                                        oDLabel.Orientation = Excel.XlOrientation.xlDownward
                                                End Select
                                        End Select

                                        ' Each label is released inside the loop, so only one
                                        ' label reference is held at a time.
                                        VELBENO_COM.Release(oDLabel)
                                        oDLabel = Nothing

                                    Next iDLabel

                                Else


                                    ' A nonzero Point is used directly as a 1-based label index; a
                                    ' value beyond the label count raises an error that is logged
                                    ' by the Catch block.
                                    oDLabel = oDLabels.Item(Point)

                                    Select Case Direction
                                        Case "LEFT"
                                            ' Same one-step ladder as in the all-labels case,
                                            ' applied to this single label.
                                            Select Case oDLabel.Orientation
                                                Case Excel.XlOrientation.xlDownward
                                                    oDLabel.Orientation = -77
                                                Case -77
                                                    oDLabel.Orientation = -45
                                                Case -45
                                                    oDLabel.Orientation = -22
                                                Case -22
                                                    oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                Case Excel.XlOrientation.xlHorizontal
                                                    oDLabel.Orientation = 22
                                                Case 22
                                                    oDLabel.Orientation = 45
                                                Case 45
                                                    oDLabel.Orientation = 77
                                                Case 77
                                                    oDLabel.Orientation = Excel.XlOrientation.xlUpward
                                            End Select

                                        Case "RIGHT"
                                            Select Case oDLabel.Orientation
                                                Case Excel.XlOrientation.xlUpward
                                                    oDLabel.Orientation = 77
                                                Case 77
                                                    oDLabel.Orientation = 45
                                                Case 45
                                                    oDLabel.Orientation = 22
                                                Case 22
                                                    oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                Case Excel.XlOrientation.xlHorizontal
                                                    oDLabel.Orientation = -22
                                                Case -22
                                                    oDLabel.Orientation = -45
                                                Case -45
                                                    oDLabel.Orientation = -77
                                                Case -77
                                                    oDLabel.Orientation = Excel.XlOrientation.xlDownward
                                            End Select

                                    End Select

                                    oDLabel = Nothing

                                End If

                            End If
                        End If


                        '+++++++++++++++++++++++++++++
                        ''NEGATIVE SERIES (or ASSOCIATED)
                        If Not IsNothing(oSeries_Neg) Then
                            ' The negative series gets the same treatment as the positive one, so
                            ' a chart with both plus and minus label series has both rotated by
                            ' one step in one call.
                            If oSeries_Neg.HasDataLabels() Then

                                ' The positive series' label collection is released before the
                                ' variable is reused, so that reference is not left held when
                                ' overwritten.
                                VELBENO_COM.Release(oDLabels)
                                oDLabels = oSeries_Neg.DataLabels()

                                If Point = 0 Then 'Tutti
                                    ' Same loop as for the positive series: one label per pass,
                                    ' released at the end of the pass.
                                    For iDLabel As Integer = 1 To oDLabels.Count
                                        oDLabel = oDLabels.Item(iDLabel)

                                        Select Case Direction
                                            Case "LEFT"
                                                Select Case oDLabel.Orientation
                                                    Case Excel.XlOrientation.xlDownward
                                                        oDLabel.Orientation = -77
                                                    Case -77
                                                        oDLabel.Orientation = -45
                                                    Case -45
                                                        oDLabel.Orientation = -22
                                                    Case -22
                                                        oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                    Case Excel.XlOrientation.xlHorizontal
                                                        oDLabel.Orientation = 22
                                                    Case 22
                                                        oDLabel.Orientation = 45
                                                    Case 45
                                                        oDLabel.Orientation = 77
                                                    Case 77
                                                        oDLabel.Orientation = Excel.XlOrientation.xlUpward
                                                End Select

                                            Case "RIGHT"
                                                Select Case oDLabel.Orientation
                                                    Case Excel.XlOrientation.xlUpward
                                                        oDLabel.Orientation = 77
                                                    Case 77
                                                        oDLabel.Orientation = 45
                                                    Case 45
                                                        oDLabel.Orientation = 22
                                                    Case 22
                                                        oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                    Case Excel.XlOrientation.xlHorizontal
                                                        oDLabel.Orientation = -22
                                                    Case -22
                                                        oDLabel.Orientation = -45
                                                    Case -45
                                                        oDLabel.Orientation = -77
                                                    Case -77
                                                        oDLabel.Orientation = Excel.XlOrientation.xlDownward
                                                End Select
                                        End Select

                                        VELBENO_COM.Release(oDLabel)
                                        oDLabel = Nothing

                                    Next iDLabel

                                Else


                                    ' The same index is looked up in the negative series; if this
                                    ' series has fewer labels than Point, the error comes after
                                    ' the positive series has already been changed.
                                    oDLabel = oDLabels.Item(Point)

                                    Select Case Direction
                                        Case "LEFT"
                                            Select Case oDLabel.Orientation
                                                Case Excel.XlOrientation.xlDownward
                                                    oDLabel.Orientation = -77
                                                Case -77
                                                    oDLabel.Orientation = -45
                                                Case -45
                                                    oDLabel.Orientation = -22
                                                Case -22
                                                    oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                Case Excel.XlOrientation.xlHorizontal
                                                    oDLabel.Orientation = 22
                                                Case 22
                                                    oDLabel.Orientation = 45
                                                Case 45
                                                    oDLabel.Orientation = 77
                                                Case 77
                                                    oDLabel.Orientation = Excel.XlOrientation.xlUpward
                                            End Select

                                        Case "RIGHT"
                                            Select Case oDLabel.Orientation
                                                Case Excel.XlOrientation.xlUpward
                                                    oDLabel.Orientation = 77
                                                Case 77
                                                    oDLabel.Orientation = 45
                                                Case 45
                                                    oDLabel.Orientation = 22
                                                Case 22
                                                    oDLabel.Orientation = Excel.XlOrientation.xlHorizontal
                                                Case Excel.XlOrientation.xlHorizontal
                                                    oDLabel.Orientation = -22
                                                Case -22
                                                    oDLabel.Orientation = -45
                                                Case -45
                                                    oDLabel.Orientation = -77
                                                Case -77
                                                    oDLabel.Orientation = Excel.XlOrientation.xlDownward
                                            End Select
                                    End Select

                                    oDLabel = Nothing

                                End If


                            End If
                        End If

                    End If

                End If

            Catch ex As Exception

                ' Errors are logged and swallowed, so the caller never sees a failure; labels
                ' rotated before the error keep their new angles.
                VELBENO_ChartsMisc.Log.Error(ex, "Error during data label orientation change.")

            Finally
                ' Cleanup runs whether the method finished, bailed out early or failed: label
                ' objects go first, then series, chart and shapes, and the selection objects last.
                VELBENO_COM.Release(oDLabel)
                VELBENO_COM.Release(oDLabels)


                VELBENO_COM.Release(oSeries_Pos)
                VELBENO_COM.Release(oSeries_Neg)
                VELBENO_COM.Release(oSeries_LINE)
                VELBENO_COM.Release(oSeries_LINEMaj)

                ' oSeries is normally Nothing here because each scan pass clears it; it holds a
                ' series only if an error struck inside a loop.
                VELBENO_COM.Release(oSeries)
                VELBENO_COM.Release(oSeriesAll)

                VELBENO_COM.Release(oChart)

                VELBENO_COM.Release(oShapesT)
                VELBENO_COM.Release(oShapes)

                VELBENO_COM.Release(oChartArea)
                VELBENO_COM.Release(oPlotArea)
                VELBENO_COM.Release(oSelObject)

            End Try

        End Sub

    End Class
#End Region
End Class
