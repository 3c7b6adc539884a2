' Toggles a highlight border on one data label of a chart's variance-line label series in the
' active Excel workbook, or clears the border from every label of that series. HighlightLabel gets
' the chart from a ChartArea or PlotArea selection and builds a name stem from the chart's first
' shape. It reads two workbook names whose cells switch the absolute and relative labels on or
' off. It then scans the chart's series for the one whose formula contains the label-position
' marker and edits that series' labels. COM objects are released in the Finally block, and errors
' are logged, not raised.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_VarianceLine
        ''' <summary>
        ''' VL_index is built into every name searched for. An ABS_REL_Index of 2 toggles label 2
        ''' against the ABS switch, 3 toggles label 3 against the REL switch, and any other value
        ''' clears all labels.
        ''' </summary>
        Public Shared Sub HighlightLabel(VL_index As Integer, ABS_REL_Index As Integer)
            'This sub highlights a selected variance line label when the marker is set on a label that is linked to a variance line

            Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            ' Every COM reference is declared before the Try so the Finally block can reach it,
            ' whichever step fails.
            Dim book As Excel.Workbook = Nothing
            Dim selection As Object = Nothing

            Dim L_Names As Excel.Names = Nothing
            Dim LvlAbs_Name As Excel.Name = Nothing
            Dim LvlRel_Name As Excel.Name = Nothing

            Dim objPlotArea As Excel.PlotArea = Nothing
            Dim objChartArea As Excel.ChartArea = Nothing
            Dim shps As Excel.Shapes = Nothing
            Dim objShape As Excel.Shape = Nothing
            Dim objChart As Excel.Chart = Nothing

            Dim objSerColl As Excel.SeriesCollection = Nothing
            Dim objSer As Excel.Series = Nothing

            Dim LvlAbs_rng As Excel.Range = Nothing
            Dim LvlRel_rng As Excel.Range = Nothing
            Dim Lab_collection As Excel.DataLabels = Nothing
            Dim EditLab As Excel.DataLabel = Nothing
            Dim colorIndex As Integer

            Try

                book = app.ActiveWorkbook
                L_Names = book.Names

                'get the selection and find if the selection is a ChartArea or PlotArea or neither
                selection = app.Selection
                ' Any other selection, such as a cell or a series, makes the sub do nothing.
                If TypeName(selection) = "ChartArea" Or TypeName(selection) = "PlotArea" Then
                    'the selection is some part of a chart.  Get the ChartObject that contains
                    'this chart.
                    If TypeName(selection) = "ChartArea" Then
                        objChartArea = CType(selection, Excel.ChartArea)
                        objChart = objChartArea.Parent
                    Else
                        objPlotArea = CType(selection, Excel.PlotArea)
                        ' A PlotArea's parent is the chart, and the chart area is taken from that
                        ' chart, so both branches end with objChart and objChartArea set.
                        objChart = objPlotArea.Parent
                        objChartArea = objChart.ChartArea
                    End If

                    shps = objChart.Shapes
                    objSerColl = objChart.SeriesCollection()

                    'check if the shapes collection has a line and if the line is associated
                    'with the label position series

                    If shps.Item(1) IsNot Nothing Then   'it is a message for the variance line label
                        objShape = shps.Item(1)
                        ' The shape name is split at its first "#". For a shape named "abc#2",
                        ' VL_length is 3 and Left keeps "abc". The chart prefix in that text is
                        ' then swapped for the general prefix.
                        Dim VL_length As Integer = objShape.Name.IndexOf("#")
                        Dim VL_chName = Replace(Left(objShape.Name, VL_length), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                        ' With VL_index 2 the names become stem & "_VL2_LAB_SWITCH_ABS" and stem &
                        ' "_VL2_LAB_SWITCH_REL".
                        Dim LabLvlAbs As String = VL_chName & "_VL" & VL_index & "_LAB_SWITCH_ABS"
                        Dim LabLvlRel As String = VL_chName & "_VL" & VL_index & "_LAB_SWITCH_REL"

                        ' If the workbook has no name with this text, Item raises an error, which
                        ' the Catch block logs.
                        LvlAbs_Name = L_Names.Item(LabLvlAbs)
                        LvlAbs_rng = LvlAbs_Name.RefersToRange

                        LvlRel_Name = L_Names.Item(LabLvlRel)
                        LvlRel_rng = LvlRel_Name.RefersToRange




                        Dim VL_lab = "_VL" & VL_index.ToString & "_LAB_POS"

                        Dim currSer As Integer
                        ' Each series that does not match is released at once. The loop exits
                        ' still holding the matching one. If none matches, objSer is Nothing and
                        ' the DataLabels access after the loop fails into the Catch block.
                        For currSer = 1 To objSerColl.Count
                            objSer = objSerColl.Item(currSer)
                            If objSer.Formula.Contains(VL_lab) Then
                                'we've found the related label position series
                                Exit For
                            End If
                            VELBENO_COM.Release(objSer)
                            objSer = Nothing
                        Next
                        'Now we have objSer set to the series containing the labels plus the line.
                        Lab_collection = objSer.DataLabels

                        ' RGB packs the colour as red + green*256 + blue*65536, so (255,0,0) gives
                        ' 255. ForeColor.RGB uses the same packing, which lets the two be
                        ' compared.
                        colorIndex = RGB(My.Settings.StyleActiveHighlightColor.R, My.Settings.StyleActiveHighlightColor.G, My.Settings.StyleActiveHighlightColor.B)

                        If ABS_REL_Index = 2 Then
                            EditLab = Lab_collection.Item(2)
                            If LvlAbs_rng.Value <> 0 Then 'level_abs is being displayed
                                ' The label acts as a toggle. If its border is already visible in
                                ' the highlight colour, the border is hidden. Otherwise a 1.5 pt
                                ' single line in that colour is drawn, so a second call on the
                                ' same label removes the highlight.
                                If EditLab.Format.Line.Visible = True And EditLab.Format.Line.ForeColor.RGB = colorIndex Then
                                    EditLab.Format.Line.Visible = MsoTriState.msoFalse
                                Else
                                    With EditLab.Format.Line
                                        .Weight = 1.5
                                        .Style = MsoLineStyle.msoLineSingle
                                        .ForeColor.RGB = colorIndex
                                        .Visible = True
                                    End With
                                End If
                            Else 'level_abs is not displayed
                                ' A zero in the switch cell means the label is hidden, so any
                                ' border is removed instead of toggled.
                                EditLab.Format.Line.Visible = MsoTriState.msoFalse
                            End If

                        ElseIf ABS_REL_Index = 3 Then
                            ' Same as the absolute branch, using label 3 and the REL switch cell.
                            EditLab = Lab_collection.Item(3)
                            If LvlRel_rng.Value <> 0 Then 'level_REL is being displayed
                                If EditLab.Format.Line.Visible = True And EditLab.Format.Line.ForeColor.RGB = colorIndex Then
                                    EditLab.Format.Line.Visible = MsoTriState.msoFalse
                                Else
                                    With EditLab.Format.Line
                                        .Weight = 1.5
                                        .Style = MsoLineStyle.msoLineSingle
                                        .ForeColor.RGB = colorIndex
                                        .Visible = True
                                    End With
                                End If
                            Else 'level_REL is not displayed
                                EditLab.Format.Line.Visible = MsoTriState.msoFalse
                            End If

                        Else 'no label selected: remove the highlight from all labels
                            Dim i As Integer
                            For i = 1 To Lab_collection.Count
                                ' Each label is released inside the loop, and EditLab is set to
                                ' Nothing so the Finally block does not release the last one a
                                ' second time.
                                EditLab = Lab_collection.Item(i)
                                EditLab.Format.Line.Visible = MsoTriState.msoFalse
                                VELBENO_COM.Release(EditLab)
                                EditLab = Nothing
                            Next
                        End If

                    End If


                End If
            Catch ex As Exception
                ' The error is logged and not rethrown, so the caller goes on whatever failed
                ' above.
                Log.Error(ex, "Error during variance line label format edit (inside sub)")
            Finally
                ' The Excel application object is not released here; only the objects fetched in
                ' this sub are.
                VELBENO_COM.Release(Lab_collection)
                VELBENO_COM.Release(EditLab)

                VELBENO_COM.Release(LvlAbs_rng)
                VELBENO_COM.Release(LvlRel_rng)

                VELBENO_COM.Release(objSer)
                VELBENO_COM.Release(objSerColl)
                VELBENO_COM.Release(objChart)
                VELBENO_COM.Release(objShape)
                VELBENO_COM.Release(shps)
                VELBENO_COM.Release(objChartArea)
                VELBENO_COM.Release(objPlotArea)

                VELBENO_COM.Release(LvlAbs_Name)
                VELBENO_COM.Release(LvlRel_Name)
                VELBENO_COM.Release(L_Names)

                VELBENO_COM.Release(selection)

                VELBENO_COM.Release(book)
            End Try
        End Sub 'HighlightLabel

    End Class   'Variance Line

    Partial Public Class VELBENO_Scale
        ''' <remarks>
        ''' The Scale class is for formatting typical scale elements.
        ''' </remarks>
        Public Sub New()
        End Sub
    End Class

End Class
