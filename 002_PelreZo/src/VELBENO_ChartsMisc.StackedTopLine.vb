' Toggles one of four on/off switch cells behind a stacked chart's top-line overlay: the line, the
' left marker, the right marker and the label. When the selection is a chart area or plot area,
' the routine reads the name of the chart's first shape and derives a workbook name prefix from
' it. It then looks up the workbook name for the requested switch and writes 1 or 0 into the cell
' that name refers to. Every COM object obtained along the way is handed to VELBENO_COM.Release in
' the Finally block, and failures are logged rather than raised to the caller.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System

Imports System.Runtime.InteropServices

Imports System.Runtime.InteropServices.Marshal

Partial Public Class VELBENO_ChartsMisc
#Region "Charts Labeling"
    Partial Public Class VELBENO_Labels
        ''' <summary>
        ''' ActionString must be one of the eight literal codes in the Select Case; any other value
        ''' matches no case and nothing is written.
        ''' </summary>
        Public Shared Sub StackedTopLineShowHideLeftRight(ByVal ActionString As String)
            Dim XLApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim Sel As Object = Nothing
            Dim Wbk As Excel.Workbook = Nothing
            Dim Nams As Excel.Names = Nothing
            Dim TopLine As Excel.Name = Nothing
            Dim PltAr As Excel.PlotArea = Nothing
            Dim ChtAr As Excel.ChartArea = Nothing
            Dim XLShapes As Excel.Shapes = Nothing
            Dim LblShape As Excel.Shape = Nothing
            Dim XLChart As Excel.Chart = Nothing
            Dim TempRng As Excel.Range = Nothing
            Try
                Sel = XLApp.Selection
                Wbk = XLApp.ActiveWorkbook
                Nams = Wbk.Names
                ' Any other selection type skips the whole body, so the method returns without
                ' changing anything.
                If TypeName(Sel) = "ChartArea" Or
                   TypeName(Sel) = "PlotArea" Then
                    If TypeName(Sel) = "ChartArea" Then
                        ChtAr = Sel
                        ' Both selection kinds have the chart as their Parent, so either branch
                        ' reaches the same chart object.
                        XLChart = ChtAr.Parent
                    Else
                        PltAr = Sel
                        XLChart = PltAr.Parent
                    End If
                    XLShapes = XLChart.Shapes
                    If Not XLShapes.Item(1) Is Nothing Then
                        LblShape = XLShapes.Item(1)
                        Dim Tst As String = LblShape.Name
                        ' SyInd is the zero-based index of the second underscore; for a name such
                        ' as "X_Y_12#L" it is 3, and SyNmInd below is 6.
                        Dim SyInd As Integer = LblShape.Name.IndexOf("_", LblShape.Name.IndexOf("_") + 1)
                        Dim SyNmInd As Integer = LblShape.Name.IndexOf("#")
                        ' Mid is one-based, so start SyInd + 2 (5) is the character just after the
                        ' second underscore, and length 6 - 3 - 1 = 2 gives "12".
                        Dim SerieNum As String = Mid(LblShape.Name, SyInd + 2, SyNmInd - SyInd - 1)
                        ' Left takes SyNmInd + 2 characters, which ends one past the '#', so Right
                        ' returns that single character, "L" in the example.
                        Dim WhichCorner As String = Right(Left(LblShape.Name, SyNmInd + 2), 1)
                        ' Sy is everything before '#' with each PrefixCht occurrence replaced by
                        ' Prefix; it must match the prefix of the workbook's switch names, or
                        ' Nams.Item fails and the Catch logs it.
                        Dim Sy As String = Replace(Left(LblShape.Name, SyNmInd), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1)
                        Dim MyNamName As String = ""
                        Select Case ActionString
                            ' Each SHOW case writes 1 and each HIDE case writes 0 to the cell
                            ' behind the matching switch name.
                            Case "LINE_SHOW"
                                MyNamName = Sy & "_TOP100LINESWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 1
                            Case "LINE_HIDE"
                                MyNamName = Sy & "_TOP100LINESWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 0
                            Case "MARKER_LEFT_SHOW"
                                MyNamName = Sy & "_TOP100LEFTPOSSWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 1
                            Case "MARKER_LEFT_HIDE"
                                MyNamName = Sy & "_TOP100LEFTPOSSWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 0
                            Case "MARKER_RIGHT_SHOW"
                                MyNamName = Sy & "_TOP100RIGHTPOSSWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 1
                            Case "MARKER_RIGHT_HIDE"
                                MyNamName = Sy & "_TOP100RIGHTPOSSWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 0
                            Case "LABEL_SHOW"
                                MyNamName = Sy & "_TOP100LABELSWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 1
                            Case "LABEL_HIDE"
                                MyNamName = Sy & "_TOP100LABELSWITCH"
                                TopLine = Nams.Item(MyNamName)
                                TempRng = TopLine.RefersToRange
                                TempRng.Value = 0
                        End Select
                        ' Setting each variable to Nothing after release keeps the Finally block
                        ' from passing the same reference to Release again.
                        VELBENO_COM.Release(TempRng)
                        TempRng = Nothing
                        VELBENO_COM.Release(TopLine)
                        TopLine = Nothing
                    End If
                End If
            Catch ex As System.Exception
                ' The cell is written only as the last step of a case, so an exception from
                ' parsing or lookup leaves the switch unchanged.
                Log.Error(ex, "Error during data label format change.")
            Finally
                ' Objects are released child first, ending with the workbook and the selection
                ' they were reached from.
                VELBENO_COM.Release(TempRng)
                VELBENO_COM.Release(XLChart)
                VELBENO_COM.Release(LblShape)
                VELBENO_COM.Release(XLShapes)
                VELBENO_COM.Release(ChtAr)
                VELBENO_COM.Release(PltAr)
                VELBENO_COM.Release(TopLine)
                VELBENO_COM.Release(Nams)
                VELBENO_COM.Release(Wbk)
                VELBENO_COM.Release(Sel)
            End Try
        End Sub
    End Class
#End Region

End Class
