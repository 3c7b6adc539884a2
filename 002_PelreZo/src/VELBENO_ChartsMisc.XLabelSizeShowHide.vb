' Adjusts the category labels of the chart selected in Excel, either by changing their font size
' or by writing show/hide flags into a workbook range. Both methods start from the selection and
' act only when it is a chart area or plot area. They reach the parent chart and read a type
' keyword and a base name out of the name of the chart's first shape. The font method uses the
' type to choose an axis or a helper series, while the show/hide method turns the base name into a
' workbook name ending in "_DATA_AXIS_CHECK". Each method releases the COM objects it holds in a
' Finally block and logs errors instead of raising them.
Imports System.Windows.Controls
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsMisc
    Partial Public Class VELBENO_Labels


#If XlC Then


        ''' <summary>
        ''' Changes the font size of the selected chart's category labels. "INC" adds one point,
        ''' "DEC" subtracts one, "DEFAULT" restores the size from the StyleActiveFontALabelsFont
        ''' setting, and any other value changes nothing.
        ''' </summary>
        Public Shared Sub X_IncreaseDecreaseShowHide(ByVal Formatting As String)
            Dim App As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim Sel As Object = Nothing
            Dim PArea As Excel.PlotArea = Nothing
            Dim CArea As Excel.ChartArea = Nothing
            Dim Shps As Excel.Shapes = Nothing
            Dim Shp As Excel.Shape = Nothing
            Dim Cht As Excel.Chart = Nothing
            Dim SCH As Excel.SeriesCollection = Nothing
            Dim Sr As Excel.Series = Nothing
            Dim FirstCOLAreaSeries As Excel.Series = Nothing
            Dim Lbls As Excel.DataLabels = Nothing
            Dim X As Excel.Axis = Nothing
            Dim TLbls As Excel.TickLabels = Nothing
            Try
                Sel = App.Selection

                ' Both selection kinds have the chart as Parent, so the rest of the method is the
                ' same whichever was selected.
                If TypeName(Sel) = "ChartArea" Or TypeName(Sel) = "PlotArea" Then
                    If TypeName(Sel) = "ChartArea" Then
                        CArea = CType(Sel, Excel.ChartArea)
                        Cht = CType(CArea.Parent, Excel.Chart)
                    Else
                        PArea = CType(Sel, Excel.PlotArea)
                        Cht = CType(PArea.Parent, Excel.Chart)
                    End If

                    Shps = Cht.Shapes
                    SCH = Cht.SeriesCollection

                    ' The first shape's name carries the chart type and base name; a failure here
                    ' ends in the Catch block and is logged.
                    If Shps.Item(1) IsNot Nothing Then
                        Shp = Shps.Item(1)
                        ' I1 is the zero-based position of the second underscore and I2 that of
                        ' "#". Mid is one-based, so starting at I1 + 2 begins just after the
                        ' second underscore, and LenType characters end just before "#". For
                        ' "A_B_COLUMN#1": I1 = 3, I2 = 10, LenType = 6, and Mid(name, 5, 6) gives
                        ' "COLUMN".
                        Dim I1 = Shp.Name.IndexOf("_", Shp.Name.IndexOf("_") + 1)
                        Dim I2 = Shp.Name.IndexOf("#")

                        Dim LenType = I2 - I1 - 1
                        Dim AxlType As String = Mid(Shp.Name, I1 + 2, LenType)
                        Dim LastChar = Right(Left(Shp.Name, I2 + 2), 1)

                        ' Left(name, I2) keeps everything before "#", "A_B_COLUMN" in the example.
                        ' The chart prefix is then swapped for the general prefix, so the text can
                        ' be matched against series formulas.
                        Dim ActiveCols As String = Replace(Left(Shp.Name, I2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' The type decides where the labels live. Most types use the primary
                        ' category axis, the two area variance types use the secondary one, and
                        ' STEP and VARIANCEVERREL use a helper series' data labels. Unlisted types
                        ' leave X as Nothing, so nothing changes.
                        Select Case AxlType
                            Case "COLUMN", "BAR", "LINE", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "WATERFALLHOR",
                             "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                ' HasAxis is checked first, so a chart without that axis simply
                                ' leaves X unset.
                                If Cht.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) Then
                                    X = Cht.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                End If
                            Case "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                                If Cht.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary) Then
                                    X = Cht.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary)
                                End If

                            ' Series are searched from last to first and the first match wins.
                            ' STEP looks for "_DATA_AXIS" in the series formula and VARIANCEVERREL
                            ' looks for the longer "_DATA_AXIS_LABS".
                            Case "STEP", "VARIANCEVERREL"
                                If AxlType = "STEP" Then
                                    For i = SCH.Count To 1 Step -1
                                        Sr = SCH.Item(i)
                                        If Sr.Formula.Contains(ActiveCols & "_DATA_AXIS") = True Then
                                            FirstCOLAreaSeries = Sr
                                            Exit For
                                        End If
                                        ' Each non-matching series is released and cleared at
                                        ' once, so only the match stays referenced.
                                        VELBENO_COM.Release(Sr)
                                        Sr = Nothing
                                    Next
                                Else
                                    For i = SCH.Count To 1 Step -1
                                        Sr = SCH.Item(i)
                                        If Sr.Formula.Contains(ActiveCols & "_DATA_AXIS_LABS") = True Then
                                            FirstCOLAreaSeries = Sr
                                            Exit For
                                        End If
                                        VELBENO_COM.Release(Sr)
                                        Sr = Nothing
                                    Next
                                End If


                                ' If no series matched, or the match has no data labels, nothing
                                ' is changed.
                                If IsNothing(FirstCOLAreaSeries) = False Then
                                    If FirstCOLAreaSeries.HasDataLabels Then
                                        Lbls = FirstCOLAreaSeries.DataLabels
                                        Select Case Formatting
                                            Case "INC"
                                                Lbls.Font.Size += 1
                                            Case "DEC"
                                                Lbls.Font.Size -= 1
                                            Case "DEFAULT"
                                                Lbls.Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                                        End Select
                                    End If
                                End If
                                ' The labels for these two types are already handled, so the
                                ' method leaves here; the Finally block still releases the held
                                ' objects.
                                Exit Sub
                            Case Else
                        End Select

                        ' Tick labels of the chosen axis follow the same INC/DEC/DEFAULT rule as
                        ' the series labels above.
                        If IsNothing(X) = False Then
                            TLbls = X.TickLabels
                            Select Case Formatting
                                Case "INC"
                                    TLbls.Font.Size += 1
                                Case "DEC"
                                    TLbls.Font.Size -= 1
                                Case "DEFAULT"
                                    TLbls.Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                            End Select
                        End If
                    End If
                End If
            Catch Ex As Exception
                VELBENO_ChartsMisc.Log.Error(Ex, "Error X axis formatting - format: " & Formatting)
            Finally
                ' Release runs roughly in reverse order of acquisition: children before the chart,
                ' and the selection last.
                VELBENO_COM.Release(TLbls)
                VELBENO_COM.Release(X)
                VELBENO_COM.Release(Lbls)
                VELBENO_COM.Release(FirstCOLAreaSeries)

                VELBENO_COM.Release(Sr)
                VELBENO_COM.Release(SCH)
                VELBENO_COM.Release(Cht)
                VELBENO_COM.Release(Shp)
                VELBENO_COM.Release(Shps)
                VELBENO_COM.Release(CArea)
                VELBENO_COM.Release(PArea)

                VELBENO_COM.Release(Sel)
            End Try

        End Sub
        ''' <summary>
        ''' Sets category-label show flags for the selected chart by writing 1 (Show) or 0 (hide)
        ''' into the range behind the workbook name "&lt;base&gt;_DATA_AXIS_CHECK". Point 0 writes
        ''' every cell of that range, and any other value writes only the cell at that one-based
        ''' position.
        ''' </summary>
        Public Shared Sub X_ShowHide(ByVal Point As Integer, ByVal Show As Boolean)
            Dim App As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim Sel As Object = Nothing
            Dim WBK As Excel.Workbook = Nothing
            Dim xlNames As Excel.Names = Nothing
            Dim xLname As Excel.Name = Nothing
            Dim PArea As Excel.PlotArea = Nothing
            Dim CArea As Excel.ChartArea = Nothing
            Dim Shps As Excel.Shapes = Nothing
            Dim Shp As Excel.Shape = Nothing
            Dim Cht As Excel.Chart = Nothing
            Dim SCH As Excel.SeriesCollection = Nothing
            Dim Sr As Excel.Series = Nothing
            Dim SrData As Excel.Series = Nothing
            Dim FirstCOLAreaSeries As Excel.Series = Nothing
            Dim Lbls As Excel.DataLabels = Nothing
            Dim Lbls1 As Excel.DataLabels = Nothing
            Dim Lbl As Excel.DataLabel = Nothing
            Dim RRF As Excel.Range = Nothing
            Dim Rng As Excel.Range = Nothing
            Try
                Sel = App.Selection
                WBK = App.ActiveWorkbook
                xlNames = WBK.Names

                If TypeName(Sel) = "ChartArea" Or TypeName(Sel) = "PlotArea" Then
                    If TypeName(Sel) = "ChartArea" Then
                        CArea = CType(Sel, Excel.ChartArea)
                        Cht = CType(CArea.Parent, Excel.Chart)
                    Else
                        PArea = CType(Sel, Excel.PlotArea)
                        Cht = CType(PArea.Parent, Excel.Chart)
                    End If

                    Shps = Cht.Shapes
                    SCH = Cht.SeriesCollection

                    If Shps.Item(1) IsNot Nothing Then
                        Shp = Shps.Item(1)
                        ' The shape name is split the same way as in X_IncreaseDecreaseShowHide;
                        ' here only the base name before "#" is used.
                        Dim I1 = Shp.Name.IndexOf("_", Shp.Name.IndexOf("_") + 1)
                        Dim I2 = Shp.Name.IndexOf("#")

                        Dim LenType = I2 - I1 - 1
                        Dim AxlType As String = Mid(Shp.Name, I1 + 2, LenType)
                        Dim LastChar = Right(Left(Shp.Name, I2 + 2), 1)

                        Dim AxisCheckName As String = Replace(Left(Shp.Name, I2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                        AxisCheckName = String.Concat(AxisCheckName, "_DATA_AXIS_CHECK")

                        Dim ValueSet = 0
                        If Show = True Then ValueSet = 1

                        If Point = 0 Then
                            'Change the entire range
                            Try
                                ' Names.Item raises an error when the name does not exist. The
                                ' error is swallowed, so xLname stays Nothing and no cell is
                                ' written.
                                xLname = xlNames.Item(AxisCheckName)
                            Catch ex As Exception
                            End Try
                            If xLname IsNot Nothing Then
                                RRF = xLname.RefersToRange
                                ' Every cell gets the same flag, and each cell object is released
                                ' inside the loop so none accumulate.
                                For i = RRF.Count To 1 Step -1
                                    Rng = RRF.Item(i)
                                    Rng.Value = ValueSet
                                    VELBENO_COM.Release(Rng)
                                    Rng = Nothing
                                Next
                            End If
                            VELBENO_COM.Release(RRF)
                            RRF = Nothing
                            VELBENO_COM.Release(xLname)
                            xLname = Nothing
                        Else
                            'Change just the selected point
                            Try
                                xLname = xlNames.Item(AxisCheckName)
                            Catch ex As Exception
                            End Try
                            If xLname IsNot Nothing Then
                                RRF = xLname.RefersToRange
                                ' RRF.Item(Point) counts the range's cells from 1, so Point 3
                                ' writes the third flag.
                                Rng = RRF.Item(Point)
                                Rng.Value = ValueSet
                            End If
                            ' Releasing and clearing here leaves Nothing, so the Finally block
                            ' does not release these objects a second time.
                            VELBENO_COM.Release(Rng)
                            Rng = Nothing
                            VELBENO_COM.Release(RRF)
                            RRF = Nothing
                            VELBENO_COM.Release(xLname)
                            xLname = Nothing
                        End If
                    End If
                End If
            Catch Ex As Exception
                VELBENO_ChartsMisc.Log.Error(Ex, "Error during category label format change.")
            Finally
                ' Cleanup covers every object the method may have acquired, including the workbook
                ' and its Names collection.
                VELBENO_COM.Release(Rng)
                VELBENO_COM.Release(RRF)
                VELBENO_COM.Release(Lbl)
                VELBENO_COM.Release(Lbls1)
                VELBENO_COM.Release(Lbls)

                VELBENO_COM.Release(FirstCOLAreaSeries)
                VELBENO_COM.Release(SrData)
                VELBENO_COM.Release(Sr)
                VELBENO_COM.Release(SCH)
                VELBENO_COM.Release(Cht)
                VELBENO_COM.Release(Shp)
                VELBENO_COM.Release(Shps)
                VELBENO_COM.Release(CArea)
                VELBENO_COM.Release(PArea)
                VELBENO_COM.Release(xLname)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(WBK)
                VELBENO_COM.Release(Sel)
            End Try
        End Sub


#End If


    End Class
End Class
