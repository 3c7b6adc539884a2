' Handles the variance-line edit pane's button clicks, panel border painting, button state
' styling, point-list filling and cell text formatting. The label buttons read the entry selected
' in CbxIndex, take the number in its leading parentheses through ExtractVL_ID, and pass that id
' to routines in VELBENO_ChartsMisc. Each Paint handler draws the same light-gray one-pixel frame
' around its own panel or around the pane. PointListUpdateBACKUP parses the name of the active
' chart's first shape, finds workbook defined names built from it, and fills the first or second
' point combo box with the numbers 1 to N, where N is the cell count of the matching range.
' GetFormattedTextFromCell is shared and gives a cell's value as text formatted by the cell's own
' NumberFormat.
Imports System.Drawing
Imports ObroVik.XL
Imports NLog
Imports System.Text.RegularExpressions
Imports Application = Microsoft.Office.Interop.Excel.Application
Imports Range = Microsoft.Office.Interop.Excel.Range

Partial Public Class TaskPaneChartVarianceLineEdit
    Inherits ObroVik.XL.ADXExcelTaskPane

#Region "VARIABILI"

#Region "LABEL PROPERTIES"

#End Region

#Region "VARIANCE LINE PROPERTIES"

#End Region

#Region "POINTS PROPERTIES RELATIVE"

#End Region

#End Region

    ''' <summary>
    ''' Passes the direction "UP". If the selected entry has no "(digits)" prefix, an empty id is
    ''' sent to VL_Move. Any exception is logged and not rethrown, so the END log line is always
    ''' written.
    ''' </summary>
    Private Sub BtnLblMoveUp_Click(sender As Object, e As EventArgs) Handles BtnLblMoveUp.Click
        Log.InfoExtended("BEG", "BtnLblMoveUp_Click")
        Try
            VELBENO_ChartsMisc.VELBENO_Labels.VL_Move(ExtractVL_ID(CbxIndex.SelectedItem), "UP")
        Catch ex As Exception
            Log.Error(ex, "Error during BtnLblMoveUp_Click")
        End Try
        Log.InfoExtended("END", "BtnLblMoveUp_Click")
    End Sub

    ''' <summary>
    ''' Same flow as the Up button, with the direction "RIGHT".
    ''' </summary>
    Private Sub BtnLblMoveRight_Click(sender As Object, e As EventArgs) Handles BtnLblMoveRight.Click
        Log.InfoExtended("BEG", "BtnLblMoveRight_Click")
        Try
            VELBENO_ChartsMisc.VELBENO_Labels.VL_Move(ExtractVL_ID(CbxIndex.SelectedItem), "RIGHT")
        Catch ex As Exception
            Log.Error(ex, "Error during BtnLblMoveRight_Click")
        End Try
        Log.InfoExtended("END", "BtnLblMoveRight_Click")
    End Sub

    ''' <summary>
    ''' Hides this pane before clearing the visibility flag and asking the add-in module to show the
    ''' start pane, so only the start pane stays visible.
    ''' </summary>
    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Me.Hide()
        VELBENO_Language.TaskPaneVisibility = False

        PelreZo.AddinModule.CurrentInstance.VELBENOTaskPaneShowWrapperSTART(PelreZo.AddinModule.CurrentInstance.TaskPaneChartStart)
    End Sub

    ''' <summary>
    ''' Pulls the digits from parentheses at the very start of the text. For example, "(12) Sales"
    ''' gives "12", while "Sales (12)" and "(ab) Sales" both give "". A Nothing selection makes
    ''' Regex.Match throw ArgumentNullException, which is logged here, and "" is returned.
    ''' </summary>
    Private Function ExtractVL_ID(VL_text As String) As String

        Dim pattern As String = "^\((\d+)\)"

        Dim VL_ID As String = ""

        Try
            Dim match As Match = Regex.Match(VL_text, pattern)

            If match.Success Then
                VL_ID = CType(match.Groups(1).Value, String)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in ExtractVL_ID function")
        End Try


        ' Returns the captured digits, or "" when there is no match or an error occurred.
        Return VL_ID
    End Function

#Region "CUSTOM PANEL BORDER COLOR"

    ''' <summary>
    ''' Each panel handler below repeats this frame drawing, changing only the panel whose size sets
    ''' the rectangle.
    ''' </summary>
    Private Sub PanelMain_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint
        Try


            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                ' Width and height are reduced by 1 because DrawRectangle places the right and
                ' bottom edges at x+width and y+height. At full size, those edges would fall
                ' outside the panel and be clipped.
                Dim rectangle As New Rectangle(0, 0, Me.PanelMain.Width - 1, Me.PanelMain.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelMain_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same one-pixel light-gray frame, sized to PanelGeneral.
    ''' </summary>
    Private Sub PanelGeneral_Paint(sender As Object, e As PaintEventArgs) Handles PanelGeneral.Paint
        Try


            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                Dim rectangle As New Rectangle(0, 0, Me.PanelGeneral.Width - 1, Me.PanelGeneral.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelGeneral_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same frame, sized to PanelVariance.
    ''' </summary>
    Private Sub PanelVariance_Paint(sender As Object, e As PaintEventArgs) Handles PanelVariance.Paint
        Try


            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                Dim rectangle As New Rectangle(0, 0, Me.PanelVariance.Width - 1, Me.PanelVariance.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelVariance_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same frame, sized to PanelLabel.
    ''' </summary>
    Private Sub PanelLabel_Paint(sender As Object, e As PaintEventArgs) Handles PanelLabel.Paint
        Try


            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                Dim rectangle As New Rectangle(0, 0, Me.PanelLabel.Width - 1, Me.PanelLabel.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelLabel_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same frame, sized to PanelFormat.
    ''' </summary>
    Private Sub PanelFormat_Paint(sender As Object, e As PaintEventArgs) Handles PanelFormat.Paint
        Try


            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                Dim rectangle As New Rectangle(0, 0, Me.PanelFormat.Width - 1, Me.PanelFormat.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelFormat_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same frame, sized to PanelAbsolute.
    ''' </summary>
    Private Sub PanelAbsolute_Paint(sender As Object, e As PaintEventArgs) Handles PanelAbsolute.Paint
        Try


            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                Dim rectangle As New Rectangle(0, 0, Me.PanelAbsolute.Width - 1, Me.PanelAbsolute.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelAbsolute_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the same frame, sized to PanelRelative.
    ''' </summary>
    Private Sub PanelRelative_Paint(sender As Object, e As PaintEventArgs) Handles PanelRelative.Paint
        Try


            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                Dim rectangle As New Rectangle(0, 0, Me.PanelRelative.Width - 1, Me.PanelRelative.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelRelative_Paint event")
        End Try
    End Sub


    ''' <summary>
    ''' Popola i menu a tendina dei punti ASSOLUTI per una Serie e compila il menu a tendina categoria
    ''' </summary>
    ''' <param name="PointIndex">Indica la cella interessata dalla popolazione: 1 si riferisce al menu punti 1, 2 al menu punti 2</param>
    ''' <remarks></remarks>
    Private Sub PointListUpdateBACKUP(PointIndex As Integer)
        ' Every COM reference starts as Nothing so the Finally block can release whichever ones
        ' were actually acquired before a failure.
        Dim objapp As Application = AddinModule.CurrentInstance.ExcelApp
        Dim ObjBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim ObjNames As Microsoft.Office.Interop.Excel.Names = Nothing
        Dim ObjRefPos As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjChart As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim ObjShapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
        Dim Shape As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim ObjPts As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjPt As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjRange_B As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjRange_F As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjDefName_F As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjDefName_B As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ShpName As String
        Dim ShpType As Integer
        Dim VL_ID As String
        Dim VL_Series As String
        Dim ShpBE As Integer
        Dim DefName_F As String
        Dim DefName_B As String
        Dim f As Integer
        Dim Lvl As String

        Try
            ObjBook = objapp.ActiveWorkbook
            ObjNames = ObjBook.Names
            ObjChart = objapp.ActiveChart
            ObjShapes = ObjChart.Shapes

            ' Reads only the first shape of the active chart. Its name supplies the id, the series
            ' kind and a level character.
            Shape = ObjShapes.Item(1)
            ShpName = Shape.Name

            ' ShpBE is the index of the second "_" and ShpType the index of "#". For the name
            ' "P_1_COLUMN#2", ShpBE = 3, ShpType = 10 and f = 6. Mid (which is 1-based) then
            ' starts at position 5 and gives "COLUMN", Lvl gives "2", and VL_ID gives
            ' "P_1_COLUMN". A name with no "#" makes f negative, Mid throws, and the outer Catch
            ' logs the error.
            ShpBE = Shape.Name.IndexOf("_", (Shape.Name.IndexOf("_") + 1))
            ShpType = Shape.Name.IndexOf("#")
            f = ((ShpType - ShpBE) - 1)
            VL_Series = Mid(Shape.Name, ShpBE + 2, f)    'seleziona la parte del nome dell'oggetto compresa tra "_" ed "#" per recuperare la serie a cui si riferisce
            Lvl = Shape.Name.Substring(ShpType + 1, 1)
            VL_ID = Shape.Name.Substring(0, ShpType)   'seleziona dall'inizio fino a "#" per recuperare l'indice della variance line a cui fa riferimento
            ' Replaces PrefixCht with Prefix in the id so the defined names looked up below are
            ' built from the Prefix form.
            VL_ID = Replace(VL_ID, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)


            ' For these series kinds, the two ranges come from the fixed names VL_ID & "_VL0_F"
            ' and VL_ID & "_VL0_B".
            Select Case VL_Series
                Case "COLUMN", "BAR", "TORNADO", "FOOTHOR", "FOOTVER"

                    'Riferimenti Nome del defname di default
                    DefName_F = VL_ID & "_VL0_F"
                    ' Names.Item throws when the name does not exist. The empty Catch turns that
                    ' into a Nothing name, and the range then stays Nothing.
                    Try
                        ObjDefName_F = ObjNames.Item(DefName_F)
                    Catch ex As Exception
                    End Try
                    If Not (ObjDefName_F Is Nothing) Then
                        ObjRange_F = ObjDefName_F.RefersToRange
                    End If

                    DefName_B = VL_ID & "_VL0_B"
                    Try
                        ObjDefName_B = ObjNames.Item(DefName_B)
                    Catch ex As Exception
                    End Try
                    If Not (ObjDefName_B Is Nothing) Then ObjRange_B = ObjDefName_B.RefersToRange

                    If (PointIndex = 1) Then
                        'Popolamento combobox punto 1
                        ObjPts = Nothing
                        ' Series index 0 uses the F range. Any other index, including -1 for no
                        ' selection, uses the B range.
                        If (CbxSeriesFirst.SelectedIndex = 0) Then
                            'La serie selezionata nel ComboBox è la Category o la prima
                            If Not (ObjRange_F Is Nothing) Then
                                ObjPts = ObjRange_F.Cells
                            End If
                        Else
                            If Not (ObjRange_B Is Nothing) Then
                                ObjPts = ObjRange_B.Cells
                            End If
                        End If
                        ' The combo box is cleared and refilled only when a range was found;
                        ' otherwise its old items stay. A five-cell range gives the items 1, 2, 3,
                        ' 4, 5.
                        If Not ObjPts Is Nothing Then
                            CbxFirstPoint.SelectedIndex = -1
                            CbxFirstPoint.Items.Clear()
                            For f = 1 To ObjPts.Count
                                CbxFirstPoint.Items.Add(f)
                            Next
                            ' Released here and set to Nothing so the Finally block does not
                            ' release the same reference again.
                            VELBENO_COM.Release(ObjPts)
                            ObjPts = Nothing
                        End If

                    Else
                        'Popolamento combobox punto 2
                        ObjPts = Nothing
                        If (CbxSeriesSecond.SelectedIndex = 0) Then
                            'La serie selezionata nel ComboBox è la Category o la prima
                            If Not (ObjRange_F Is Nothing) Then
                                ObjPts = ObjRange_F.Cells
                            End If
                        Else
                            If Not (ObjRange_B Is Nothing) Then
                                ObjPts = ObjRange_B.Cells
                            End If
                        End If
                        ' Same rule for the second point: the list is rebuilt only when a range
                        ' was found.
                        If Not ObjPts Is Nothing Then
                            CbxSecondPoint.SelectedIndex = -1
                            CbxSecondPoint.Items.Clear()
                            For f = 1 To ObjPts.Count
                                CbxSecondPoint.Items.Add(f)
                            Next
                            VELBENO_COM.Release(ObjPts)
                            ObjPts = Nothing
                        End If

                    End If

                ' For these kinds, the selected series text is mapped back to its SeriesDict key.
                ' When no entry matches, FirstOrDefault returns the default pair, whose key
                ' becomes 0 here, and 0 skips the name lookup.
                Case "LINE", "STEP"
                    'Riferimenti Nome del defname di default
                    Dim SeriesIndex1 As Integer = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem).Key
                    Dim SeriesIndex2 As Integer = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem).Key
                    ObjRange_F = Nothing

                    'ottengo la RANGE delle due serie selezionate
                    DefName_F = VL_ID & "_VL0_" & SeriesIndex1
                    If (SeriesIndex1 <> 0) Then
                        ObjDefName_F = ObjNames.Item(DefName_F)
                        ObjRange_F = ObjDefName_F.RefersToRange
                    End If

                    ObjRange_B = Nothing
                    DefName_B = VL_ID & "_VL0_" & SeriesIndex2
                    If (SeriesIndex2 <> 0) Then
                        ObjDefName_B = ObjNames.Item(DefName_B)
                        ObjRange_B = ObjDefName_B.RefersToRange
                    End If

                    If (PointIndex = 1) Then
                        'Popolamento combobox punto 1
                        ObjPts = Nothing
                        If (CbxSeriesFirst.SelectedIndex <> -1) Then
                            If Not (ObjRange_F Is Nothing) Then
                                ObjPts = ObjRange_F.Cells
                            End If
                        End If
                        ' Unlike the branch above, the list is always cleared here. A series with
                        ' no range therefore leaves an empty point list.
                        CbxFirstPoint.SelectedIndex = -1
                        CbxFirstPoint.Items.Clear()
                        If Not (ObjPts Is Nothing) Then
                            For f = 1 To ObjPts.Count
                                CbxFirstPoint.Items.Add(f)
                            Next
                        End If
                        VELBENO_COM.Release(ObjPts)
                        ObjPts = Nothing

                    Else
                        'Popolamento combobox punto 2
                        ObjPts = Nothing
                        If (CbxSeriesSecond.SelectedIndex <> -1) Then
                            If Not (ObjRange_B Is Nothing) Then
                                ObjPts = ObjRange_B.Cells
                            End If
                        End If
                        ' Same as point 1: the second list is always cleared, then filled only
                        ' when the B range exists.
                        CbxSecondPoint.SelectedIndex = -1
                        CbxSecondPoint.Items.Clear()
                        If Not (ObjPts Is Nothing) Then
                            For f = 1 To ObjPts.Count
                                CbxSecondPoint.Items.Add(f)
                            Next
                        End If
                        VELBENO_COM.Release(ObjPts)
                        ObjPts = Nothing

                    End If
            End Select

        Catch ex As Exception
            Log.Error(ex, "Error in PointListUpdate procedure")
        Finally
            ' Releases every COM reference held by this method, whether the method finished or
            ' failed.
            VELBENO_COM.Release(ObjDefName_B)
            VELBENO_COM.Release(ObjDefName_F)
            VELBENO_COM.Release(ObjRange_B)
            VELBENO_COM.Release(ObjRange_F)
            VELBENO_COM.Release(ObjPts)
            VELBENO_COM.Release(ObjPt)
            VELBENO_COM.Release(Shape)
            VELBENO_COM.Release(ObjShapes)
            VELBENO_COM.Release(ObjChart)
            VELBENO_COM.Release(ObjRefPos)
            VELBENO_COM.Release(ObjNames)
            VELBENO_COM.Release(ObjBook)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Draws the pane's own frame using the same width and height reduced by 1 as the panel
    ''' handlers.
    ''' </summary>
    Private Sub TaskPaneChartVarianceLineEdit_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Try
            ' The pane border is drawn on every repaint. FirstRun is cleared after the first paint.
            Dim borderColor As Color = Color.LightGray
            Dim borderWidth As Integer = 1
            Using borderPen As New Pen(borderColor, borderWidth)
                Dim rectangle As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
                e.Graphics.DrawRectangle(borderPen, rectangle)
            End Using

            If FirstRun Then

                FirstRun = False

            End If

        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChartVarianceLineEdit_Paint event")
        End Try
    End Sub

    ''' <summary>
    ''' Disables the button and gives it a fixed gray background. ButtonON reverses both, so the
    ''' enabled state and the color change together. A Nothing button throws, and the error is only
    ''' logged.
    ''' </summary>
    Private Sub ButtonOFF(btn As System.Windows.Forms.Button)
        Try
            btn.Enabled = False
            btn.BackColor = System.Drawing.Color.FromArgb(210, 210, 210)
        Catch ex As Exception
            Log.Error(ex, "Error formatting button as OFF")
        End Try
    End Sub

    ''' <summary>
    ''' Enables the button and sets its fixed RGB(56,114,70) background.
    ''' </summary>
    Private Sub ButtonON(btn As System.Windows.Forms.Button)
        Try
            btn.Enabled = True
            btn.BackColor = System.Drawing.Color.FromArgb(56, 114, 70)
        Catch ex As Exception
            Log.Error(ex, "Error formatting button as ON")
        End Try
    End Sub

    ''' <summary>
    ''' Passes the constant 2 to HighlightLabel, while the relative button passes 3, together with
    ''' the id taken from CbxIndex.
    ''' </summary>
    Private Sub BtnHighlightABS_Click(sender As Object, e As EventArgs) Handles BtnHighlightABS.Click
        Log.InfoExtended("BEG", "BtnHighlightABS_Click")
        Try
            VELBENO_ChartsMisc.VELBENO_VarianceLine.HighlightLabel(ExtractVL_ID(CbxIndex.SelectedItem), 2)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnHighlight_Click event")
        End Try
        Log.InfoExtended("END", "BtnHighlightABS_Click")
    End Sub

    Private Sub BtnHighlightREL_Click(sender As Object, e As EventArgs) Handles BtnHighlightREL.Click
        Log.InfoExtended("BEG", "BtnHighlightREL_Click")
        Try
            VELBENO_ChartsMisc.VELBENO_VarianceLine.HighlightLabel(ExtractVL_ID(CbxIndex.SelectedItem), 3)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnHighlight_Click event")
        End Try
        Log.InfoExtended("END", "BtnHighlightREL_Click")
    End Sub

    ' Recupera il testo formattato della cella come è visibile
    Public Shared Function GetFormattedTextFromCell(cell As Range, excelApp As Application) As String
        ' A Nothing cell gives an empty string rather than an exception. The method is Shared, so
        ' the caller must supply the Excel application used for formatting.
        If cell Is Nothing Then
            Return String.Empty
        End If

        Try
            ' MyArr holds seven fixed boxed Integer values. Contains compares them with Equals, so
            ' only an Integer cell value equal to one of them matches; a Double with the same
            ' number does not.
            Dim MyArr(6) As Object
            MyArr(0) = CType(-2146826246, Object)
            MyArr(1) = CType(-2146826281, Object)
            MyArr(2) = CType(-2146826273, Object)
            MyArr(3) = CType(-2146826265, Object)
            MyArr(4) = CType(-2146826259, Object)
            MyArr(5) = CType(-2146826288, Object)
            MyArr(6) = CType(-2146826252, Object)

            Dim Value As Object = cell.Value

            ' For a matching value, the cell's displayed Text is returned unchanged instead of
            ' being reformatted.
            If MyArr.Contains(Value) Then
                Return cell.Text.ToString()
            End If

            ' Otherwise the raw value is formatted with the cell's own NumberFormat through the
            ' worksheet TEXT function. For example, 0.256 with the format "0.0%" gives "25.6%".
            Dim format As String = cell.NumberFormat.ToString()
            Return excelApp.WorksheetFunction.Text(Value, format)
        Catch ex As Exception
            ' Any failure, in reading the format or in the TEXT call, falls back to the cell's
            ' displayed Text.
            Return cell.Text.ToString()
        End Try

    End Function

End Class
