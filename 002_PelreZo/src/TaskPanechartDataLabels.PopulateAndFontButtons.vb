' Fills the task pane's data-label controls for the chart the user has selected in Excel, and
' forwards the font and increase/decrease buttons to the shared label routines. PopulateEverything
' reads a prefix from the name of the chart's first shape. It combines that prefix with the chart
' type and the selected series to build workbook names, and lists each data point's label text in
' CbxPoint behind an "all points" item. It then sets CbxViewMode from a switch cell. CbxSeries
' must already hold the series selection, and SeriesDict must be filled for line and step charts,
' before PopulateEverything runs. The button handlers pass CbxSeries.SelectedIndex + 1,
' CbxPoint.SelectedIndex and CbxSeries.SelectedItem, so the position of each point in CbxPoint is
' what those routines receive.
Imports ObroVik.XL
Imports NLog

Partial Public Class TaskPanechartDataLabels
    Inherits ADXExcelTaskPane

    ' TASKPANE DATA LABELS

#Region " rep_populate_items_series_points_cbx "

    ''' <summary>
    ''' Every COM object taken from Excel is held in its own variable so that the Finally block can
    ''' release it, whether the method finishes or fails partway.
    ''' </summary>
    Private Sub PopulateEverything()

        Dim selseriesind As Integer
        Dim xlapp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlsell As Object = Nothing
        Dim xlwb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlchart As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim xlshapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
        Dim xlshape As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim xlrng As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlnames As Microsoft.Office.Interop.Excel.Names = Nothing
        Dim xlnamed As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlrngvals As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlrngpos As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlrngneg As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlrngvalssel As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlrngnegsel As Microsoft.Office.Interop.Excel.Range = Nothing

        Try
            xlsell = xlapp.Selection

            ' Only a selected chart area or plot area causes any work; for any other selection
            ' type the controls are left unchanged.
            Select Case TypeName(xlsell)

                Case "ChartArea",
                     "PlotArea"

                    'Get active workbook and chart
                    xlwb = xlapp.ActiveWorkbook
                    xlnames = xlwb.Names
                    xlchart = xlapp.ActiveChart

                    'Get shapes from active chart
                    xlshapes = xlchart.Shapes

                    ' The chart's first shape carries the name from which the workbook-name prefix
                    ' is derived; a chart with no shapes throws here, and the Catch block logs the
                    ' error.
                    xlshape = xlshapes.Item(1)

                    Dim shapename As String = xlshape.Name

                    Dim startPos As Integer = xlshape.Name.IndexOf("_", xlshape.Name.IndexOf("_") + 1)

                    Dim endPos As Integer = xlshape.Name.IndexOf("#")

                    ' The prefix is the part of the shape name before the first "#", with the
                    ' chart-specific prefix text swapped for the general one. For example,
                    ' "P_X_Y#2" gives "P_X_Y" before the swap. A name without "#" gives endPos -1,
                    ' Substring throws, and the error is logged.
                    Dim prefix As String = Replace(xlshape.Name.Substring(0, endPos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                    Dim namedrange As String = ""   ' Name representing named range refers to data points
                    Dim pointscount As Integer = 0  ' Number of data points of relevant series
                    ' The chart-type string returned here drives all three Select blocks below, so
                    ' a type added to one block usually needs matching cases in the others.
                    Dim charttype As String = ChartNameCheck()

                    Select Case charttype

                        Case "STACKEDHORSTD",
                             "STACKEDVERSTD"

                            ' In VB, & binds more loosely than +, so the index is added before it
                            ' is concatenated: SelectedIndex 0 yields prefix & "_VL0_1".
                            namedrange = prefix & "_VL0_" & CbxSeries.SelectedIndex + 1

                        Case "VARIANCEHORABS",
                             "VARIANCEHORREL",
                             "VARIANCEAREAZERO",
                             "VARIANCEAREAINPUT",
                             "VARIANCEVERABS",
                             "VARIANCEVERREL",
                             "VARIANCEWATHOR",
                             "VARIANCEWATVER"

                            ' Series index 1 means the back series; every other index, including
                            ' -1 when nothing is selected, falls through to the front series.
                            If CbxSeries.SelectedIndex = 1 Then

                                namedrange = prefix & "_LAB_BACK_VAL_PL"

                            Else

                                namedrange = prefix & "_LAB_FRONT_VAL_PL"

                            End If

                        Case "LINE",
                             "STEP"

                            ' The chosen series number is looked up by matching the selected
                            ' item's text against SeriesDict's values. If no entry matches,
                            ' FirstOrDefault returns a pair whose Key is 0. selseriesind is reused
                            ' later when the switch name is built.
                            Dim selkvp As KeyValuePair(Of Integer, String) = SeriesDict.FirstOrDefault(Function(kvp As KeyValuePair(Of Integer, String)) kvp.Value = CbxSeries.SelectedItem)

                            selseriesind = selkvp.Key

                            namedrange = prefix & "_VL0_" & selseriesind

                        Case Else

                            If CbxSeries.SelectedIndex = 1 Then

                                namedrange = prefix & "_VL0_B"

                            Else

                                namedrange = prefix & "_VL0_F"

                            End If

                    End Select

                    ' The cell count of this range sets pointscount, which bounds the loops below.
                    ' Every label range read inside them must therefore have at least that many
                    ' cells.
                    xlrngvals = xlnames.Item(namedrange).RefersToRange
                    xlrng = xlrngvals.Cells
                    pointscount = xlrng.Count

                    CbxPoint.SelectedIndex = -1
                    CbxPoint.SelectedIndex = -1
                    CbxPoint.Items.Clear()

                    ' Apply items to control CbxPoint
                    ' Item 0: All points (buttons increase/decrease points of all datalabels 
                    ' Items 1 - n: Relevant series and its points

                    CbxPoint.SelectedIndex = -1
                    CbxPoint.SelectedIndex = -1
                    CbxPoint.Items.Clear()
                    ' "All" is always item 0, so the label for point i ends up at list index i,
                    ' matching the one-based point numbers shown in each item.
                    CbxPoint.Items.Add(VELBENO_Language.TPLabelsAll)

                    Dim namedrangepos As String = ""
                    Dim namedrangeneg As String = ""
                    Dim defaultstrings() As Object

                    ' Cell values equal to any of these numbers are treated the same as empty
                    ' cells when the code chooses between the positive and negative label ranges.
                    defaultstrings = {-2146826246, -2146826281, -2146826273, -2146826265, -2146826259, -2146826288, -2146826252}

                    ' Chart types in the single-range group set only namedrangepos. A type listed
                    ' in neither group of the next Select gets no point items, only "All".
                    Select Case charttype

                        Case "COLUMN",
                             "BAR"

                            If CbxSeries.SelectedIndex = 1 Then

                                namedrangepos = prefix & "_LAB_BACK_VAL_PL"
                                namedrangeneg = prefix & "_LAB_BACK_VAL_MN"

                            Else

                                namedrangepos = prefix & "_LAB_FRONT_VAL_PL"
                                namedrangeneg = prefix & "_LAB_FRONT_VAL_MN"

                            End If

                        Case "VARIANCEHORABS",
                             "VARIANCEVERABS"

                            namedrangepos = prefix & "_LAB_FRONT_VAL_PL"
                            namedrangeneg = prefix & "_LAB_FRONT_VAL_MN"

                        Case "VARIANCEHORREL",
                             "VARIANCEVERREL"

                            namedrangepos = prefix & "_DATA_POSSUM"
                            namedrangeneg = prefix & "_DATA_NEGSUM"

                        Case "VARIANCEAREAZERO"

                            namedrangepos = prefix & "_LAB_FRONT_VAL_PL"
                            namedrangeneg = prefix & "_LAB_FRONT_VAL_MN"

                        Case "VARIANCEAREAINPUT"

                            If CbxSeries.SelectedIndex = 1 Then

                                namedrangepos = prefix & "_LABELS_BACK_POS"
                                namedrangeneg = prefix & "_LABELS_BACK_NEG"

                            Else

                                namedrangepos = prefix & "_LABELS_FRONT_POS"
                                namedrangeneg = prefix & "_LABELS_FRONT_NEG"

                            End If

                        Case "LINE",
                             "STEP"

                            Dim selkvp As KeyValuePair(Of Integer, String) = SeriesDict.FirstOrDefault(Function(kvp As KeyValuePair(Of Integer, String)) kvp.Value = CbxSeries.SelectedItem)

                            selseriesind = selkvp.Key

                            namedrangepos = prefix & "_LAB_DATA_" & selseriesind & "_VAL_PL"
                            namedrangeneg = prefix & "_LAB_DATA_" & selseriesind & "_VAL_MN"

                        Case "WATERFALLHOR",
                             "WATERFALLVER",
                             "VARIANCEWATHOR",
                             "VARIANCEWATVER"

                            namedrangepos = prefix & "_DATA_LABWART"

                        Case "FOOTHOR",
                             "FOOTVER"

                            If CbxSeries.SelectedIndex = 1 Then

                                namedrangepos = prefix & "_LAB_BACK_VAL"

                            Else

                                namedrangepos = prefix & "_LAB_FRONT_VAL"

                            End If

                        Case "TORNADO"

                            If CbxSeries.SelectedIndex = 1 Then

                                namedrangepos = prefix & "_DATA_LAB_PL"

                            Else

                                namedrangepos = prefix & "_DATA_LAB_MN"

                            End If

                        Case "STACKEDHORSTD",
                             "STACKEDVERSTD"

                            namedrangepos = prefix & "_DATA_LAB_VAL" & CbxSeries.SelectedIndex + 1

                    End Select

                    Select Case charttype

                        Case "STACKEDHORSTD",
                             "STACKEDVERSTD",
                             "WATERFALLHOR",
                             "WATERFALLVER",
                             "VARIANCEWATHOR",
                             "VARIANCEWATVER",
                             "FOOTHOR",
                             "FOOTVER",
                             "TORNADO"

                            xlrngvalssel = Nothing
                            xlrngvalssel = xlnames.Item(namedrangepos).RefersToRange

                            ' Each item takes the form "(i) text". For example, point 3 whose cell
                            ' shows 12.5 becomes "(3) 12.5".
                            For i As Integer = 1 To pointscount

                                Dim splabcontent As String

                                xlrngpos = xlrngvalssel.Item(i)

                                ' The cell's formatted display text is used rather than its raw
                                ' value, so the list shows what the label shows.
                                splabcontent = TaskPaneChartVarianceLine.GetFormattedTextFromCell(xlrngpos, xlapp)

                                CbxPoint.Items.Add("" & "(" & i & ")" & " " & splabcontent)
                                splabcontent = ""
                                xlrngpos = Nothing
                                xlrngneg = Nothing

                            Next

                        Case "LINE",
                             "STEP",
                             "VARIANCEAREAINPUT",
                             "VARIANCEAREAZERO",
                             "VARIANCEHORREL",
                             "VARIANCEVERREL",
                             "VARIANCEHORABS",
                             "VARIANCEVERABS",
                             "COLUMN",
                             "BAR"

                            xlrngvalssel = Nothing
                            xlrngnegsel = Nothing
                            xlrngvalssel = xlnames.Item(namedrangepos).RefersToRange
                            xlrngnegsel = xlnames.Item(namedrangeneg).RefersToRange


                            For i As Integer = 1 To pointscount

                                Dim splabcontent As String = ""

                                xlrngpos = xlrngvalssel.Item(i)
                                xlrngneg = xlrngnegsel.Item(i)

                                Dim splabval As Object = Nothing

                                splabval = xlrngpos.Value

                                ' The positive-label cell is used unless it is Nothing, whitespace
                                ' only, or one of the listed values. In that case the
                                ' negative-label cell is tried under the same test. If both fail,
                                ' the item still gets added with empty text, which keeps list
                                ' index i aligned with point i.
                                If defaultstrings.Contains(splabval) = True OrElse splabval Is Nothing OrElse (TypeOf splabval Is String AndAlso splabval.ToString().Trim() = "") Then

                                    splabval = xlrngneg.Value

                                    If defaultstrings.Contains(splabval) = True OrElse splabval Is Nothing OrElse (TypeOf splabval Is String AndAlso splabval.ToString().Trim() = "") Then

                                        splabcontent = ""

                                    Else

                                        splabcontent = TaskPaneChartVarianceLine.GetFormattedTextFromCell(xlrngneg, xlapp)

                                    End If

                                Else

                                    splabcontent = TaskPaneChartVarianceLine.GetFormattedTextFromCell(xlrngpos, xlapp)

                                End If

                                CbxPoint.Items.Add("" & "(" & i & ")" & " " & splabcontent)
                                splabcontent = ""
                                xlrngpos = Nothing
                                xlrngneg = Nothing

                            Next

                    End Select

                    ' Selecting item 0 after refilling points the buttons at all labels of the
                    ' series by default.
                    CbxPoint.SelectedIndex = 0

                    xlrng = Nothing
                    xlrngpos = Nothing
                    xlrngneg = Nothing

                    ' The switch name follows the same prefix scheme. In Case Else, index 0 maps
                    ' to front and any other index maps to back, which is the reverse of the
                    ' earlier test on index 1.
                    Select Case charttype

                        Case "STACKEDHORSTD",
                             "STACKEDVERSTD"

                            xlnamed = xlnames.Item(prefix & "_DATA_LAB_SWITCH" & CbxSeries.SelectedIndex + 1)

                        Case "LINE",
                             "STEP"

                            xlnamed = xlnames.Item(prefix & "_LAB_DATA_" & selseriesind & "_SWITCH")

                        Case Else

                            If CbxSeries.SelectedIndex = 0 Then

                                xlnamed = xlnames.Item(prefix & "_LAB_FRONT_SWITCH")

                            Else

                                xlnamed = xlnames.Item(prefix & "_LAB_BACK_SWITCH")

                            End If

                    End Select

                    ' A missing name makes Names.Item throw rather than return Nothing, so this
                    ' guard matters only when no name was assigned.
                    If Not xlnamed Is Nothing Then

                        xlrng = xlnamed.RefersToRange

                        ' The switch cell stores a one-based mode, so a value of 1 selects the
                        ' first view mode (index 0). A non-numeric cell throws here and the error
                        ' is logged.
                        CbxViewMode.SelectedIndex = xlrng.Value - 1

                        xlrng = Nothing
                        xlnamed = Nothing

                    End If

            End Select

        Catch ex As Exception

            Log.Error(ex, "Erorr during populating cbx with number of data labels of series")

        Finally

            ' These releases run on both the success and failure paths. References already cleared
            ' inside the loops are passed here as Nothing.
            VELBENO_COM.Release(xlrngvalssel)
            VELBENO_COM.Release(xlrngnegsel)
            VELBENO_COM.Release(xlrngpos)
            VELBENO_COM.Release(xlrngneg)
            VELBENO_COM.Release(xlrngvals)
            VELBENO_COM.Release(xlnamed)
            VELBENO_COM.Release(xlnames)
            VELBENO_COM.Release(xlrng)
            VELBENO_COM.Release(xlshape)
            VELBENO_COM.Release(xlshapes)
            VELBENO_COM.Release(xlchart)
            VELBENO_COM.Release(xlsell)
            VELBENO_COM.Release(xlwb)

        End Try

    End Sub

#End Region

#Region " CbxSeries_KeyPress, CbxViewMode_KeyPress, CbxPoint_KeyPress "

    ''' <summary>
    ''' Marking every key press handled discards typed characters, so the series combo box can
    ''' change only through its list. This keeps SelectedItem equal to one of the texts that
    ''' SeriesDict is searched against.
    ''' </summary>
    Private Sub CbxSeries_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxSeries.KeyPress

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Typed characters are discarded here too, so the view mode can only be one of the listed
    ''' entries.
    ''' </summary>
    Private Sub CbxViewMode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxViewMode.KeyPress

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Typed input is blocked so that SelectedIndex always names a list position (0 for all points,
    ''' or a point number) that the label buttons can pass on.
    ''' </summary>
    Private Sub CbxPoint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxPoint.KeyPress

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Custom formats can likewise be chosen only from the list, never typed in.
    ''' </summary>
    Private Sub CbxCustomFormat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxCustomFormat.KeyPress

        e.Handled = True

    End Sub

    Private Sub UpDownDecimals_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownDecimals.KeyPress


    End Sub

#End Region

#Region " BtnFontBold_Click "

    ''' <summary>
    ''' The series is passed one-based, while the point index is passed as is: 0 means every label
    ''' of the series, and n means point n. A point index of -1 can occur only if the list has not
    ''' been filled.
    ''' </summary>
    Private Sub BtnFontBold_Click(sender As Object, e As EventArgs) Handles BtnFontBold.Click

        Log.InfoExtended("BEG")

        Try

            VELBENO_ChartsMisc.VELBENO_Labels.Bold(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnFontBold_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

#End Region

#Region " BtnIncrease_Click, BtnDecrease_Click "

    Private Sub BtnIncrease_Click(sender As Object, e As EventArgs) Handles BtnIncrease.Click

        Log.InfoExtended("BEG")

        Try

            ' "INC" is the mode string that tells the shared routine to increase; the other
            ' arguments follow the same convention as in the bold handler.
            VELBENO_ChartsMisc.VELBENO_Labels.IncreaseDecreaseShowHide(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, "INC", CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnIncrease_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

    Private Sub BtnDecrease_Click(sender As Object, e As EventArgs) Handles BtnDecrease.Click

        Log.InfoExtended("BEG")

        Try

            ' Identical to the increase handler apart from the "DEC" mode string, so both buttons
            ' act on the same series and point selection.
            VELBENO_ChartsMisc.VELBENO_Labels.IncreaseDecreaseShowHide(CbxSeries.SelectedIndex + 1, CbxPoint.SelectedIndex, "DEC", CbxSeries.SelectedItem)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnDecrease_Click event")

        End Try

        Log.InfoExtended("END")

    End Sub

#End Region

End Class
