' Three shared routines act on the chart the user has selected in Excel, reached through the
' add-in's application object. Each one turns a chart area or plot area selection into its parent
' Chart and then reads the first shape drawn inside that chart. That shape's name must contain
' PrefixCht for the chart to count as one of the add-in's charts. The first routine passes that
' shape's alternative text to Select_All_Charts_SpecificScalingGroup, and it can also scan a
' selected shape range when no chart is active. The second moves and resizes the ChartObject onto
' a range the user picks, and the third reports the ChartObject's size; each releases the COM
' objects it acquired in its Finally block.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Imports PelreZo.ClassSettings
Imports PelreZo.VELBENO_Language
Imports PelreZo.VELBENO_Help
Imports PelreZo.VELBENO_VBA
Imports PelreZo.VELBENO_FileSystem
Imports PelreZo.VELBENO_WorkBook
Imports PelreZo.TimeStamp
Imports PelreZo.Language
Imports PelreZo.Settings
Imports PelreZo.VELBENO_COM
Imports PelreZo.VELBENO_PowerPoint
Imports PelreZo.VELBENO_CalculationSheet

Partial Public Class VELBENO_ChartsMisc


    Partial Public Class VELBENO_Resize

#Region "Charts"
        ''' <summary>
        ''' Two entry paths lead to the same tag check. With an active chart, the chart area or plot
        ''' area selection leads to one Chart. Without one, the selection is read as a shape range
        ''' and each chart shape in it is checked in turn. For example, alternative text "R3" calls
        ''' Select_All_Charts_SpecificScalingGroup("R3"), while "X1" or empty text calls nothing.
        ''' </summary>
        Public Shared Sub SelectSpecificScalingGroupFromSelectedChart()

            ' ----------------------------------------
            ' Use object for xlapp 
            Dim xlapp As Application = AddinModule.CurrentInstance.ExcelApp
            ' ----------------------------------------

            ' ______________________________________
            ' WORKBOOK OBJECT
            Dim XLBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
            ' ______________________________________

            ' ______________________________________
            ' SELECTION OBJECT
            Dim xlSelection As Object = Nothing
            ' ______________________________________

            Dim xlNames As Microsoft.Office.Interop.Excel.Names = Nothing

            ' ______________________
            ' CHART AREA / PLOT AREA
            Dim SelectedChartAreaObj As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            ' Only one of the two area variables is set on a given run, depending on what TypeName
            ' reports. Both are released in Finally, so the one left as Nothing is passed to
            ' Release as well.
            Dim SelectedChartAreaObj2 As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            ' ______________________

            ' ________________
            ' SHAPE OBJECT(S)
            Dim SelectedObjects As Microsoft.Office.Interop.Excel.Shapes = Nothing
            ' The Shapes collection belongs to the chart itself, not to the worksheet. Its first
            ' item is the shape whose name and alternative text identify the chart and its group.
            Dim SelectedObjects2 As Microsoft.Office.Interop.Excel.Shape = Nothing
            ' ________________

            ' ____________
            ' CHART OBJECT
            Dim SelectedChartObj As Microsoft.Office.Interop.Excel.Chart = Nothing
            ' ____________

            ' _________________
            ' CHARTOBJECT OBJECT
            Dim SelectedChartObject As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            ' _________________

            ' __________________
            ' SHAPERANGE OBJECT(S)
            Dim SelectedShapeRange As Microsoft.Office.Interop.Excel.ShapeRange = Nothing
            ' __________________

            Dim xlRangeObject As Object
            ' The variable is late bound as Object, so .Type and .Chart below are resolved at run
            ' time against whatever item the shape range returns.
            xlRangeObject = Nothing

            ' The flag is set when the selection has no usable ShapeRange, for example when cells
            ' are selected, so the method can leave before looping.
            Dim SkipShapeRange As Boolean
            SkipShapeRange = False

            Try

                ' With no workbook open, XLBook is Nothing and reading Names throws. That error
                ' ends in the outer Catch, which only logs it.
                XLBook = xlapp.ActiveWorkbook
                xlNames = XLBook.Names

                xlSelection = xlapp.Selection

                ' ActiveChart is set while the user works inside a chart. In that state a
                ' selection such as a series or an axis matches neither area type, so nothing
                ' happens.
                If Not xlapp.ActiveChart Is Nothing Then

                    ' TypeName returns the COM class name of the late-bound selection, which is
                    ' why plain string comparison is enough here.
                    If TypeName(xlSelection) = "ChartArea" Or TypeName(xlSelection) = "PlotArea" Then


                        If TypeName(xlSelection) = "ChartArea" Then
                            SelectedChartAreaObj2 = xlSelection
                            SelectedChartObj = SelectedChartAreaObj2.Parent
                        Else
                            SelectedChartAreaObj = xlSelection
                            SelectedChartObj = SelectedChartAreaObj.Parent
                        End If

                        ' An embedded chart with no drawn shapes has an empty collection, so
                        ' Item(1) below throws. The empty Catch turns that into a silent no-op.
                        SelectedObjects = SelectedChartObj.Shapes

                        Try

                            SelectedObjects2 = SelectedObjects.Item(1)

                            ' Only charts whose first inner shape name contains PrefixCht are
                            ' treated as the add-in's charts. Any other chart is ignored without a
                            ' message.
                            If SelectedObjects2.Name.Contains(PrefixCht) Then

                                ' Every branch passes the same text, so the Case list only acts as
                                ' a filter. Only the exact codes R1–R9 and F1–F9 reach the group
                                ' selection, and the comparison is case-sensitive, so "r1" is
                                ' skipped.
                                Select Case SelectedObjects2.AlternativeText
                                    Case "R1"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R2"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R3"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R4"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R5"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R6"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R7"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R8"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "R9"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F1"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F2"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F3"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F4"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F5"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F6"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F7"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F8"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                    Case "F9"
                                        Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                End Select

                            End If

                        Catch ex As Exception

                        End Try

                    End If
                Else

                    ' With no active chart, the selection may be one or more shapes on the sheet.
                    ' Reading ShapeRange on a selection that lacks it throws, which sets the skip
                    ' flag.
                    Try

                        SelectedShapeRange = xlSelection.ShapeRange

                    Catch notashaperange_Error As Exception
                        SkipShapeRange = True
                    End Try

                    If SkipShapeRange = True Then
                        ' Exit Sub inside the Try still runs the Finally block, so the selection
                        ' and workbook references are released on this path too.
                        Exit Sub
                    End If


                    Dim GroupItemCounter As Integer

                    ' ShapeRange items are 1-based, so the loop runs from 1 through Count
                    ' inclusive. A range of three shapes visits items 1, 2 and 3.
                    For GroupItemCounter = 1 To SelectedShapeRange.Count

                        ' A failure to fetch one item is swallowed, so the loop continues with the
                        ' remaining shapes.
                        Try

                            xlRangeObject = SelectedShapeRange.Item(GroupItemCounter)

                        Catch Error12 As Exception
                        End Try


                        Try

                            ' Only shapes of type msoChart are examined. Pictures, text boxes and
                            ' other shapes in the selection are passed over.
                            If xlRangeObject.Type = MsoShapeType.msoChart Then

                                SelectedChartObj = xlRangeObject.Chart
                                SelectedObjects = SelectedChartObj.Shapes

                                ' This is the same first-shape tag check as the active-chart path,
                                ' applied once per chart. Selecting two tagged charts, such as
                                ' "R1" and "F2", therefore triggers two separate group selections.
                                Try

                                    SelectedObjects2 = SelectedObjects.Item(1)

                                    If SelectedObjects2.Name.Contains(PrefixCht) Then

                                        Select Case SelectedObjects2.AlternativeText
                                            Case "R1"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R2"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R3"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R4"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R5"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R6"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R7"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R8"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "R9"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F1"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F2"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F3"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F4"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F5"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F6"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F7"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F8"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                            Case "F9"
                                                Select_All_Charts_SpecificScalingGroup(SelectedObjects2.AlternativeText)
                                        End Select

                                    End If

                                Catch ex As Exception

                                End Try

                            End If


                        Catch ex As Exception

                        End Try

                        ' References are released on every pass so they do not build up across
                        ' iterations. Finally releases the same variables again with whatever
                        ' values they hold at the end.
                        VELBENO_COM.Release(xlRangeObject)

                        VELBENO_COM.Release(SelectedObjects2)
                        VELBENO_COM.Release(SelectedObjects)

                        VELBENO_COM.Release(SelectedChartObj)
                        VELBENO_COM.Release(SelectedChartObject)


                    Next


                End If


                Exit Sub

            Catch ex As Exception
                ' Any unexpected COM failure is logged here and not rethrown, so the caller never
                ' sees an exception from this routine.
                Log.Error(ex, "Error during CheckChart function execution.")
            Finally
                ' Inner objects are released before the selection and the workbook that contain
                ' them.
                VELBENO_COM.Release(SelectedShapeRange)
                VELBENO_COM.Release(xlRangeObject)

                VELBENO_COM.Release(SelectedChartObject)
                VELBENO_COM.Release(SelectedChartObj)
                VELBENO_COM.Release(SelectedObjects2)
                VELBENO_COM.Release(SelectedObjects)

                VELBENO_COM.Release(SelectedChartAreaObj2)
                VELBENO_COM.Release(SelectedChartAreaObj)

                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlSelection)
                VELBENO_COM.Release(XLBook)
            End Try

        End Sub

        ''' <summary>
        ''' The routine sets the Height, Width, Top and Left of the selected chart's ChartObject to
        ''' those of a range the user picks. The chart is moved and resized in place, not
        ''' duplicated.
        ''' </summary>
        Public Shared Sub CopyChartToRange()

            ' ----------------------------------------
            ' Use object for xlapp 
            Dim xlapp As Application = AddinModule.CurrentInstance.ExcelApp
            ' ----------------------------------------

            ' ______________________________________
            ' SELECTION OBJECT
            Dim xlSelection As Object = Nothing
            ' ______________________________________

            ' ______________________
            ' CHART AREA / PLOT AREA
            Dim SelectedChartAreaObj As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            Dim SelectedChartAreaObj2 As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            ' ______________________

            ' ________________
            ' SHAPE OBJECT(S)
            Dim SelectedObjects As Microsoft.Office.Interop.Excel.Shapes = Nothing
            Dim SelectedObjects2 As Microsoft.Office.Interop.Excel.Shape = Nothing
            ' ________________

            ' ____________
            ' CHART OBJECT
            Dim SelectedChartObj As Microsoft.Office.Interop.Excel.Chart = Nothing
            ' ____________

            ' _________________
            ' CHARTOBJECT OBJECT
            Dim SelectedChartObject As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            ' _________________

            ' _________________
            ' INPUT RANGE OBJECT
            Dim InputBoxObj As Microsoft.Office.Interop.Excel.Range = Nothing
            ' _________________

            Try

                ' If CheckIfSelectedSheetsAreProtected reports True, the routine stops before it
                ' reads the selection or changes anything.
                If CheckIfSelectedSheetsAreProtected() = True Then
                    Exit Sub
                End If

                ' Screen updating is switched on before the InputBox so the sheet repaints while
                ' the user clicks a destination range.
                xlapp.ScreenUpdating = True

                xlSelection = xlapp.Selection


                ' A selection other than a chart area or plot area ends the routine silently,
                ' without a message.
                If TypeName(xlSelection) = "ChartArea" Or TypeName(xlSelection) = "PlotArea" Then


                    If TypeName(xlSelection) = "ChartArea" Then
                        SelectedChartAreaObj2 = xlSelection
                        SelectedChartObj = SelectedChartAreaObj2.Parent
                    Else
                        SelectedChartAreaObj = xlSelection
                        SelectedChartObj = SelectedChartAreaObj.Parent
                    End If

                    SelectedObjects = SelectedChartObj.Shapes

                    ' For a chart embedded in a worksheet, the Chart's Parent is the ChartObject,
                    ' which owns the position and size changed below. If the Parent is of another
                    ' type, this typed assignment throws and the error is only logged.
                    SelectedChartObject = SelectedChartObj.Parent

                    Dim GoOut As Boolean
                    GoOut = False

                    ' An empty shapes collection and a first shape without PrefixCht lead to the
                    ' same information message, and both then exit.
                    Try

                        SelectedObjects2 = SelectedObjects.Item(1)

                        If Not SelectedObjects2.Name.Contains(PrefixCht) Then

                            MsgBox(MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
                            GoOut = True

                        End If

                    Catch ex As Exception
                        MsgBox(MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
                        GoOut = True
                    End Try

                    If GoOut = True Then

                        Exit Sub

                    End If

                    Dim SelectedChartObjectText As String
                    ' The shape name is split by position. FirstHashSign is the 0-based index of
                    ' "#", and SecondUnderscorePos is the 0-based index of the second "_". For
                    ' "A_B_12#X" these are 6 and 3.
                    SelectedChartObjectText = SelectedObjects2.Name

                    Dim FirstHashSign As Integer
                    FirstHashSign = SelectedChartObjectText.IndexOf("#")

                    Dim SecondUnderscorePos As Integer
                    SecondUnderscorePos = SelectedChartObjectText.IndexOf("_", SelectedChartObjectText.IndexOf("_") + 1)


                    Dim Countertest As String
                    ' Mid is 1-based, so a start of SecondUnderscorePos + 2 is the first character
                    ' after the second underscore. In the "A_B_12#X" example that is Mid(text, 5,
                    ' 2) = "12". A name with no "#" gives a negative length, Mid throws, and the
                    ' chart is not moved.
                    Countertest = Mid(SelectedChartObjectText, SecondUnderscorePos + 2, FirstHashSign - SecondUnderscorePos - 1)

                    Dim SelectChartObjectTextReplaced As String
                    ' The text before "#" (for example "A_B_12") has every PrefixCht occurrence
                    ' replaced with Prefix, starting at position 1 with no limit on the count.
                    SelectChartObjectTextReplaced = Replace(Left(SelectedChartObjectText, FirstHashSign), PrefixCht, Prefix, 1, -1)

                    Dim InputBoxError As Boolean = False
                    Try

                        ' With Type 8, InputBox returns a Range. If the user cancels, it returns
                        ' False, and assigning that to the Range variable throws. The Catch then
                        ' sees InputBoxObj as Nothing and flags the exit.
                        InputBoxObj = xlapp.InputBox(Prompt:=MsgCopyChartToRangeDest, Title:=MsgBoxTITLE, Type:=8)

                    Catch ex As Exception

                        If InputBoxObj Is Nothing Then

                            InputBoxError = True

                        End If

                    End Try

                    If InputBoxError = True Then

                        Exit Sub

                    End If

                    ' Range Height, Width, Top and Left are in points relative to the sheet, the
                    ' same units the ChartObject uses. Picking B2:D5 therefore places the chart's
                    ' top-left corner at B2 and makes it span the three columns and four rows.
                    SelectedChartObject.Height = InputBoxObj.Height
                    SelectedChartObject.Width = InputBoxObj.Width
                    SelectedChartObject.Top = InputBoxObj.Top
                    SelectedChartObject.Left = InputBoxObj.Left

                End If

            Catch ex As Exception
                ' Failures from the name parsing, the cast or the resize all end here and are only
                ' logged.
                Log.Error(ex, "Error during copying chart to range.")
            Finally

                ' Only the objects this routine acquired are released; the shared application
                ' object is not.
                VELBENO_COM.Release(InputBoxObj)

                VELBENO_COM.Release(SelectedChartObject)
                VELBENO_COM.Release(SelectedChartObj)
                VELBENO_COM.Release(SelectedObjects2)
                VELBENO_COM.Release(SelectedObjects)
                VELBENO_COM.Release(SelectedChartAreaObj2)
                VELBENO_COM.Release(SelectedChartAreaObj)
                VELBENO_COM.Release(xlSelection)
            End Try

        End Sub

        ''' <summary>
        ''' The routine shows the selected add-in chart's ChartObject width and height as Excel
        ''' reports them, in points. Charts without the prefix get the same information message as
        ''' charts with no inner shapes.
        ''' </summary>
        Public Shared Sub CheckSize()


            ' ----------------------------------------
            ' Use object for xlapp 
            Dim xlapp As Application = AddinModule.CurrentInstance.ExcelApp
            ' ----------------------------------------

            ' ______________________________________
            ' SELECTION OBJECT
            Dim xlSelection As Object = Nothing
            ' ______________________________________

            ' ______________________
            ' CHART AREA / PLOT AREA
            Dim SelectedChartAreaObj As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            Dim SelectedChartAreaObj2 As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            ' ______________________

            ' ________________
            ' SHAPE OBJECT(S)
            Dim SelectedObjects As Microsoft.Office.Interop.Excel.Shapes = Nothing
            Dim SelectedObjects2 As Microsoft.Office.Interop.Excel.Shape = Nothing
            ' ________________

            ' ____________
            ' CHART OBJECT
            Dim SelectedChartObj As Microsoft.Office.Interop.Excel.Chart = Nothing
            ' ____________

            ' _________________
            ' CHARTOBJECT OBJECT
            Dim SelectedChartObject As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            ' _________________

            Try

                ' The protection check runs first, so nothing is read from a protected selection.
                If CheckIfSelectedSheetsAreProtected() = True Then
                    Exit Sub
                End If

                Dim GoOut As Boolean
                GoOut = False

                ' A selection other than a chart area or plot area falls through without any
                ' message.
                xlSelection = xlapp.Selection

                If TypeName(xlSelection) = "ChartArea" Or TypeName(xlSelection) = "PlotArea" Then


                    If TypeName(xlSelection) = "ChartArea" Then
                        SelectedChartAreaObj2 = xlSelection
                        SelectedChartObj = SelectedChartAreaObj2.Parent
                    Else
                        SelectedChartAreaObj = xlSelection
                        SelectedChartObj = SelectedChartAreaObj.Parent
                    End If

                    SelectedObjects = SelectedChartObj.Shapes

                    ' Size is read from the ChartObject, not from the Chart, because the container
                    ' holds the width and height on the sheet.
                    SelectedChartObject = SelectedChartObj.Parent

                    Try

                        ' Only a failure to fetch the first shape is caught here. The prefix test
                        ' follows outside this Try.
                        SelectedObjects2 = SelectedObjects.Item(1)

                    Catch ex As Exception
                        MsgBox(MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)
                        GoOut = True
                    End Try

                    If GoOut = True Then
                        Exit Sub
                    End If

                    If SelectedObjects2.Name.Contains(PrefixCht) Then

                        ' The numbers are concatenated with default formatting. A 360 by 216 chart
                        ' shows the width and height labels followed by 360 and 216 on separate
                        ' lines.
                        MsgBox(MsgSelectedChartSize & vbNewLine & MsgWidth & " " & SelectedChartObject.Width & vbNewLine & MsgHeight & " " & SelectedChartObject.Height, MsgBoxStyle.Information, MsgBoxTITLE)

                    Else

                        MsgBox(MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, MsgBoxTITLE)

                    End If


                End If

            Catch ex As Exception
                ' Errors are logged and not rethrown, so the user sees no message when an
                ' unexpected COM call fails.
                Log.Error(ex, "Error during size check.")
            Finally

                ' Release runs for every variable, including any still Nothing when the routine
                ' exited early.
                VELBENO_COM.Release(SelectedChartObject)
                VELBENO_COM.Release(SelectedChartObj)
                VELBENO_COM.Release(SelectedObjects2)
                VELBENO_COM.Release(SelectedObjects)
                VELBENO_COM.Release(SelectedChartAreaObj2)
                VELBENO_COM.Release(SelectedChartAreaObj)
                VELBENO_COM.Release(xlSelection)

            End Try

        End Sub

#End Region

    End Class

End Class
