' Rotates the text of the selected chart's category labels one step left or right. The chart comes
' from the Excel selection when that selection is its chart area or plot area. The name of the
' chart's first shape is parsed into a chart type and a series-name prefix. Most types pick the
' tick labels of the primary or secondary category axis. STEP and VARIANCEVERREL instead pick the
' data labels of a helper series found by that prefix, and they return early. Both paths walk the
' same fixed ladder of angles, and every COM reference is released in the Finally block.
Imports System.Linq
Imports System.Runtime.InteropServices
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports PelreZo.NLog
Imports System.Runtime.ExceptionServices
Imports System.Security


Partial Public Class VELBENO_ChartsMisc
  Partial Public Class VELBENO_Labels

    ''' <summary>
    ''' Direction "LEFT" moves one rung along downward, -79, -68, -57, -45, -33, -22, -11,
    ''' horizontal, 11, 22 … 79, upward, and "RIGHT" moves one rung back. Any other direction
    ''' changes nothing. An angle not on the ladder also matches no case and stays as it is, for
    ''' example 30 or upward under LEFT.
    ''' </summary>
    Public Shared Sub X_OrientationCycle(ByVal Direction As String)

      ' The Excel instance is the one held by the add-in's current instance.
      Dim XLAPP As Excel.Application = AddinModule.CurrentInstance.ExcelApp

      ' Every COM reference starts as Nothing so that the Finally block can release whatever was
      ' acquired before an exit or exception.
      Dim SEL As Object = Nothing
      Dim PA As Excel.PlotArea = Nothing
      Dim CA As Excel.ChartArea = Nothing

      Dim SHAPES As Excel.Shapes = Nothing
      Dim SHAPE As Excel.Shape = Nothing

      Dim CHART As Excel.Chart = Nothing
      Dim SERIES As Excel.SeriesCollection = Nothing
      Dim SER As Excel.Series = Nothing
      Dim SER1 As Excel.Series = Nothing
      Dim DL As Excel.DataLabels = Nothing

      Dim AXIS As Excel.Axis = Nothing
      Dim TL As Excel.TickLabels = Nothing

      Try

        SEL = XLAPP.Selection
        ' Any other selection, such as a cell range or a series, leaves TL as Nothing, so the
        ' method ends without changing anything.
        If TypeName(SEL) = "ChartArea" Or TypeName(SEL) = "PlotArea" Then

          If TypeName(SEL) = "ChartArea" Then
            CA = DirectCast(SEL, Excel.ChartArea)
            ' Both chart area and plot area report the chart as their parent, so either selection
            ' leads to the same chart.
            CHART = CType(CA.Parent, Excel.Chart)
          Else
            PA = DirectCast(SEL, Excel.PlotArea)
            CHART = CType(PA.Parent, Excel.Chart)
          End If

          SHAPES = CHART.Shapes
          SERIES = CHART.SeriesCollection()

          ' Only the first shape in the chart is read, and its name encodes the chart type and the
          ' prefix used to find helper series.
          If (SHAPES.Item(1) IsNot Nothing) Then

            SHAPE = SHAPES.Item(1)
            Dim SHAPENAME As String = SHAPE.Name
            ' FIRSTM is the 0-based index of the second underscore. For a name like
            ' "X_Y_COLUMN#1", FIRSTM is 3, FIRSTD is 10 and LEN is 6. The 1-based Mid at FIRSTM +
            ' 2 = 5 then yields "COLUMN".
            Dim FIRSTM As Integer = SHAPE.Name.IndexOf("_", SHAPE.Name.IndexOf("_") + 1)
            Dim FIRSTD As Integer = SHAPE.Name.IndexOf("#")
            ' A name without "#" makes FIRSTD -1 and LEN negative, so Mid raises an exception,
            ' which the Catch block logs.
            Dim LEN As Integer = FIRSTD - FIRSTM - 1
            Dim TYPE As String = Mid(SHAPE.Name, FIRSTM + 2, LEN)
            Dim NR As String = Right(Left(SHAPE.Name, FIRSTD + 2), 1)
            ' The prefix is everything before "#", with PrefixCht swapped for Prefix using a
            ' case-sensitive binary comparison. It is later matched against series formulas.
            Dim PREFIX As String = Replace(Left(SHAPE.Name, FIRSTD), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix,,, CompareMethod.Binary)

            ' A type not listed in any case leaves TL as Nothing, so nothing is rotated.
            Select Case TYPE

              Case "COLUMN", "BAR", "LINE", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL",
               "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER",
               "FOOTHOR", "FOOTVER", "TORNADO", "STACKEDHORSTD", "STACKEDVERSTD"

                ' These types rotate the primary category axis labels. A chart without that axis
                ' is left unchanged.
                If CHART.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) Then

                  AXIS = CHART.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                  TL = AXIS.TickLabels

                End If


              ' The two area variance types carry their category labels on the secondary axis
              ' instead.
              Case "VARIANCEAREAZERO", "VARIANCEAREAINPUT"

                If CHART.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlSecondary) Then

                  AXIS = CHART.Axes(XlAxisType.xlCategory, XlAxisGroup.xlSecondary)
                  TL = AXIS.TickLabels

                End If


              ' These two types label categories through data labels on a helper series, not
              ' through axis tick labels.
              Case "STEP", "VARIANCEVERREL"

                If TYPE = "STEP" Then

                  ' The search runs from the last series down, so the highest-indexed match wins.
                  ' A non-matching series is released straight away, while the match stays
                  ' referenced by both SER and SER1.
                  For v = SERIES.Count To 1 Step -1
                    SER = SERIES.Item(v)
                    ' The STEP marker "_DATA_AXIS" is also a substring of "_DATA_AXIS_LABS", so
                    ' either kind of series satisfies it.
                    If SER.Formula.Contains(PREFIX & "_DATA_AXIS") Then
                      SER1 = SER
                      Exit For
                    End If
                    VELBENO_COM.Release(SER)
                    SER = Nothing
                  Next

                Else

                  For v = SERIES.Count To 1 Step -1
                    SER = SERIES.Item(v)
                    If SER.Formula.Contains(PREFIX & "_DATA_AXIS_LABS") Then
                      SER1 = SER
                      Exit For
                    End If
                    VELBENO_COM.Release(SER)
                    SER = Nothing
                  Next

                End If

                ' If no series matched, or the match has no data labels, nothing changes, but the
                ' early exit below still applies.
                If Not IsNothing(SER1) Then

                  If SER1.HasDataLabels Then

                    DL = SER1.DataLabels()

                    Select Case Direction

                      Case "LEFT"

                        ' The selector reads the current angle in degrees. The named upward,
                        ' downward and horizontal orientations close the ladder at both ends.
                        Select Case DL.Orientation

                          Case Excel.XlOrientation.xlDownward
                            DL.Orientation = -79
                          Case -79
                            DL.Orientation = -68
                          Case -68
                            DL.Orientation = -57
                          Case -57
                            DL.Orientation = -45
                          Case -45
                            DL.Orientation = -33
                          Case -33
                            DL.Orientation = -22
                          Case -22
                            DL.Orientation = -11
                          Case -11
                            DL.Orientation = Excel.XlOrientation.xlHorizontal
                          Case Excel.XlOrientation.xlHorizontal
                            DL.Orientation = 11
                          Case 11
                            DL.Orientation = 22
                          Case 22
                            DL.Orientation = 33
                          Case 33
                            DL.Orientation = 45
                          Case 45
                            DL.Orientation = 57
                          Case 57
                            DL.Orientation = 68
                          Case 68
                            DL.Orientation = 79
                          Case 79
                            DL.Orientation = Excel.XlOrientation.xlUpward

                        End Select

                      ' This is the exact reverse of the LEFT ladder, so pressing LEFT then RIGHT
                      ' restores any angle that is on the ladder.
                      Case "RIGHT"

                        Select Case DL.Orientation

                          Case Excel.XlOrientation.xlUpward
                            DL.Orientation = 79
                          Case 79
                            DL.Orientation = 68
                          Case 68
                            DL.Orientation = 57
                          Case 57
                            DL.Orientation = 45
                          Case 45
                            DL.Orientation = 33
                          Case 33
                            DL.Orientation = 22
                          Case 22
                            DL.Orientation = 11
                          Case 11
                            DL.Orientation = Excel.XlOrientation.xlHorizontal
                          Case Excel.XlOrientation.xlHorizontal
                            DL.Orientation = -11
                          Case -11
                            DL.Orientation = -22
                          Case -22
                            DL.Orientation = -33
                          Case -33
                            DL.Orientation = -45
                          Case -45
                            DL.Orientation = -57
                          Case -57
                            DL.Orientation = -68
                          Case -68
                            DL.Orientation = -79
                          Case -79
                            DL.Orientation = Excel.XlOrientation.xlDownward

                        End Select

                    End Select

                  End If

                End If

                ' Returning here keeps the tick-label block below from running for these types.
                ' The Finally block still releases the references.
                Exit Sub

            End Select

          End If

        End If

        ' TL is set only by the axis cases above and only when that axis exists.
        If TL IsNot Nothing Then

          Select Case Direction

            Case "LEFT"

              ' The ladder matches the data-label one, but it compares against the tick-label
              ' orientation constants.
              Select Case TL.Orientation

                Case Excel.XlTickLabelOrientation.xlDownward
                  TL.Orientation = -79
                Case -79
                  TL.Orientation = -68
                Case -68
                  TL.Orientation = -57
                Case -57
                  TL.Orientation = -45
                Case -45
                  TL.Orientation = -33
                Case -33
                  TL.Orientation = -22
                Case -22
                  TL.Orientation = -11
                Case -11
                  TL.Orientation = Excel.XlTickLabelOrientation.xlHorizontal
                Case Excel.XlTickLabelOrientation.xlHorizontal
                  TL.Orientation = 11
                Case 11
                  TL.Orientation = 22
                Case 22
                  TL.Orientation = 33
                Case 33
                  TL.Orientation = 45
                Case 45
                  TL.Orientation = 57
                Case 57
                  TL.Orientation = 68
                Case 68
                  TL.Orientation = 79
                Case 79
                  TL.Orientation = Excel.XlTickLabelOrientation.xlUpward

              End Select

            ' From upward, RIGHT steps down through 79 to horizontal and on to -79, then to
            ' downward, where it stops.
            Case "RIGHT"

              Select Case TL.Orientation

                Case Excel.XlTickLabelOrientation.xlUpward
                  TL.Orientation = 79
                Case 79
                  TL.Orientation = 68
                Case 68
                  TL.Orientation = 57
                Case 57
                  TL.Orientation = 45
                Case 45
                  TL.Orientation = 33
                Case 33
                  TL.Orientation = 22
                Case 22
                  TL.Orientation = 11
                Case 11
                  TL.Orientation = Excel.XlTickLabelOrientation.xlHorizontal
                Case Excel.XlTickLabelOrientation.xlHorizontal
                  TL.Orientation = -11
                Case -11
                  TL.Orientation = -22
                Case -22
                  TL.Orientation = -33
                Case -33
                  TL.Orientation = -45
                Case -45
                  TL.Orientation = -57
                Case -57
                  TL.Orientation = -68
                Case -68
                  TL.Orientation = -79
                Case -79
                  TL.Orientation = Excel.XlTickLabelOrientation.xlDownward

              End Select

          End Select

        End If

      Catch ex As Exception

        ' The failure is logged and not rethrown, so the caller sees a normal return whether or
        ' not the rotation happened.
        Log.Error(ex, "Error during data label orientation change.")

      Finally

        ' Children are released before the objects they came from, and every variable is passed
        ' whichever path ran, including ones still Nothing.
        VELBENO_COM.Release(TL)
        VELBENO_COM.Release(AXIS)
        VELBENO_COM.Release(DL)
        VELBENO_COM.Release(SER1)
        VELBENO_COM.Release(SER)
        VELBENO_COM.Release(SERIES)
        VELBENO_COM.Release(CHART)
        VELBENO_COM.Release(SHAPE)
        VELBENO_COM.Release(SHAPES)
        VELBENO_COM.Release(CA)
        VELBENO_COM.Release(PA)
        VELBENO_COM.Release(SEL)

      End Try

    End Sub

  End Class

End Class
