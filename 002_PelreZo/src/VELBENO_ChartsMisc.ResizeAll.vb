' Resizes Excel chart objects to a requested width and height, where a value of zero keeps that
' dimension as it is. Resize_All first stops if the selected sheets are protected, then works
' either on the active chart or on every chart in a multi-shape selection. A chart only counts as
' valid when the name of its first embedded shape contains VELBENO_Language.PrefixCht. With
' several shapes selected, every chart is checked before any is resized. All COM references are
' released in the Finally block.
Imports System.Windows.Controls
Imports Microsoft.Office.Core
Imports ObroVik.MSO
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Resize
#Region " Resize "

        Public Shared Sub Resize_All(ByVal Width As Double, ByVal Height As Double)
            Dim EXC As Microsoft.Office.Interop.Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim O_Sel As Object = Nothing
            Dim Cht_Area As Excel.ChartArea = Nothing
            Dim C_Shapes As Excel.Shapes = Nothing
            Dim C_Shape As Excel.Shape = Nothing
            Dim Cht As Excel.Chart = Nothing
            Dim ChtObj As Excel.ChartObject = Nothing
            Dim Sel As Excel.ShapeRange = Nothing
            Dim Shp As Object = Nothing
            Dim I As Integer
            Dim Ct As Integer

            Try
                ' Protected sheets end the call silently, with no message and no log entry.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then Exit Sub

                O_Sel = EXC.Selection
                ' Count is read late-bound, so a selection object without that member throws here;
                ' Ct then stays 0 and the active-chart branch is taken.
                Try
                    Ct = O_Sel.Count
                Catch ex As Exception
                End Try

                If Ct <= 1 Then

                    ' With no active chart, Cht is Nothing, so the next line throws and the outer
                    ' handler logs the error.
                    Cht = EXC.ActiveChart
                    C_Shapes = Cht.Shapes
                    Cht_Area = Cht.ChartArea
                    ChtObj = Cht.Parent

                    Dim oErrFlyover As Boolean = False
                    Try
                        ' The first shape inside the chart acts as the marker; a chart with no
                        ' shapes makes Item(1) throw, which is handled the same way as a wrong
                        ' name.
                        C_Shape = C_Shapes.Item(1)
                        If C_Shape.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            oErrFlyover = True
                        End If
                    Catch ex As Exception
                        MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        oErrFlyover = True
                    End Try
                    If oErrFlyover = True Then Exit Sub


                    If C_Shape.Name.Contains(VELBENO_Language.PrefixCht) = True Then
                        Dim P_Width As Double = Width
                        Dim P_Height As Double = Height

                        ' Zero means keep the current size, so Width 0 with Height 200 leaves the
                        ' width unchanged and sets only the height to 200.
                        If P_Width = 0 Then
                            ChtObj.Width = ChtObj.Width
                        Else
                            ChtObj.Width = P_Width
                        End If

                        If P_Height = 0 Then
                            ChtObj.Height = ChtObj.Height
                        Else
                            ChtObj.Height = P_Height
                        End If

                    End If

                Else

                    ' More than one selected item means shapes are selected, so their ShapeRange
                    ' is walked with 1-based indexes.
                    Sel = O_Sel.ShapeRange
                    For I = 1 To Sel.Count

                        Shp = Sel.Item(I)
                        ' Shapes that are not charts are skipped in both passes.
                        If Shp.Type = MsoShapeType.msoChart Then
                            Cht = Shp.Chart
                            C_Shapes = Cht.Shapes

                            Dim oErrFlyover As Boolean = False
                            Try
                                C_Shape = C_Shapes.Item(1)
                                If C_Shape.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                                    MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                    oErrFlyover = True
                                End If
                            Catch ex As Exception
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                oErrFlyover = True
                            End Try

                            ' Exiting on the first invalid chart means no chart in the selection
                            ' is resized, because resizing happens only in the second loop.
                            If oErrFlyover = True Then Exit Sub

                        End If
                        ' Each shape is released per iteration, so later items do not pile up
                        ' references.
                        velbeno_com.Release(Shp)

                    Next

                    Dim P_Width As Double = Width
                    Dim P_Height As Double = Height
                    ' The second pass repeats the lookup and sizes Cht.Parent, the ChartObject
                    ' container, which holds the width and height on the sheet.
                    For I = 1 To Sel.Count

                        Shp = Sel.Item(I)
                        If Shp.Type = MsoShapeType.msoChart Then
                            Cht = Shp.Chart
                            Cht_Area = Cht.ChartArea
                            ChtObj = Cht.Parent

                            If P_Width = 0 Then
                                ChtObj.Width = ChtObj.Width
                            Else
                                ChtObj.Width = P_Width
                            End If

                            If P_Height = 0 Then
                                ChtObj.Height = ChtObj.Height
                            Else
                                ChtObj.Height = P_Height
                            End If

                        End If

                    Next

                End If

            Catch ex As Exception
                ' Failures are only logged, so the user sees no message for them.
                Log.Error(ex, "Error during size check.")
            Finally
                ' The Finally block also runs after each early Exit Sub, so the references are
                ' released on every path.
                velbeno_com.Release(Shp)
                velbeno_com.Release(Sel)
                velbeno_com.Release(Cht)
                velbeno_com.Release(ChtObj)
                velbeno_com.Release(C_Shape)
                velbeno_com.Release(C_Shapes)
                velbeno_com.Release(Cht_Area)
                velbeno_com.Release(O_Sel)
            End Try

        End Sub


#End Region


    End Class


End Class
