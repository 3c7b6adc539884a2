Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Comments

        ''' <summary>
        ''' Adds chart comments on the active sheet, in the comment style of the active chart style
        ''' (FrmChtComments): "COMMENT" adds StyleActiveCommentsNCountComment comment boxes, each
        ''' with its number circle to the left; "NUMBER" adds StyleActiveCommentsNCountNumber number
        ''' circles only; "MARKING" adds a marking frame (number line, no fill) around the selected
        ''' range. The boxes are named VELBENO_COM_COM_n (the shapes Align lines up), the circles
        ''' VELBENO_COM_NUM_n and the frames VELBENO_COM_MAR_n; numbers go on from the circles already
        ''' on the sheet. A selected chart gets its comments to its right, anything else at the
        ''' selection.
        ''' </summary>
        Public Shared Sub AddComment(ByVal CommentType As String)
            Dim oApp As Excel.Application = CType(PelreZo.AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim oWS As Excel.Worksheet = Nothing
            Dim oShapes As Excel.Shapes = Nothing
            Dim oShape As Excel.Shape = Nothing
            Dim oSelection As Object = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oChartObject As Excel.ChartObject = Nothing
            Dim oRange As Excel.Range = Nothing
            Try
                ' When the check reports protected sheets the sub leaves before touching any
                ' shape, and the Finally block below still runs.
                If PelreZo.VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected = True Then Exit Sub
                ' If the active sheet is not a worksheet, this cast throws and the Catch logs the
                ' error without adding anything.
                oWS = CType(oApp.ActiveSheet, Excel.Worksheet)
                oShapes = oWS.Shapes

                ' Next free index of each kind, and the next number to show.
                Dim nextCom As Integer = 1, nextNum As Integer = 1, nextMar As Integer = 1
                ' Scans every shape so each kind continues past the highest suffix found, not the
                ' count. Example: circles VELBENO_COM_NUM_3 and VELBENO_COM_NUM_7 give nextNum 8,
                ' and the gaps 1, 2 and 4 to 6 are not refilled.
                For o = 1 To oShapes.Count
                    oShape = oShapes.Item(o)
                    nextCom = Math.Max(nextCom, ShapeIndex(oShape.Name, "VELBENO_COM_COM_") + 1)
                    nextNum = Math.Max(nextNum, ShapeIndex(oShape.Name, "VELBENO_COM_NUM_") + 1)
                    nextMar = Math.Max(nextMar, ShapeIndex(oShape.Name, "VELBENO_COM_MAR_") + 1)
                    oShape = Nothing
                Next

                ' Where the comments go: right of a selected chart, else at the selection.
                Dim posL As Double, posT As Double, posW As Double, posH As Double
                oSelection = oApp.Selection
                ' Only a selected chart area or plot area counts as a chart. Any other selection
                ' that is not a Range, such as a drawn shape, falls back to the active cell.
                Select Case TypeName(oSelection)
                    Case "ChartArea", "PlotArea"
                        oChart = oApp.ActiveChart
                        ' For a chart embedded on the sheet, its Parent is the ChartObject that
                        ' holds the position and size.
                        oChartObject = CType(oChart.Parent, Excel.ChartObject)
                        ' Places the comments 10 points right of the chart. Example: chart Left
                        ' 100 and Width 300 give posL 410.
                        posL = oChartObject.Left + oChartObject.Width + 10
                        posT = oChartObject.Top
                        posW = oChartObject.Width
                        posH = oChartObject.Height
                    Case "Range"
                        oRange = CType(oSelection, Excel.Range)
                        posL = oRange.Left : posT = oRange.Top : posW = oRange.Width : posH = oRange.Height
                    Case Else
                        oRange = oApp.ActiveCell
                        posL = oRange.Left : posT = oRange.Top : posW = oRange.Width : posH = oRange.Height
                End Select

                ' One size serves as the circle diameter, the gap used for spacing, and the
                ' minimum side of a marking frame.
                Dim numSize As Single = CSng(My.Settings.StyleActiveCommentsNumberSize)
                Select Case CommentType
                    Case "COMMENT"
                        ' A setting of zero or below still yields one comment.
                        Dim count As Integer = Math.Max(1, CInt(My.Settings.StyleActiveCommentsNCountComment))
                        Dim comW As Single = CSng(My.Settings.StyleActiveCommentsWidth)
                        Dim comH As Single = CSng(My.Settings.StyleActiveCommentsHeight)
                        For i As Integer = 0 To count - 1
                            ' Rows are stacked comH + 10 apart. Example: posT 50 and comH 40 give
                            ' tops 50, 100, 150. Each box starts numSize + 5 right of its circle,
                            ' so with posL 410 and numSize 20 the box Left is 435.
                            Dim top As Single = CSng(posT + i * (comH + 10))
                            oShape = AddNumber(oShapes, nextNum, CSng(posL), top, numSize)
                            oShape = Nothing
                            oShape = AddCommentBox(oShapes, nextCom, CSng(posL) + numSize + 5, top, comW, comH)
                            oShape = Nothing
                            ' Both counters advance together, but they started from separate
                            ' maxima, so a circle and its box can carry different suffixes when
                            ' the sheet already held unequal numbers of each.
                            nextNum += 1 : nextCom += 1
                        Next
                    Case "NUMBER"
                        Dim count As Integer = Math.Max(1, CInt(My.Settings.StyleActiveCommentsNCountNumber))
                        For i As Integer = 0 To count - 1
                            ' Circles run in one row, numSize + 5 apart. With numSize 20 the lefts
                            ' are posL, posL + 25 and posL + 50.
                            oShape = AddNumber(oShapes, nextNum, CSng(posL + i * (numSize + 5)), CSng(posT), numSize)
                            oShape = Nothing
                            nextNum += 1
                        Next
                    Case "MARKING"
                        ' A chart's frame goes around the chart itself, not beside it.
                        If oChartObject IsNot Nothing Then posL = oChartObject.Left
                        ' Width and height are raised to at least numSize, so a single narrow cell
                        ' still gets a visible frame.
                        oShape = oShapes.AddShape(RoundedRectangle(), CSng(posL), CSng(posT), CSng(Math.Max(posW, numSize)), CSng(Math.Max(posH, numSize)))
                        ' Each call adds one frame, so nextMar is used once.
                        oShape.Name = "VELBENO_COM_MAR_" & nextMar
                        ' Without fill, the framed cells or chart stay readable through the shape.
                        oShape.Fill.Visible = MsoTriState.msoFalse
                        FormatLine(oShape, My.Settings.StyleActiveCommentsNumberLineColor, My.Settings.StyleActiveCommentsNumberLineWeight, My.Settings.StyleActiveCommentsNumberLineStyle)
                        oShape = Nothing
                End Select

            Catch ex As Exception
                ' Errors are only logged. Shapes added before the failure stay on the sheet.
                VELBENO_ChartsMisc.Log.Error(ex, "Error while adding comment " & CommentType)
            Finally
                ' Every COM reference still held, including the last shape created, is passed to
                ' Release whether the sub ended normally, early or by error.
                PelreZo.VELBENO_COM.Release(oRange)
                PelreZo.VELBENO_COM.Release(oChartObject)
                PelreZo.VELBENO_COM.Release(oChart)
                PelreZo.VELBENO_COM.Release(oSelection)
                PelreZo.VELBENO_COM.Release(oShape)
                PelreZo.VELBENO_COM.Release(oShapes)
                PelreZo.VELBENO_COM.Release(oWS)
            End Try
        End Sub

        ''' <summary>The n of a shape named prefix &amp; n, or 0 for any other name.</summary>
        Private Shared Function ShapeIndex(ByVal shapeName As String, ByVal prefix As String) As Integer
            ' StartsWith is case-sensitive here, so a prefix in other casing counts as a foreign
            ' name.
            If Not shapeName.StartsWith(prefix) Then Return 0
            Dim n As Integer
            ' A suffix that does not parse, such as an empty or lettered one, yields 0, which
            ' leaves the running maximum in the caller unchanged.
            If Integer.TryParse(shapeName.Substring(prefix.Length), n) Then Return n
            Return 0
        End Function

        ''' <summary>msoShapeRoundedRectangle (5).</summary>
        Private Shared Function RoundedRectangle() As MsoAutoShapeType
            Return CType(5, MsoAutoShapeType)
        End Function

        ''' <summary>A number circle showing number, in the number style of the active style.</summary>
        Private Shared Function AddNumber(ByVal oShapes As Excel.Shapes, ByVal number As Integer, ByVal left As Single, ByVal top As Single, ByVal size As Single) As Excel.Shape
            ' Equal width and height make the oval a circle of diameter size.
            Dim oShape As Excel.Shape = oShapes.AddShape(MsoAutoShapeType.msoShapeOval, left, top, size, size)
            ' The number in the name is what the next call's scan reads back to continue the
            ' sequence.
            oShape.Name = "VELBENO_COM_NUM_" & number
            FormatFill(oShape, My.Settings.StyleActiveCommentsNumberFillColor, My.Settings.StyleActiveCommentsNumberFillPattern)
            FormatLine(oShape, My.Settings.StyleActiveCommentsNumberLineColor, My.Settings.StyleActiveCommentsNumberLineWeight, My.Settings.StyleActiveCommentsNumberLineStyle)
            ' The circle shows the same number that ends its name.
            SetText(oShape, CStr(number), My.Settings.StyleActiveFontCommentsNumberFont, My.Settings.StyleActiveFontCommentsNumberColor)
            Return oShape
        End Function

        ''' <summary>A comment box (square or rounded corners by the style) with placeholder text.</summary>
        Private Shared Function AddCommentBox(ByVal oShapes As Excel.Shapes, ByVal index As Integer, ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single) As Excel.Shape
            ' StyleActiveCommentsRounded picks the corner style: rounded when True, square
            ' otherwise.
            Dim shapeType As MsoAutoShapeType = If(My.Settings.StyleActiveCommentsRounded, RoundedRectangle(), MsoAutoShapeType.msoShapeRectangle)
            Dim oShape As Excel.Shape = oShapes.AddShape(shapeType, left, top, width, height)
            oShape.Name = "VELBENO_COM_COM_" & index
            FormatFill(oShape, My.Settings.StyleActiveCommentsFillColor, My.Settings.StyleActiveCommentsFillPattern)
            FormatLine(oShape, My.Settings.StyleActiveCommentsLineColor, My.Settings.StyleActiveCommentsLineWeight, My.Settings.StyleActiveCommentsLineStyle)
            ' The box gets fixed placeholder text for the user to overwrite.
            SetText(oShape, "Comment", My.Settings.StyleActiveFontCommentsFont, My.Settings.StyleActiveFontCommentsColor)
            Return oShape
        End Function

        ''' <summary>Fill pattern as FrmChtComments draws it: 0 solid, 1 white, else hatched on white.</summary>
        Private Shared Sub FormatFill(ByVal oShape As Excel.Shape, ByVal color As System.Drawing.Color, ByVal pattern As Integer)
            With oShape.Fill
                ' Fill is switched on first, because AddComment turns it off for marking frames
                ' and a shape's default may differ.
                .Visible = MsoTriState.msoTrue
                Select Case pattern
                    Case 0
                        .Solid()
                        .ForeColor.RGB = RGB(color.R, color.G, color.B)
                    Case 1
                        .Solid()
                        ' Pattern 1 ignores the colour argument and always gives white.
                        .ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        ' Higher pattern values go through PatternTranslatorColumns, which maps
                        ' them to a pattern. The colour then draws the hatch over a white
                        ' background.
                        .Patterned(VELBENO_ChartsMiscNEW.VELBENO_ChartFormats.PatternTranslatorColumns(pattern))
                        .ForeColor.RGB = RGB(color.R, color.G, color.B)
                        .BackColor.RGB = RGB(255, 255, 255)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Draws a visible outline in the given colour. The weight is converted to Single, and the
        ''' integer style is mapped to a dash style by LinePatternTranslator.
        ''' </summary>
        Private Shared Sub FormatLine(ByVal oShape As Excel.Shape, ByVal color As System.Drawing.Color, ByVal weight As Double, ByVal style As Integer)
            With oShape.Line
                .Visible = MsoTriState.msoTrue
                ' RGB builds the Office colour integer from the components of the
                ' System.Drawing.Color.
                .ForeColor.RGB = RGB(color.R, color.G, color.B)
                .Weight = CSng(weight)
                .DashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(style)
            End With
        End Sub

        ''' <summary>Sets the shape's text in the given font and colour.</summary>
        Private Shared Sub SetText(ByVal oShape As Excel.Shape, ByVal text As String, ByVal font As System.Drawing.Font, ByVal color As System.Drawing.Color)
            ' TextFrame2 exposes the text as an Office TextRange2, whose Font takes a name, a size
            ' and tri-state flags.
            Dim textRange As Microsoft.Office.Core.TextRange2 = oShape.TextFrame2.TextRange
            textRange.Text = text
            With textRange.Font
                .Name = font.Name
                .Size = font.Size
                ' The Boolean font flags are turned into MsoTriState values, which this font
                ' object uses.
                .Bold = If(font.Bold, MsoTriState.msoTrue, MsoTriState.msoFalse)
                .Italic = If(font.Italic, MsoTriState.msoTrue, MsoTriState.msoFalse)
                ' The text colour is set through the font's Fill.ForeColor.
                .Fill.ForeColor.RGB = RGB(color.R, color.G, color.B)
            End With
        End Sub

    End Class

End Class
