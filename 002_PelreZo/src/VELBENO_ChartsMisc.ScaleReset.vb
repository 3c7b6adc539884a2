' Resets the scale of one or more selected charts. For each chart it clears the two worksheet
' cells that hold user-entered minimum and maximum limits, sets the matching primary axis back to
' automatic units and limits, and then deletes that axis. Which cells belong to a chart is worked
' out from the name of the first shape inside it: the text before "#" gives a workbook-name
' prefix, and the text between the second "_" and "#" gives the chart type. An active chart is
' handled directly. Otherwise every shape in the selection is checked in one pass and reset in a
' second, so a mixed selection is turned away before anything changes. Errors are logged rather
' than shown.
Imports Microsoft.Office.Interop
Imports NLog

Partial Public Class VELBENO_ChartsMisc

#Region " Scale "

    Partial Public Class VELBENO_Scale

        ''' <summary>
        ''' When Unify is True every information message box is suppressed, so rejections end
        ''' silently; the cells and axes are changed in the same way either way.
        ''' </summary>
        Public Shared Sub Reset(Optional ByVal Unify As Boolean = False)

            Dim Objt As Object
            Dim oBJTExcel As Excel.Application
            Dim aWB As Excel.Workbook
            Dim aNames As Excel.Names
            Dim aName As Excel.Name
            Dim aCatName As Excel.Name
            Dim objtPA As Excel.PlotArea
            Dim objtCA As Excel.ChartArea
            Dim objtSHS As Excel.Shapes
            Dim objtSH As Excel.Shape
            Dim objtChart As Excel.Chart
            Dim objtaxis As Excel.Axis
            Dim i As Integer, j As Integer
            Dim t1Pos As Integer, chartType As String, suffix As String
            Dim Rng1 As Excel.Range, Rng2 As Excel.Range
            Dim objtChartObj As Excel.ChartObject
            Dim objtShpRng As Excel.ShapeRange
            Dim objtShape As Object

            Try

                ' Returns before any Excel object is read when the selected sheets are reported as
                ' protected.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected = True Then
                    Exit Sub
                End If
                oBJTExcel = AddinModule.CurrentInstance.ExcelApp
                oBJTExcel.ScreenUpdating = True
                aWB = oBJTExcel.ActiveWorkbook
                aNames = aWB.Names
                ' The selection is held late-bound as Object because it may be a chart area, a
                ' plot area or a set of shapes, and its type picks the branch below.
                Objt = oBJTExcel.Selection

                ' An active chart means the user is working inside one chart; there only a
                ' selected chart area or plot area is accepted, and the chart is reached through
                ' its Parent.
                If Not oBJTExcel.ActiveChart Is Nothing Then
                    If TypeName(Objt) = "ChartArea" Or TypeName(Objt) = "PlotArea" Then
                        If TypeName(Objt) = "ChartArea" Then
                            objtCA = Objt
                            objtChart = objtCA.Parent
                        Else
                            objtPA = Objt
                            objtChart = objtPA.Parent
                        End If
                        objtSHS = objtChart.Shapes()
                        Dim Stop1 As Boolean = False
                        Try
                            ' Item(1) throws when the chart holds no shapes. The Catch treats that
                            ' like a first shape whose name lacks PrefixCht, since either way the
                            ' chart cannot be mapped to its cells.
                            objtSH = objtSHS.Item(1)
                            If Not objtSH.Name.Contains(VELBENO_Language.PrefixCht) Then
                                If Unify = False Then
                                    MsgBox(
                                        VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts,
                                        MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                End If
                                Stop1 = True
                            End If
                        Catch ex As Exception
                            If Unify = False Then
                                MsgBox(
                                    VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts,
                                    MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            End If
                            Stop1 = True
                        End Try
                        If Stop1 = True Then
                            Exit Sub
                        End If
                        ' Worked example with the name "AB_CD_COLUMN#3": "#" is at index 13 and
                        ' the second "_" at index 6, so the length is 13 - 6 - 1 = 6. Mid, which
                        ' counts from 1, then starts at 8 and gives "COLUMN". A name without "#"
                        ' gives a negative length, which Mid rejects with an exception that ends
                        ' up logged.
                        suffix = objtSH.Name
                        t1Pos = objtSH.Name.IndexOf("#")
                        Dim t2Pos As Integer = objtSH.Name.IndexOf("_", objtSH.Name.IndexOf("_") + 1)
                        Dim t3Pos As Integer = t1Pos - t2Pos - 1
                        chartType = Mid(objtSH.Name, t2Pos + 2, t3Pos)
                        ' The prefix is the name up to "#", with each occurrence of PrefixCht
                        ' swapped for Prefix. Appending the fixed suffixes gives the workbook
                        ' names of the limit cells.
                        Dim prefix As String = Replace(Left(objtSH.Name, t1Pos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                        Dim minName As String = prefix & "_" & "DATA_SCALE_MIN_EDIT"
                        Dim maxName As String = prefix & "_" & "DATA_SCALE_MAX_EDIT"
                        ' Item throws if either name is missing from the workbook. The outer Catch
                        ' then only logs it, and neither cell nor axis is changed.
                        aName = aNames.Item(minName)
                        aCatName = aNames.Item(maxName)
                        Rng1 = aName.RefersToRange
                        Rng2 = aCatName.RefersToRange
                        ' Clearing both cells removes the stored manual limits, so whatever reads
                        ' those cells no longer has a minimum or maximum to apply.
                        Rng1.ClearContents()
                        Rng2.ClearContents()
                        ' The chart type decides which axis carries the scale. Types not listed
                        ' fall through with only their cells cleared.
                        Select Case chartType
                            Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL",
                                 "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR",
                                 "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                ' The axis is switched on first so that Axes can return it. After
                                ' its four scale flags are set back to automatic it is deleted, so
                                ' the chart ends without that primary axis shown.
                                If objtChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then
                                    objtChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                End If
                                objtaxis = objtChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                                objtaxis.MinorUnitIsAuto = True
                                objtaxis.MajorUnitIsAuto = True
                                objtaxis.MinimumScaleIsAuto = True
                                objtaxis.MaximumScaleIsAuto = True
                                objtaxis.Delete()
                            ' This type keeps its scale on the primary category axis rather than
                            ' the value axis, so that axis is reset and deleted instead.
                            Case "VARIANCEVERREL"
                                If objtChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then
                                    objtChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                End If
                                objtaxis = objtChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                objtaxis.MinorUnitIsAuto = True
                                objtaxis.MajorUnitIsAuto = True
                                objtaxis.MinimumScaleIsAuto = True
                                objtaxis.MaximumScaleIsAuto = True
                                objtaxis.Delete()
                            Case Else
                        End Select
                    Else
                        ' Something other than the chart area or plot area is selected inside the
                        ' active chart, so nothing is changed.
                        If Unify = False Then
                            MsgBox(
                                VELBENO_Language.MsgYouHaveNotSelectedChart,
                                MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        End If
                    End If
                Else : objtShpRng = Objt.ShapeRange
                    ' Reaching here means the selection exposed a ShapeRange; a selection without
                    ' one throws and is logged. The area variables are cleared because this branch
                    ' never uses them, so the per-shape releases below see Nothing for them.
                    objtCA = Nothing
                    objtPA = Nothing
                    ' First pass: only validates. Any shape that is not a chart, or a chart whose
                    ' first inner shape is missing or lacks PrefixCht, ends the routine before any
                    ' cell or axis is touched.
                    For j = 1 To objtShpRng.Count
                        objtShape = objtShpRng.Item(j)
                        If objtShape.Type = Microsoft.Office.Core.MsoShapeType.msoChart Then
                            objtChart = objtShape.Chart
                            objtSHS = objtChart.Shapes()
                            Dim Stop1 As Boolean = False
                            Try
                                objtSH = objtSHS.Item(1)
                                If objtSH.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                                    If Unify = False Then
                                        MsgBox(
                                            VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts,
                                            MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                    End If
                                    Stop1 = True
                                End If
                            Catch ex As Exception
                                If Unify = False Then
                                    MsgBox(
                                        VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts,
                                        MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                End If
                                Stop1 = True
                            End Try
                            If Stop1 = True Then
                                Exit Sub
                            End If
                        Else
                            ' A single non-chart shape in the selection rejects the whole
                            ' selection.
                            If Unify = False Then
                                MsgBox(
                                    VELBENO_Language.MsgThereAreOtherObjectsThanVELBENO,
                                    MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            End If
                            Exit Sub
                        End If
                        ' Releasing per iteration lets each shape's chart objects go before the
                        ' next shape is read. The same variables are released again in Finally.
                        VELBENO_COM.Release(objtShape)
                        VELBENO_COM.Release(objtSH)
                        VELBENO_COM.Release(objtCA)
                        VELBENO_COM.Release(objtSHS)
                        VELBENO_COM.Release(objtaxis)
                        VELBENO_COM.Release(objtChart)
                        VELBENO_COM.Release(objtChartObj)
                    Next

                    ' Second pass: every shape was validated above, so this repeats the name
                    ' parsing and reset without the Try. Non-chart shapes cannot occur here, so
                    ' the If only mirrors the first pass.
                    For i = 1 To objtShpRng.Count
                        objtShape = objtShpRng.Item(i)
                        If objtShape.Type = Microsoft.Office.Core.MsoShapeType.msoChart Then
                            objtChart = objtShape.Chart
                            objtSHS = objtChart.Shapes()
                            ' Safe to index without a guard only because the first pass already
                            ' read Item(1) for this same chart.
                            objtSH = objtSHS.Item(1)
                            ' The name is parsed exactly as in the active-chart branch; with
                            ' "AB_CD_BAR#1" the length is 9 - 5 - 1 = 3 and the type is "BAR".
                            Dim name = objtSH.Name
                            t1Pos = objtSH.Name.IndexOf("#")
                            Dim t2Pos As Integer = objtSH.Name.IndexOf("_", objtSH.Name.IndexOf("_") + 1)
                            Dim t3Pos As Integer = t1Pos - t2Pos - 1
                            chartType = Mid(objtSH.Name, t2Pos + 2, t3Pos)
                            Dim prefix_new As String = Replace(Left(objtSH.Name, t1Pos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                            Dim minName As String = prefix_new & "_" & "DATA_SCALE_MIN_EDIT"
                            Dim maxName As String = prefix_new & "_" & "DATA_SCALE_MAX_EDIT"
                            aName = aNames.Item(minName)
                            aCatName = aNames.Item(maxName)
                            Rng1 = aName.RefersToRange
                            Rng2 = aCatName.RefersToRange
                            Rng1.ClearContents()
                            Rng2.ClearContents()

                            ' Same type-to-axis mapping as the active-chart branch; the two lists
                            ' must be kept identical, or one selection path will reset a different
                            ' axis than the other.
                            Select Case chartType
                                Case "COLUMN", "BAR", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL",
                                     "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR",
                                     "VARIANCEWATVER", "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"
                                    If objtChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = False Then
                                        objtChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
                                    End If
                                    objtaxis = objtChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
                                    objtaxis.MinorUnitIsAuto = True
                                    objtaxis.MajorUnitIsAuto = True
                                    objtaxis.MinimumScaleIsAuto = True
                                    objtaxis.MaximumScaleIsAuto = True
                                    objtaxis.Delete()
                                Case "VARIANCEVERREL"
                                    If objtChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = False Then
                                        objtChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                    End If
                                    objtaxis = objtChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                    objtaxis.MinorUnitIsAuto = True
                                    objtaxis.MajorUnitIsAuto = True
                                    objtaxis.MinimumScaleIsAuto = True
                                    objtaxis.MaximumScaleIsAuto = True
                                    objtaxis.Delete()
                                Case Else
                            End Select
                            ' Per-chart release of everything obtained in this iteration,
                            ' including the ranges and names, before the next shape is read.
                            VELBENO_COM.Release(objtShape)
                            VELBENO_COM.Release(Rng1)
                            VELBENO_COM.Release(Rng2)
                            VELBENO_COM.Release(aName)
                            VELBENO_COM.Release(aCatName)
                            VELBENO_COM.Release(objtSH)
                            VELBENO_COM.Release(objtCA)
                            VELBENO_COM.Release(objtSHS)
                            VELBENO_COM.Release(objtaxis)
                            VELBENO_COM.Release(objtChart)
                            VELBENO_COM.Release(objtChartObj)
                        End If
                    Next
                End If
            Catch ex As Exception
                ' Any failure, including a missing workbook name or an unparseable shape name, is
                ' only logged. The user sees no message, and changes already made to earlier
                ' charts in the selection stay in place.
                VELBENO_ChartsMisc.Log.Error(ex, "Error during scale reset.")
            Finally
                ' Runs on every exit, including the Exit Sub paths, and passes each object
                ' variable except the application reference to VELBENO_COM.Release, whichever
                ' branch assigned it.
                VELBENO_COM.Release(objtShpRng)
                VELBENO_COM.Release(objtShape)
                VELBENO_COM.Release(objtChartObj)
                VELBENO_COM.Release(Rng1)
                VELBENO_COM.Release(Rng2)
                VELBENO_COM.Release(objtaxis)
                VELBENO_COM.Release(objtChart)
                VELBENO_COM.Release(objtSH)
                VELBENO_COM.Release(objtSHS)
                VELBENO_COM.Release(objtCA)
                VELBENO_COM.Release(objtPA)
                VELBENO_COM.Release(aName)
                VELBENO_COM.Release(aCatName)
                VELBENO_COM.Release(aNames)
                VELBENO_COM.Release(Objt)
                VELBENO_COM.Release(aWB)
            End Try
        End Sub

    End Class

#End Region

End Class
