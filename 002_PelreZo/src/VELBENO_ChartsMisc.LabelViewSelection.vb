' Writes a data-label on/off value into a workbook cell whose defined name is worked out from the
' chart that is currently selected. When the Excel selection is a chart area or plot area, the
' code reads the name of that chart's first embedded shape. From that name it parses a chart type
' and a name prefix, then combines them with the Series argument, or for line charts the series
' name chosen in a combo box, to build a switch name. The Switch value is written to the range
' behind that name, errors are logged, and every COM reference obtained is released in the Finally
' block.
Imports System.Linq
Imports ObroVik.MSO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Runtime.InteropServices

Partial Public Class VELBENO_ChartsMisc

#Region "Label Section"

    Partial Public Class VELBENO_Labels

        ''' <summary>
        ''' Series picks the front or back switch, or a stacked slot from 1 to 8; Switch is the
        ''' value written; SeriesNameFromCbx is read only for LINE and STEP charts.
        ''' </summary>
        Public Shared Sub ViewSelection(Series As Integer, [Switch] As Integer, Optional SeriesNameFromCbx As String = "")

            Dim XlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim xlBook As Excel.Workbook = Nothing
            Dim xlNames As Excel.Names = Nothing
            Dim xlDataSetOApp As Excel.Name = Nothing
            Dim xlRange As Excel.Range = Nothing
            Dim Selection As Object = Nothing
            Dim xlPlotArea As Excel.PlotArea = Nothing
            Dim xlchartarea As Excel.ChartArea = Nothing
            Dim xlShapes As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            Dim xlChartObject As Excel.Chart = Nothing
            Try

                xlBook = XlApp.ActiveWorkbook
                xlNames = xlBook.Names

                Selection = XlApp.Selection

                ' Any other kind of selection skips all work and goes straight to the Finally
                ' cleanup.
                If TypeName(Selection) = "ChartArea" Or TypeName(Selection) = "PlotArea" Then

                    If TypeName(Selection) = "ChartArea" Then
                        xlchartarea = Selection
                        ' The parent of the chart area or plot area is the Chart itself, whose
                        ' Shapes collection holds the shapes embedded in that chart.
                        xlChartObject = xlchartarea.Parent
                    Else
                        xlPlotArea = Selection
                        xlChartObject = xlPlotArea.Parent
                    End If

                    xlShapes = xlChartObject.Shapes

                    If xlShapes.Item(1) Is Nothing = False Then
                        xlShape = xlShapes.Item(1)

                        Dim nampre = xlShape.Name

                        ' The name is split at the second "_" and at "#". For example, with
                        ' "AB_CD_COLUMN#2" the second underscore is at 5 and "#" is at 12, so the
                        ' length is 12-5-1=6. Mid(name, 7, 6) then gives "COLUMN", and Left(name,
                        ' 12) gives the prefix "AB_CD_COLUMN".
                        Dim startpoint As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                        Dim endpoint As Integer = xlShape.Name.IndexOf("#")

                        Dim charstodescribe As Integer = endpoint - startpoint - 1

                        Dim type As String = Mid(xlShape.Name, startpoint + 2, charstodescribe)
                        Dim seriesChar = Right(Left(xlShape.Name, endpoint + 2), 1)
                        ' Every occurrence of PrefixCht in the part before "#" is replaced by
                        ' Prefix, which turns the shape's prefix into the prefix used by the
                        ' workbook names.
                        Dim namePrefix As String = Replace(Left(xlShape.Name, endpoint), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1)

                        ' If the type matches no case, SwitchName stays empty, and the Names
                        ' lookup below then ends in the Catch block.
                        Dim SwitchName As String = ""

                        Select Case type
                            Case "COLUMN", "BAR", "FOOTHOR", "FOOTVER", "TORNADO"
                                If Series = 1 Then
                                    SwitchName = namePrefix & "_LAB_FRONT_SWITCH"
                                Else
                                    SwitchName = namePrefix & "_LAB_BACK_SWITCH"
                                End If
                            Case "LINE", "STEP"
                                Dim SelectedSeriename As Integer

                                Dim Series1 As New Dictionary(Of Integer, String) From {
                            {1, VELBENO_Language.TPSeriesLineName1},
                            {2, VELBENO_Language.TPSeriesLineName2},
                            {3, VELBENO_Language.TPSeriesLineName3},
                            {4, VELBENO_Language.TPSeriesLineName4},
                            {5, VELBENO_Language.TPSeriesLineName5},
                            {6, VELBENO_Language.TPSeriesLineName6}
                        }

                                ' FirstOrDefault returns a default pair with Key 0 when no entry
                                ' matches. Combo text equal to TPSeriesLineName3 yields
                                ' "_LAB_DATA_3_SWITCH", while unmatched or empty text yields
                                ' "_LAB_DATA_0_SWITCH".
                                SelectedSeriename = Series1.FirstOrDefault(Function(pair) pair.Value = SeriesNameFromCbx).Key
                                SwitchName = namePrefix & "_LAB_DATA_" & SelectedSeriename & "_SWITCH"

                            ' These variance types ignore Series and always target the front
                            ' switch.
                            Case "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO"
                                SwitchName = namePrefix & "_LAB_FRONT_SWITCH"
                            Case "VARIANCEAREAINPUT"
                                If Series = 1 Then
                                    SwitchName = namePrefix & "_LAB_FRONT_SWITCH"
                                Else
                                    SwitchName = namePrefix & "_LAB_BACK_SWITCH"
                                End If
                            Case "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                                SwitchName = namePrefix & "_LAB_FRONT_SWITCH"
                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                ' Series values outside 1 to 8 leave SwitchName empty.
                                Select Case Series
                                    Case 1
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH1"
                                    Case 2
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH2"
                                    Case 3
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH3"
                                    Case 4
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH4"
                                    Case 5
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH5"
                                    Case 6
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH6"
                                    Case 7
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH7"
                                    Case 8
                                        SwitchName = namePrefix & "_DATA_LAB_SWITCH8"
                                End Select
                        End Select

                        ' Missing.Value fills the optional COM parameters, so the name is looked
                        ' up by its text alone.
                        xlDataSetOApp = xlNames.Item(SwitchName, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
                        xlRange = xlDataSetOApp.RefersToRange
                        xlRange.Value(System.Reflection.Missing.Value) = [Switch]

                    End If

                End If

            Catch ex As Exception
                ' Every exception, including a failed name lookup, is logged and swallowed, so the
                ' caller gets no sign of failure.
                Log.[Error](ex, "Error during data label switch change.")
            Finally
                ' Screen updating is turned back on at every exit, whether or not an error
                ' occurred.
                XlApp.ScreenUpdating = True

                ' Each COM reference obtained above is released here; those that were never
                ' assigned are still Nothing at this point.
                VELBENO_COM.Release(xlChartObject)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)

                VELBENO_COM.Release(xlchartarea)
                VELBENO_COM.Release(xlPlotArea)

                VELBENO_COM.Release(Selection)

                VELBENO_COM.Release(xlRange)
                VELBENO_COM.Release(xlDataSetOApp)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlBook)
            End Try


        End Sub

    End Class

#End Region


End Class
