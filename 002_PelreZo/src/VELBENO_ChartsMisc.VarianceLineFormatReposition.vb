' Three shared routines adjust the variance-line elements of an add-in chart by reading and
' writing the worksheet cells behind workbook defined names. Each name is built from the text of
' the chart's first shape name before "#", with PrefixCht replaced by Prefix, followed by
' "_VL<index>_<suffix>". ChangeLabelFormat and ChangeLineFormat act on the chart whose chart area
' or plot area is currently selected. RePositionVL takes the chart as an argument and is used
' after the source data length changes. Each routine keeps its COM objects in locals, passes them
' to Release in Finally, and logs failures without rethrowing.
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class VELBENO_ChartsMisc

#Region "VarianceLine"

    Partial Public Class VELBENO_VarianceLine

        ''' <summary>
        ''' Turns the absolute and relative labels of variance line VL_index on or off by writing 1
        ''' or 0 to their switch cells. It applies the two number formats to the value cells and
        ''' stores RelativeFormatID in the check cell. It also adjusts data labels 2 and 3 of the
        ''' label series. If the selection is not a chart area or plot area, nothing happens.
        ''' </summary>
        Public Shared Sub ChangeLabelFormat(ByVal VL_index As Integer, ByVal AbsoluteBool As Boolean, ByVal AbsoluteFormat As String, ByVal RelativeBool As Boolean, ByVal RelativeFormat As String, ByVal RelativeFormatID As Integer)
            Dim xlApp As Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Application)
            Dim ThisWorkbook As Workbook = Nothing
            Dim CurrentSelection As Object = Nothing
            Dim WB_Names As Names = Nothing
            Dim NEW_VERT_LABEL_SWITCH_ABS As Name = Nothing
            Dim NEW_VERT_LABEL_SWITCH_REL As Name = Nothing
            Dim NAME_OBJ3 As Name = Nothing
            Dim NEW_VERT_LABEL_VALUE_ABS As Name = Nothing
            Dim NEW_VERT_LABEL_VALUE_REL As Name = Nothing
            Dim NEW_VERT_LABEL_VALUE_CHECK As Name = Nothing
            Dim PlotArea4Chart As PlotArea = Nothing
            Dim ChtArea As ChartArea = Nothing
            Dim CustomShapes As Shapes = Nothing
            Dim AssociatedShapeCust As Shape = Nothing
            Dim paramCht As Chart = Nothing
            Dim MySeriesCollection As SeriesCollection = Nothing
            Dim labelSeries As Series = Nothing
            Dim THIS_RNG As Range = Nothing
            Dim RNG_RANG3 As Range = Nothing
            Dim RNG_RANG4 As Range = Nothing
            Dim RNG_RANG5 As Range = Nothing
            Dim RNG_RANG6 As Range = Nothing
            Dim VL_LABEL_VALUE_FINAL As Name = Nothing
            Dim NEW_VERT_LABEL_VERTDISTFLAG As Range = Nothing
            Dim theDataLabels As DataLabels = Nothing
            Dim theDataLabel As DataLabel = Nothing

            Try
                ThisWorkbook = xlApp.ActiveWorkbook
                WB_Names = ThisWorkbook.Names
                CurrentSelection = xlApp.Selection
                ' Any other selection, such as a cell or a single series, skips the whole body.
                ' The chart itself is reached through the Parent of the selected element.
                If TypeName(CurrentSelection) = "ChartArea" Or TypeName(CurrentSelection) = "PlotArea" Then
                    If TypeName(CurrentSelection) = "ChartArea" Then
                        ChtArea = CurrentSelection
                        paramCht = ChtArea.Parent
                    Else
                        PlotArea4Chart = CurrentSelection
                        paramCht = PlotArea4Chart.Parent
                        ' The plot-area branch also fetches the chart area, so both branches end
                        ' with the same set of objects to release.
                        ChtArea = paramCht.ChartArea
                    End If
                    CustomShapes = paramCht.Shapes
                    MySeriesCollection = paramCht.SeriesCollection
                    AssociatedShapeCust = CustomShapes.Item(1)
                    If AssociatedShapeCust IsNot Nothing Then
                        Dim ChartSpecificPrefix As String = ""
                        ' IndexOf is zero-based and Left takes a count, so Left(name, i) is
                        ' exactly the text before "#". For example, "ABC#D" gives i = 3 and "ABC".
                        ' A name without "#" gives -1, Left fails, and the outer handler logs the
                        ' error.
                        Dim i As Integer = AssociatedShapeCust.Name.IndexOf("#")
                        ChartSpecificPrefix = Replace(Left(AssociatedShapeCust.Name, i), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, , , CompareMethod.Binary)
                        Dim LAB_VL_VAL_VIS_SWITCH_ABS_Name_Text As String = ChartSpecificPrefix & "_VL" & VL_index & "_LAB_SWITCH_ABS"
                        Dim LAB_VL_VAL_VIS_SWITCH_REL_Name_Text As String = ChartSpecificPrefix & "_VL" & VL_index & "_LAB_SWITCH_REL"
                        Dim LAB_VL_VAL_POS_ABS_Name_Text As String = ChartSpecificPrefix & "_VL" & VL_index & "_LAB_VAL_ABS"
                        Dim LAB_VL_VAL_POS_REL_Name_Text As String = ChartSpecificPrefix & "_VL" & VL_index & "_LAB_VAL_REL"
                        Dim LAB_VL_VAL_POS_CHK_Name_Text As String = ChartSpecificPrefix & "_VL" & VL_index & "_LAB_VAL_CHECK"
                        Dim LAB_VL_VAL_POS_FINAL_Name_Text As String = ChartSpecificPrefix & "_VL" & VL_index & "_LAB_VAL_FINAL"
                        ' Unlike the names above, this text has no chart prefix, so it is matched
                        ' anywhere inside a series formula.
                        Dim LAB_VL_POS_Name_Text As String = "_VL" & VL_index.ToString & "_LAB_POS"
                        ' The label series is the first one whose formula refers to
                        ' "_VL<n>_LAB_POS". If none matches, labelSeries is Nothing and the next
                        ' line throws. The outer handler only logs, so no cell is changed.
                        For g = 1 To MySeriesCollection.Count()
                            labelSeries = MySeriesCollection.Item(g)
                            If labelSeries.Formula.Contains(LAB_VL_POS_Name_Text) Then
                                Exit For
                            Else
                                labelSeries = Nothing
                            End If
                        Next
                        ' Only items 2 and 3 of this collection are used below: item 2 is the
                        ' absolute label and item 3 is the relative label.
                        theDataLabels = DirectCast(labelSeries.DataLabels, DataLabels)

                        ' All name lookups and range reads happen before the first cell write. A
                        ' missing name therefore makes Item fail and ends the routine with the
                        ' sheet unchanged.
                        NEW_VERT_LABEL_SWITCH_ABS = WB_Names.Item(LAB_VL_VAL_VIS_SWITCH_ABS_Name_Text)
                        NEW_VERT_LABEL_VALUE_ABS = WB_Names.Item(LAB_VL_VAL_POS_ABS_Name_Text)
                        RNG_RANG3 = NEW_VERT_LABEL_SWITCH_ABS.RefersToRange
                        RNG_RANG4 = NEW_VERT_LABEL_VALUE_ABS.RefersToRange
                        NEW_VERT_LABEL_SWITCH_REL = WB_Names.Item(LAB_VL_VAL_VIS_SWITCH_REL_Name_Text)
                        NEW_VERT_LABEL_VALUE_REL = WB_Names.Item(LAB_VL_VAL_POS_REL_Name_Text)
                        NEW_VERT_LABEL_VALUE_CHECK = WB_Names.Item(LAB_VL_VAL_POS_CHK_Name_Text)
                        RNG_RANG5 = NEW_VERT_LABEL_SWITCH_REL.RefersToRange
                        RNG_RANG6 = NEW_VERT_LABEL_VALUE_REL.RefersToRange
                        NEW_VERT_LABEL_VERTDISTFLAG = NEW_VERT_LABEL_VALUE_CHECK.RefersToRange


                        ' Turning the relative label on only sets the switch. Turning it off also
                        ' hides the border line of data label 3.
                        If RelativeBool = True Then
                            RNG_RANG5.Value = 1 'on
                        Else
                            RNG_RANG5.Value = 0 'off
                            theDataLabel = theDataLabels.Item(3) 'turn off third element of the series group
                            theDataLabel.Format.Line.Visible = MsoTriState.msoFalse
                            theDataLabel = Nothing
                        End If

                        ' An invalid local format string makes the NumberFormatLocal assignment
                        ' fail. The user sees a message, the format ID is not stored, and
                        ' processing continues with the absolute part.
                        Try
                            RNG_RANG6.NumberFormatLocal = RelativeFormat
                            NEW_VERT_LABEL_VERTDISTFLAG.Value = RelativeFormatID 'verta
                        Catch ex As Exception

                            MsgBox(VELBENO_Language.MsgNumberFormatInvalidRel, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        End Try


                        ' The loop only acts on label 2, so when the series has fewer than two
                        ' labels nothing is positioned. A value of 0 in the absolute value cell
                        ' gives best-fit placement and any other value gives center. This value is
                        ' read before the new absolute format is applied below.
                        If AbsoluteBool = True Then 'Absolute
                            RNG_RANG3.Value = 1
                            For y = 1 To theDataLabels.Count
                                If y = 2 Then
                                    theDataLabel = theDataLabels.Item(y)
                                    If RNG_RANG4.Value = 0 Then
                                        theDataLabel.Position = XlDataLabelPosition.xlLabelPositionBestFit
                                    Else
                                        theDataLabel.Position = XlDataLabelPosition.xlLabelPositionCenter
                                    End If

                                End If
                            Next
                        Else
                            RNG_RANG3.Value = 0 'off
                            ' This takes item 2 directly, so unlike the loop above it depends on
                            ' the label existing. If it fails, the outer handler is reached and
                            ' the absolute format below is never applied.
                            theDataLabel = theDataLabels.Item(2) 'turn off second element of the series group
                            theDataLabel.Format.Line.Visible = MsoTriState.msoFalse
                            theDataLabel = Nothing
                        End If

                        ' The absolute number format is applied whether the label was switched on
                        ' or off, matching the relative format above.
                        Try
                            RNG_RANG4.NumberFormatLocal = AbsoluteFormat

                        Catch ex As Exception

                            MsgBox(VELBENO_Language.MsgNumberFormatInvalidAbs, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        End Try


                    End If
                End If

            Catch ex As Exception
                ' Only logged; the caller gets no signal, and writes made before the failure stay
                ' in the sheet.
                Log.Error(ex, "Error during variance line label format edit (inside sub)")

            Finally
                ' Runs on success and on failure. Each local is handed over, including ones that
                ' were never assigned and are still Nothing.
                Release(theDataLabels)
                Release(theDataLabel)


                Release(NEW_VERT_LABEL_VERTDISTFLAG)
                Release(NEW_VERT_LABEL_VALUE_CHECK)
                Release(VL_LABEL_VALUE_FINAL)

                Release(RNG_RANG6)
                Release(RNG_RANG5)
                Release(RNG_RANG4)
                Release(RNG_RANG3)
                Release(THIS_RNG)

                Release(labelSeries)
                Release(MySeriesCollection)
                Release(paramCht)
                Release(AssociatedShapeCust)
                Release(CustomShapes)
                Release(ChtArea)
                Release(PlotArea4Chart)

                Release(NEW_VERT_LABEL_VALUE_ABS)
                Release(NEW_VERT_LABEL_VALUE_REL)
                Release(NEW_VERT_LABEL_SWITCH_ABS)
                Release(NEW_VERT_LABEL_SWITCH_REL)
                Release(NAME_OBJ3)
                Release(WB_Names)
                Release(CurrentSelection)
                Release(ThisWorkbook)
            End Try

        End Sub
        ''' <summary>
        ''' Recolors the error bars of the two vertical helper series of variance line VL_index.
        ''' Series "&lt;n&gt;.3 VER" gets VLPos and series "&lt;n&gt;.4 VER" gets VLNeg. "BAD" swaps
        ''' the positive and negative setting colors, "NEUTRAL" uses the neutral color for both, and
        ''' any other text behaves like "GOOD".
        ''' </summary>
        Public Shared Sub ChangeLineFormat(ByVal LineFormat As String, ByVal VL_index As Integer)
            Dim xlApp As Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Application)
            Dim ThisWorkbook As Workbook = Nothing
            Dim CurrentSelection As Object = Nothing
            Dim ChtArea As ChartArea = Nothing
            Dim PlotArea4Chart As PlotArea = Nothing
            Dim paramCht As Chart = Nothing
            Dim MySeriesCollection As SeriesCollection = Nothing
            Dim MySeries As Series = Nothing
            Dim ErrBarAbs As ErrorBars = Nothing
            Try
                ThisWorkbook = xlApp.ActiveWorkbook
                CurrentSelection = xlApp.Selection
                If TypeName(CurrentSelection) = "ChartArea" Or TypeName(CurrentSelection) = "PlotArea" Then
                    If TypeName(CurrentSelection) = "ChartArea" Then
                        ChtArea = CurrentSelection
                        paramCht = ChtArea.Parent
                    Else
                        PlotArea4Chart = CurrentSelection
                        paramCht = PlotArea4Chart.Parent
                        ChtArea = paramCht.ChartArea
                    End If

                    MySeriesCollection = paramCht.SeriesCollection

                    Dim VLPos, VLNeg As Color
                    Select Case LineFormat
                        Case "GOOD"
                            VLPos = My.Settings.StyleActiveVarLineColorPos
                            VLNeg = My.Settings.StyleActiveVarLineColorNeg

                        Case "BAD"
                            VLPos = My.Settings.StyleActiveVarLineColorNeg
                            VLNeg = My.Settings.StyleActiveVarLineColorPos

                        Case "NEUTRAL"
                            VLPos = My.Settings.StyleActiveVarLineColorNeutral
                            VLNeg = My.Settings.StyleActiveVarLineColorNeutral

                        Case Else
                            VLPos = My.Settings.StyleActiveVarLineColorPos
                            VLNeg = My.Settings.StyleActiveVarLineColorNeg
                    End Select


                    For h = 1 To MySeriesCollection.Count()
                        MySeries = MySeriesCollection.Item(h)
                        If MySeries.Name = "Variance line " & VL_index & ".3 VER" Then  'NOme serie selezionata alt
                            ErrBarAbs = MySeries.ErrorBars
                            ' RGB uses only the R, G and B components of the settings color; its
                            ' alpha is ignored.
                            ErrBarAbs.Format.Line.ForeColor.RGB = RGB(VLPos.R, VLPos.G, VLPos.B)
                        ElseIf MySeries.Name = "Variance line " & VL_index & ".4 VER" Then  'NOme serie selezionata alt
                            ErrBarAbs = MySeries.ErrorBars
                            ErrBarAbs.Format.Line.ForeColor.RGB = RGB(VLNeg.R, VLNeg.G, VLNeg.B)
                        End If
                        ' Releasing each series inside the loop and then clearing the variable
                        ' means Finally only sees the objects of an iteration that an exception
                        ' interrupted.
                        Release(ErrBarAbs)
                        Release(MySeries)
                        ErrBarAbs = Nothing
                        MySeries = Nothing
                    Next
                End If

            Catch ex As Exception
                Log.Error(ex, "Error during variance line format change")
            Finally
                Release(ErrBarAbs)
                Release(MySeries)
                Release(MySeriesCollection)
                Release(paramCht)
                Release(ChtArea)
                Release(PlotArea4Chart)
                Release(CurrentSelection)
                Release(ThisWorkbook)
            End Try
        End Sub

        ''' <summary>
        ''' Clamps the stored positions of every variance line found for paramCht so they fit a
        ''' series of NewDataLength points. No selection is required. It updates the FIRST, SECOND
        ''' and LINE_POS cells of each index found among the workbook names.
        ''' </summary>
        Public Shared Sub RePositionVL(ByVal paramCht As Chart, ByVal NewDataLength As Integer)
            Dim xlApp As Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Application)
            Dim ThisWorkbook As Workbook = Nothing
            Dim WB_Names As Names = Nothing
            Dim thisName As Name = Nothing
            Dim ChtArea As ChartArea = Nothing
            Dim PlotArea4Chart As PlotArea = Nothing
            Dim CustomShapes As Shapes = Nothing
            Dim AssociatedShapeCust As Shape = Nothing
            Dim VL_CustomLineV_NAME As Name = Nothing
            Dim VL_CustomLineOrizTopName As Name = Nothing
            Dim VL_CustomLineOrizBottomName As Name = Nothing
            Dim RNG_RANG1 As Range = Nothing
            Dim RNG_RANG2 As Range = Nothing
            Dim RNG_RANG3 As Range = Nothing

            Try
                ThisWorkbook = xlApp.ActiveWorkbook
                WB_Names = ThisWorkbook.Names
                ChtArea = paramCht.ChartArea
                PlotArea4Chart = paramCht.PlotArea
                CustomShapes = paramCht.Shapes


                If CustomShapes.Item(1) IsNot Nothing Then
                    AssociatedShapeCust = CustomShapes.Item(1)
                    ' The chart type is the text between the second "_" and the "#". For example,
                    ' "AB_CD_WATERFALLVER#1" gives j = 5 and i = 18, so Distance = 12. Mid is
                    ' one-based, so it starts at j + 2 = 7 and returns "WATERFALLVER".
                    Dim i As Integer = AssociatedShapeCust.Name.IndexOf("#")
                    Dim j As Integer
                    Dim startIndex As Integer = AssociatedShapeCust.Name.IndexOf("_")
                    j = AssociatedShapeCust.Name.IndexOf("_", startIndex + 1)
                    Dim Distance As Integer = i - j - 1
                    Dim tipoGrafico As String = Mid(AssociatedShapeCust.Name, j + 2, Distance)
                    AssociatedShapeCust.Name.Substring(i + 1, 1) 'isolate ChartType
                    Dim ChartSpecificPrefix As String = ""
                    ChartSpecificPrefix = Replace(Left(AssociatedShapeCust.Name, i), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, , , CompareMethod.Binary)
                    Dim VL_List As New System.Collections.Generic.List(Of Integer)
                    ' This label uses the name text before "#" without the prefix replacement,
                    ' while the lookups below use the replaced prefix.
                    Dim VL_Label As String = Mid(AssociatedShapeCust.Name, 1, i) & "_VL"
                    For y = 1 To WB_Names.Count

                        thisName = WB_Names.Item(y)
                        If thisName.Name.Contains(VL_Label) Then
                            ' Mid assumes the label starts the name and takes everything after it.
                            ' For example, "ABC_VL2" with label "ABC_VL" adds 2. The remainder
                            ' must convert to Integer; otherwise the outer handler ends the
                            ' routine.
                            VL_List.Add(Mid(thisName.Name, VL_Label.Length + 1, thisName.Name.Length - VL_Label.Length))
                        End If
                        Release(thisName)
                        thisName = Nothing
                    Next
                    Dim VL_Index As Integer = 0
                    Dim VL_FIRST_Q_Name_Text As String = ""
                    Dim VL_SECOND_Q_Name_Text As String = ""
                    Dim VL_LINE_POSITION_Name_Text As String = ""
                    If VL_List.Count >= 1 Then
                        ' j is reused as the loop counter here because its earlier use as the
                        ' second "_" position is finished.
                        For j = 1 To VL_List.Count
                            VL_Index = VL_List(j - 1)
                            VL_FIRST_Q_Name_Text = ChartSpecificPrefix & "_VL" & VL_Index & "_FIRST"
                            VL_SECOND_Q_Name_Text = ChartSpecificPrefix & "_VL" & VL_Index & "_SECOND"
                            VL_LINE_POSITION_Name_Text = ChartSpecificPrefix & "_VL" & VL_Index & "_LINE_POS"

                            VL_CustomLineV_NAME = WB_Names.Item(VL_FIRST_Q_Name_Text)
                            VL_CustomLineOrizTopName = WB_Names.Item(VL_SECOND_Q_Name_Text)
                            VL_CustomLineOrizBottomName = WB_Names.Item(VL_LINE_POSITION_Name_Text)
                            RNG_RANG1 = VL_CustomLineV_NAME.RefersToRange
                            RNG_RANG2 = VL_CustomLineOrizTopName.RefersToRange
                            RNG_RANG3 = VL_CustomLineOrizBottomName.RefersToRange

                            ' With NewDataLength = 5, SECOND 7 becomes 5. FIRST 6 becomes 4, one
                            ' below the end, while FIRST 5 stays because only larger values are
                            ' moved. With one point or none, FIRST is forced to 1 whatever it
                            ' held.
                            If RNG_RANG2.Value > NewDataLength Then RNG_RANG2.Value = NewDataLength
                            If NewDataLength > 1 Then
                                If RNG_RANG1.Value > NewDataLength Then RNG_RANG1.Value = NewDataLength - 1
                            Else
                                RNG_RANG1.Value = 1
                            End If
                            ' For these chart types the line position must be above NewDataLength
                            ' + 0.5. With 5 points, 6 stays and 5.5 becomes 6.5. Other types only
                            ' need to be above NewDataLength, so 4 becomes 6 and 6 stays.
                            If tipoGrafico = "WATERFALLVER" Or tipoGrafico = "VARIANCEWATVER" Or tipoGrafico = "FOOTVER" Or tipoGrafico = "TORNADO" Or tipoGrafico = "STACKEDVERSTD" Then
                                If (RNG_RANG3.Value - 0.5) <= NewDataLength Then
                                    RNG_RANG3.Value = NewDataLength + 1.5
                                End If

                            Else
                                If RNG_RANG3.Value <= NewDataLength Then
                                    RNG_RANG3.Value = NewDataLength + 1
                                End If
                            End If
                            ' Released and cleared for each index so that Finally only handles the
                            ' objects of an iteration that failed part-way.
                            Release(RNG_RANG1)
                            Release(RNG_RANG2)
                            Release(RNG_RANG3)
                            Release(VL_CustomLineV_NAME)
                            Release(VL_CustomLineOrizTopName)
                            Release(VL_CustomLineOrizBottomName)
                            RNG_RANG1 = Nothing
                            RNG_RANG2 = Nothing
                            RNG_RANG3 = Nothing
                            VL_CustomLineV_NAME = Nothing
                            VL_CustomLineOrizTopName = Nothing
                            VL_CustomLineOrizBottomName = Nothing
                            VL_FIRST_Q_Name_Text = ""
                            VL_SECOND_Q_Name_Text = ""
                        Next
                    End If
                End If

            Catch ex As Exception
                ' Only logged, so indices processed before the failure keep their new values and
                ' later ones are left as they were.
                Log.Error(ex, "Error during variance line RePosition after chart source data changed")
            Finally
                ' Runs on success and on failure. Loop locals were already cleared after each
                ' completed iteration.
                Release(RNG_RANG3)
                Release(RNG_RANG2)
                Release(RNG_RANG1)
                Release(VL_CustomLineOrizBottomName)
                Release(VL_CustomLineOrizTopName)
                Release(VL_CustomLineV_NAME)
                Release(AssociatedShapeCust)
                Release(CustomShapes)
                Release(PlotArea4Chart)
                Release(ChtArea)
                Release(thisName)
                Release(WB_Names)
                Release(ThisWorkbook)
            End Try
        End Sub


    End Class
#End Region

End Class
