Imports NLog

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

#Region "Column Width - Categories and Data"

    ''' <summary>
    ''' As the other spinners: the width goes into the preset slot ChartStyleActiveIndex names and into the active setting. Stores the categories column width.
    ''' </summary>
    Private Sub UpDownColCategories_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColCategories.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColCategoriesWidth = Convert.ToDouble(UpDownColCategories.Value)
                Case 1
                    My.Settings.Table1ColCategoriesWidth = Convert.ToDouble(UpDownColCategories.Value)
                Case 2
                    My.Settings.Table2ColCategoriesWidth = Convert.ToDouble(UpDownColCategories.Value)
                Case 3
                    My.Settings.Table3ColCategoriesWidth = Convert.ToDouble(UpDownColCategories.Value)
                Case 4
                    My.Settings.Table4ColCategoriesWidth = Convert.ToDouble(UpDownColCategories.Value)
            End Select
            My.Settings.TableActiveColCategoriesWidth = Convert.ToDouble(UpDownColCategories.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColCategories_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the gap between the categories column and the first data column.
    ''' </summary>
    Private Sub UpDownColCategoriesGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColCategoriesGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColCategoriesDataGapWidth = Convert.ToDouble(UpDownColCategoriesGap.Value)
                Case 1
                    My.Settings.Table1ColCategoriesDataGapWidth = Convert.ToDouble(UpDownColCategoriesGap.Value)
                Case 2
                    My.Settings.Table2ColCategoriesDataGapWidth = Convert.ToDouble(UpDownColCategoriesGap.Value)
                Case 3
                    My.Settings.Table3ColCategoriesDataGapWidth = Convert.ToDouble(UpDownColCategoriesGap.Value)
                Case 4
                    My.Settings.Table4ColCategoriesDataGapWidth = Convert.ToDouble(UpDownColCategoriesGap.Value)
            End Select
            My.Settings.TableActiveColCategoriesDataGapWidth = Convert.ToDouble(UpDownColCategoriesGap.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColCategoriesGap_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the width of each data (scenario) column.
    ''' </summary>
    Private Sub UpDownColData_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColData.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColStandardWidth = Convert.ToDouble(UpDownColData.Value)
                Case 1
                    My.Settings.Table1ColStandardWidth = Convert.ToDouble(UpDownColData.Value)
                Case 2
                    My.Settings.Table2ColStandardWidth = Convert.ToDouble(UpDownColData.Value)
                Case 3
                    My.Settings.Table3ColStandardWidth = Convert.ToDouble(UpDownColData.Value)
                Case 4
                    My.Settings.Table4ColStandardWidth = Convert.ToDouble(UpDownColData.Value)
            End Select
            My.Settings.TableActiveColStandardWidth = Convert.ToDouble(UpDownColData.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColData_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the gap between two data columns.
    ''' </summary>
    Private Sub UpDownColDataGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColDataGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColStandardGapWidth = Convert.ToDouble(UpDownColDataGap.Value)
                Case 1
                    My.Settings.Table1ColStandardGapWidth = Convert.ToDouble(UpDownColDataGap.Value)
                Case 2
                    My.Settings.Table2ColStandardGapWidth = Convert.ToDouble(UpDownColDataGap.Value)
                Case 3
                    My.Settings.Table3ColStandardGapWidth = Convert.ToDouble(UpDownColDataGap.Value)
                Case 4
                    My.Settings.Table4ColStandardGapWidth = Convert.ToDouble(UpDownColDataGap.Value)
            End Select
            My.Settings.TableActiveColStandardGapWidth = Convert.ToDouble(UpDownColDataGap.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColDataGap_ValueChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the gap between two data sections.
    ''' </summary>
    Private Sub UpDownColDataSectionsGap_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColDataSectionsGap.ValueChanged
        Try
            Select Case My.Settings.ChartStyleActiveIndex
                Case 0
                    My.Settings.Table0ColDataSectionsGapWidth = Convert.ToDouble(UpDownColDataSectionsGap.Value)
                Case 1
                    My.Settings.Table1ColDataSectionsGapWidth = Convert.ToDouble(UpDownColDataSectionsGap.Value)
                Case 2
                    My.Settings.Table2ColDataSectionsGapWidth = Convert.ToDouble(UpDownColDataSectionsGap.Value)
                Case 3
                    My.Settings.Table3ColDataSectionsGapWidth = Convert.ToDouble(UpDownColDataSectionsGap.Value)
                Case 4
                    My.Settings.Table4ColDataSectionsGapWidth = Convert.ToDouble(UpDownColDataSectionsGap.Value)
            End Select
            My.Settings.TableActiveColDataSectionsGapWidth = Convert.ToDouble(UpDownColDataSectionsGap.Value)
        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColDataSectionsGap_ValueChanged event")
        End Try
    End Sub
#End Region

#Region "Settings lists"

    ''' <summary>
    ''' Index 0 shows the column widths, index 1 the row heights, each loaded from the active
    ''' table by ColsRowsRETURN. The row box takes the place of the column box.
    ''' </summary>
    Private Sub CbxColumnsRows_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxColumnsRows.SelectedIndexChanged
        Try
            If CbxColumnsRows.SelectedIndex = 1 Then
                GBoxRows.Location = GBoxColumns.Location
                GBoxRows.Visible = True
                GBoxColumns.Visible = False
            Else
                GBoxColumns.Visible = True
                GBoxRows.Visible = False
            End If
            ColsRowsRETURN()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxColumnsRows_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the stored format of the table element picked in CbxSettings into the controls, in
    ''' the order BtnUndo loads them. The controls' own events write the same values back; the
    ''' preview is held (boolReload False) until everything is loaded and then drawn once.
    ''' </summary>
    Private Sub CbxSettings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSettings.SelectedIndexChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            boolReload = False
            Call FillColorRETURN()
            Call FillPatternRETURN()
            Call FontStyleRETURN()
            Call FontColorRETURN()
            Call FontHorAlignRETURN()
            Call FontVerAlignRETURN()
            Call BorderPositionRETURN(CheckBorderLeft, 0)
            Call BorderPositionRETURN(CheckBorderRight, 1)
            Call BorderPositionRETURN(CheckBorderTop, 2)
            Call BorderPositionRETURN(CheckBorderBottom, 3)
            Call BorderPositionRETURN(CheckBorderMiddle, 4)
            Call BorderColorRETURN(BtnBorderColorLeft, 0)
            Call BorderColorRETURN(BtnBorderColorRight, 1)
            Call BorderColorRETURN(BtnBorderColorTop, 2)
            Call BorderColorRETURN(BtnBorderColorBottom, 3)
            Call BorderColorRETURN(BtnBorderColorMiddle, 4)
            Call BorderStyleRETURN(CbxBorderStyleLeft, 0)
            Call BorderStyleRETURN(CbxBorderStyleRight, 1)
            Call BorderStyleRETURN(CbxBorderStyleTop, 2)
            Call BorderStyleRETURN(CbxBorderStyleBottom, 3)
            Call BorderStyleRETURN(CbxBorderStyleMiddle, 4)
            Call NumberFormatRETURN()
            Call CustomNumberFormatReturn()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxSettings_SelectedIndexChanged event")
        Finally
            boolReload = True
            RefreshImage()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Table preview"

    ''' <summary>
    ''' Draws the preview of the active table style: a header row, the header gap, three data rows,
    ''' a total and a grand total row, each over the categories column, the four scenario columns,
    ''' ABS and REL, sized by the active widths and heights and scaled to fit the panel. Every cell
    ''' takes the fill, font colour and border sides of its element; the element of the cell the
    ''' CbxSettings entry names is outlined.
    ''' </summary>
    Private Sub PanelTable_Paint(sender As Object, e As PaintEventArgs) Handles PanelTable.Paint
        Try
            Dim s = My.Settings
            Dim g As Graphics = e.Graphics
            g.Clear(Color.White)

            ' Columns: categories, gap, four data columns with gaps between, section gap, ABS, gap,
            ' REL. Column 1 to 7 of the elements map to the entries; gaps carry no element.
            Dim colW() As Double = {s.TableActiveColCategoriesWidth, s.TableActiveColCategoriesDataGapWidth,
                                    s.TableActiveColStandardWidth, s.TableActiveColStandardGapWidth, s.TableActiveColStandardWidth, s.TableActiveColStandardGapWidth,
                                    s.TableActiveColStandardWidth, s.TableActiveColStandardGapWidth, s.TableActiveColStandardWidth,
                                    s.TableActiveColVarDataGapWidth, s.TableActiveColVarAbsNumericalWidth, s.TableActiveColVarAbsRelGapWidth, s.TableActiveColVarRelNumericalWidth}
            Dim colEl() As Integer = {0, -1, 1, -1, 2, -1, 3, -1, 4, -1, 5, -1, 6}
            ' Rows: header, header gap, three data rows, total gap, total, grand total gap, grand
            ' total. The row group names the element block (0 header, 1 header gap, 2 data, 3 total,
            ' 4 grand total); -1 is an empty gap.
            Dim rowH() As Double = {s.TableActiveRowHeaderHeight, s.TableActiveRowHeaderGapHeight, s.TableActiveRowStandardHeight, s.TableActiveRowStandardHeight, s.TableActiveRowStandardHeight,
                                    s.TableActiveRowTotalGapHeight, s.TableActiveRowTotalHeight, s.TableActiveRowGrandTotalGapHeight, s.TableActiveRowGrandTotalHeight}
            Dim rowEl() As Integer = {0, 1, 2, 2, 2, -1, 3, -1, 4}

            ' Widths are Excel character units (about 7 px), heights points (4/3 px); the whole
            ' table is scaled down to fit the panel with a margin of 10 px.
            Dim totalW As Double = 0, totalH As Double = 0
            For Each w In colW : totalW += Math.Max(0, w) * 7 : Next
            For Each h In rowH : totalH += Math.Max(0, h) * 4 / 3 : Next
            If totalW <= 0 OrElse totalH <= 0 Then Exit Sub
            Dim scale As Double = Math.Min(1.0, Math.Min((PanelTable.Width - 20) / totalW, (PanelTable.Height - 20) / totalH))

            Dim groups() As String = {"Header", "HeaderGap", "", "", ""}
            Dim colNames() As String = {"Category", "1", "2", "3", "4", "ABS", "REL"}
            Dim y As Double = 10
            For r As Integer = 0 To rowH.Length - 1
                Dim h As Double = Math.Max(0, rowH(r)) * 4 / 3 * scale
                Dim x As Double = 10
                For c As Integer = 0 To colW.Length - 1
                    Dim w As Double = Math.Max(0, colW(c)) * 7 * scale
                    If rowEl(r) >= 0 AndAlso colEl(c) >= 0 AndAlso w > 0 AndAlso h > 0 Then
                        Dim el As String = TableElementName(rowEl(r), colEl(c))
                        Dim rect As New RectangleF(CSng(x), CSng(y), CSng(w), CSng(h))
                        Using br As New SolidBrush(CType(s.Item("TableActiveFillColor" & el), Color))
                            g.FillRectangle(br, rect)
                        End Using
                        If rowEl(r) <> 1 Then
                            Dim txt As String
                            If colEl(c) = 0 Then
                                txt = If(rowEl(r) = 0, "", If(rowEl(r) = 2, "Category", If(rowEl(r) = 3, "Total", "Grand total")))
                            ElseIf rowEl(r) = 0 Then
                                txt = If(colEl(c) <= 4, CStr(s.Item("StyleActiveScenario" & colEl(c))), colNames(colEl(c)))
                            Else
                                txt = If(colEl(c) = 6, "10%", "100")
                            End If
                            Using br As New SolidBrush(CType(s.Item("TableActiveFontColor" & el), Color))
                                Using sf As New StringFormat With {.Alignment = If(colEl(c) = 0, StringAlignment.Near, StringAlignment.Far), .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                                    g.DrawString(txt, Me.Font, br, rect, sf)
                                End Using
                            End Using
                        End If
                        ' Border sides, in the order of the check boxes: left, right, top, bottom; each
                        ' side has its own colour, kept as HTML text.
                        Dim sides = TryCast(s.Item("TableActiveBorderPosition" & el), System.Collections.Specialized.StringCollection)
                        Dim colors = TryCast(s.Item("TableActiveBorderColor" & el), System.Collections.Specialized.StringCollection)
                        If sides IsNot Nothing AndAlso colors IsNot Nothing Then
                            Dim ends() As PointF = {New PointF(rect.Left, rect.Top), New PointF(rect.Left, rect.Bottom),
                                                    New PointF(rect.Right, rect.Top), New PointF(rect.Right, rect.Bottom),
                                                    New PointF(rect.Left, rect.Top), New PointF(rect.Right, rect.Top),
                                                    New PointF(rect.Left, rect.Bottom), New PointF(rect.Right, rect.Bottom)}
                            For side As Integer = 0 To Math.Min(3, Math.Min(sides.Count, colors.Count) - 1)
                                If sides(side) = "True" Then
                                    Using pen As New Pen(ColorTranslator.FromHtml(colors(side)), 1)
                                        g.DrawLine(pen, ends(side * 2), ends(side * 2 + 1))
                                    End Using
                                End If
                            Next
                        End If
                        ' The element the settings list points at is outlined.
                        If CbxSettings.SelectedIndex = rowEl(r) * 7 + colEl(c) Then
                            Using pen As New Pen(Color.FromArgb(56, 114, 70), 2)
                                g.DrawRectangle(pen, rect.X + 1, rect.Y + 1, rect.Width - 2, rect.Height - 2)
                            End Using
                        End If
                    End If
                    x += w
                Next
                y += h
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in PanelTable_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' The settings name part of a table element, in the order of CbxSettings: block 0 header,
    ''' 1 header gap, 2 data, 3 total, 4 grand total; column 0 categories, 1 to 4 the scenarios,
    ''' 5 ABS, 6 REL. Header 1 is "Header1", data 1 "Data1", total 1 "Data1Total", grand total
    ''' categories "CategoryGrandTotal".
    ''' </summary>
    Private Shared Function TableElementName(ByVal block As Integer, ByVal col As Integer) As String
        Dim colPart() As String = {"Category", "1", "2", "3", "4", "ABS", "REL"}
        Select Case block
            Case 0
                Return "Header" & colPart(col)
            Case 1
                Return "HeaderGap" & colPart(col)
            Case Else
                Dim body As String = If(col = 0, "Category", "Data" & colPart(col))
                If block = 3 Then Return body & "Total"
                If block = 4 Then Return body & "GrandTotal"
                Return body
        End Select
    End Function

#End Region

End Class
