' Applies a number format to the worksheet cells behind a chart's data labels, for the chart whose
' chart area or plot area is selected in Excel. ChangeFormat reads a chart type and a name prefix
' from the name of the chart's first shape. It builds workbook names from that prefix and searches
' the chart's series formulas for them, to learn whether a positive and a negative label range
' exist. It then sets NumberFormat on the whole named range when Point is 0, or on one cell of it
' otherwise. For the two relative variance types it also empties the matching input cells and
' gives them RelativeFormatID as their local format; any error is logged, and every COM local is
' passed to VELBENO_COM.Release at the end.
Imports System.Drawing
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.Constants
Imports System.Linq
Imports Microsoft.Office.Interop.PowerPoint


Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Labels


        ''' <summary>
        ''' Series picks front labels (1) or back labels (any other value) for column-like, foot and
        ''' tornado types, and a slot 1 to 8 for stacked types. LINE and STEP ignore Series and use
        ''' SeriesNameFromCbx instead. Point 0 means all points; any other value is a 1-based cell
        ''' position inside the label range. Format goes to NumberFormat, while RelativeFormatID is
        ''' only written to the input cells of the relative variance types. Nothing is returned, and
        ''' failures are only logged.
        ''' </summary>
        Public Shared Sub ChangeFormat(Series As Integer, Point As Integer, Format As String, Optional SeriesNameFromCbx As String = "", Optional RelativeFormatID As Integer = 0)

            ' Works on the Excel instance held by the add-in module; the selection and the active
            ' workbook below both come from it.
            Dim xla As Excel.Application = AddinModule.CurrentInstance.ExcelApp

            ' Every COM object obtained below is held in one of these locals, declared before Try,
            ' so the Finally block can pass each one to VELBENO_COM.Release whichever step fails.
            Dim vSelect As Object = Nothing
            Dim wb As Excel.Workbook = Nothing
            Dim ns As Excel.Names = Nothing
            Dim nc As Excel.Name = Nothing
            Dim pa As Excel.PlotArea = Nothing, ca As Excel.ChartArea = Nothing
            Dim shps As Excel.Shapes = Nothing
            Dim shp As Excel.Shape = Nothing
            Dim cha As Excel.Chart = Nothing
            Dim srs As Excel.SeriesCollection = Nothing
            Dim sr As Excel.Series = Nothing
            Dim sr_pos As Excel.Series = Nothing
            Dim sr_neg As Excel.Series = Nothing
            Dim it As Excel.DataLabels = Nothing
            Dim lab As Excel.DataLabels = Nothing
            Dim labitm As Excel.DataLabel = Nothing
            Dim ra As Excel.Range = Nothing
            Dim ra2 As Excel.Range = Nothing
            Dim na As Excel.Name = Nothing
            Dim ra3 As Excel.Range = Nothing

            Try
                vSelect = xla.Selection

                wb = xla.ActiveWorkbook
                ' Label cells are found through workbook-level names, so the names collection is
                ' read once here and reused for every lookup further down.
                ns = wb.Names

                ' Only a selected chart area or plot area starts the work. TypeName returns the
                ' COM class name of the selection, so any other selection, such as cells or a
                ' single series, ends the method without changes.
                If TypeName(vSelect) = "ChartArea" Or TypeName(vSelect) = "PlotArea" Then

                    If TypeName(vSelect) = "ChartArea" Then
                        ca = vSelect
                        ' Both objects have the chart as Parent, so either branch leaves the same
                        ' Chart in cha.
                        cha = ca.Parent
                    Else
                        pa = vSelect
                        cha = pa.Parent
                    End If

                    ' These are the chart's own shapes, not the worksheet's; the first of them
                    ' carries the naming scheme parsed below.
                    shps = cha.Shapes
                    srs = cha.SeriesCollection

                    ' A chart with no embedded shapes raises on Item(1), and the Catch block logs
                    ' it; otherwise the first shape's name drives everything below.
                    If Not shps.Item(1) Is Nothing Then
                        shp = shps.Item(1)

                        Dim ChartName As String
                        ChartName = shp.Name

                        Dim idxt As Integer
                        Dim idxc As Integer

                        ' idxt is the 0-based position of the second underscore, and idxc is the
                        ' position of the first '#'. For a name such as A_B_COLUMN#1, idxt is 3
                        ' and idxc is 10.
                        idxt = shp.Name.IndexOf("_", shp.Name.IndexOf("_") + 1)
                        idxc = shp.Name.IndexOf("#")

                        Dim len As Integer
                        ' len counts the characters strictly between that underscore and the '#':
                        ' 10 - 3 - 1 = 6 in the example.
                        len = idxc - idxt - 1
                        Dim ChartType As String
                        ' Mid is 1-based, so idxt + 2 is the first character after the second
                        ' underscore; the example gives Mid(name, 5, 6) = COLUMN. The result must
                        ' match a Select Case label exactly, or no series is searched.
                        ChartType = Mid(shp.Name, idxt + 2, len)
                        Dim ChartCode As String
                        ' Left keeps idxc + 2 characters, up to and including the character after
                        ' '#', and Right takes that one character: 1 in the example.
                        ChartCode = Right(Left(shp.Name, idxc + 2), 1)
                        Dim ChartPrefix As String
                        ' The prefix is everything before '#' (A_B_COLUMN in the example), with
                        ' the chart prefix text replaced by the general prefix so that it lines up
                        ' with the workbook names built from it.
                        ChartPrefix = Replace(Left(shp.Name, idxc), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        Dim ExprPos As String = ""
                        Dim ExprNeg As String = ""
                        Dim ExprDatakachelFormat As String = ""  ' used for SVP in variance charts for checking input.

                        ' Each branch builds the name fragments for the requested labels and scans
                        ' the series formulas for them. The scans run from the last series down to
                        ' the first and overwrite on every hit, so when several series match, the
                        ' lowest-numbered one is kept. Types not listed leave sr_pos and sr_neg as
                        ' Nothing, so nothing is formatted.
                        Select Case ChartType
                            Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                                ' Both sides come as a _PL and _MN pair, so the positive and
                                ' negative label series are looked up separately and handled by
                                ' the two passes further down.
                                If Series = 1 Then
                                    ExprPos = ChartPrefix + "_LAB_FRONT_VAL_PL"
                                    ExprNeg = ChartPrefix + "_LAB_FRONT_VAL_MN"
                                    Dim i As Integer
                                    For i = srs.Count To 1 Step -1
                                        sr = srs.Item(i)
                                        If sr.Formula.Contains(ExprPos) Then
                                            sr_pos = sr
                                        End If
                                        If sr.Formula.Contains(ExprNeg) Then
                                            sr_neg = sr
                                        End If
                                    Next
                                Else
                                    ExprPos = ChartPrefix + "_LAB_BACK_VAL_PL"
                                    ExprNeg = ChartPrefix + "_LAB_BACK_VAL_MN"
                                    Dim i As Integer
                                    For i = srs.Count To 1 Step -1
                                        sr = srs.Item(i)
                                        If sr.Formula.Contains(ExprPos) Then
                                            sr_pos = sr
                                        End If
                                        If sr.Formula.Contains(ExprNeg) Then
                                            sr_neg = sr
                                        End If
                                    Next
                                End If

                            ' Line and step charts choose their label names by the series name the
                            ' caller passed, not by Series.
                            Case "LINE", "STEP"
                                Dim i As Integer
                                ' The combo-box text is matched against the six localized line
                                ' names to get a number from 1 to 6. When no name matches,
                                ' FirstOrDefault returns the default pair, whose Key is 0, so the
                                ' names built below contain _LAB_DATA_0_.
                                i = New Dictionary(Of Integer, String) From {
                                    {1, VELBENO_Language.TPSeriesLineName1},
                                    {2, VELBENO_Language.TPSeriesLineName2},
                                    {3, VELBENO_Language.TPSeriesLineName3},
                                    {4, VELBENO_Language.TPSeriesLineName4},
                                    {5, VELBENO_Language.TPSeriesLineName5},
                                    {6, VELBENO_Language.TPSeriesLineName6}
                                    }.FirstOrDefault(Function(kvp) kvp.Value = SeriesNameFromCbx).Key
                                ' With i = 2 this gives the prefix followed by _LAB_DATA_2_VAL_PL,
                                ' and the next line gives the _MN counterpart.
                                ExprPos = ChartPrefix + "_LAB_DATA_" & i & "_VAL_PL"
                                ExprNeg = ChartPrefix + "_LAB_DATA_" & i & "_VAL_MN"
                                ' i is reused as the loop counter only after both names have been
                                ' built from it, so the loop does not change them.
                                For i = srs.Count To 1 Step -1
                                    sr = srs.Item(i)
                                    If sr.Formula.Contains(ExprPos) Then
                                        sr_pos = sr
                                    End If
                                    If sr.Formula.Contains(ExprNeg) Then
                                        sr_neg = sr
                                    End If
                                    sr = Nothing
                                Next

                            ' Foot charts search one label series per side, so only sr_pos is set
                            ' here; the negative pass further down never runs for them.
                            Case "FOOTVER", "FOOTHOR"
                                If Series = 1 Then
                                    ExprPos = ChartPrefix + "_LAB_FRONT_VAL"
                                    Dim i As Integer
                                    For i = srs.Count To 1 Step -1
                                        sr = srs.Item(i)
                                        If sr.Formula.Contains(ExprPos) Then
                                            sr_pos = sr
                                        End If
                                    Next
                                Else
                                    ExprPos = ChartPrefix + "_LAB_BACK_VAL"
                                    Dim i As Integer
                                    For i = srs.Count To 1 Step -1
                                        sr = srs.Item(i)
                                        If sr.Formula.Contains(ExprPos) Then
                                            sr_pos = sr
                                        End If
                                    Next
                                End If

                            ' Series 1 looks for the MNPOS series and any other value looks for
                            ' PLPOS. Only sr_pos is filled, and the label range name is later
                            ' derived from this string by deleting POS.
                            Case "TORNADO" ' sep Daten
                                If Series = 1 Then
                                    ExprPos = ChartPrefix + "_DATA_LAB_MNPOS"
                                    Dim i As Integer
                                    For i = srs.Count To 1 Step -1
                                        sr = srs.Item(i)
                                        If sr.Formula.Contains(ExprPos) Then
                                            sr_pos = sr
                                        End If
                                    Next
                                Else
                                    ExprPos = ChartPrefix + "_DATA_LAB_PLPOS"
                                    Dim i As Integer
                                    For i = srs.Count To 1 Step -1
                                        sr = srs.Item(i)
                                        If sr.Formula.Contains(ExprPos) Then
                                            sr_pos = sr
                                        End If
                                    Next
                                End If

                            ' Series 1 to 8 select the matching POS name, one per stacked segment,
                            ' and only the positive side is searched.
                            Case "STACKEDHORSTD", "STACKEDVERSTD"  ' sep Daten
                                Select Case Series
                                    Case 1
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS1"
                                    Case 2
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS2"
                                    Case 3
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS3"
                                    Case 4
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS4"
                                    Case 5
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS5"
                                    Case 6
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS6"
                                    Case 7
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS7"
                                    Case 8
                                        ExprPos = ChartPrefix + "_DATA_LAB_POS8"
                                End Select

                                For i As Integer = srs.Count To 1 Step -1
                                    sr = srs.Item(i)
                                    If sr.Formula.Contains(ExprPos) Then
                                        sr_pos = sr
                                    End If
                                Next

                        End Select

                        ' Reset on every call and filled only for the two relative variance types,
                        ' whose input-check range is reformatted together with the labels.
                        ExprDatakachelFormat = ""
                        If ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                            ExprDatakachelFormat = ChartPrefix + "_DATA_CHECKNFORMAT"
                        End If

                        ' The found series only decides whether this pass runs. The formats are
                        ' set on the named worksheet ranges, not on any chart object.
                        If Not IsNothing(sr_pos) Then
                            ' Point 0 formats the entire label range; any other value formats a
                            ' single cell of it in the Else branch.
                            If Point = 0 Then

                                ' We change the format of both the labels and the corresponding input cell (for non-input cells only where possible)
                                If ChartType = "STACKEDHORSTD" Or ChartType = "STACKEDVERSTD" Then
                                    ' Stacked types swap POS for VAL, so the prefix plus
                                    ' _DATA_LAB_POS3 becomes the prefix plus _DATA_LAB_VAL3.
                                    na = ns.Item(Replace(ExprPos, "POS", "VAL"))
                                ElseIf ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    ' Front and back labels both show the POSSUM cells of the
                                    ' chart prefix; the waterfall branch likewise shows LABWART.
                                    na = ns.Item(ChartPrefix & "_DATA_POSSUM")
                                    ' nc holds the check range of the relative variance types; it
                                    ' is set only in these branches and read only further down for
                                    ' the same types.
                                    nc = ns.Item(ExprDatakachelFormat)
                                ElseIf ChartType = "WATERFALLHOR" Or ChartType = "WATERFALLVER" Or ChartType = "VARIANCEWATHOR" Or ChartType = "VARIANCEWATVER" Then
                                    ' All four waterfall-style types use one label range, whatever
                                    ' the value of Series.
                                    na = ns.Item(ChartPrefix & "_DATA_LABWART")
                                ElseIf ChartType = "TORNADO" Then
                                    ' Removing POS turns _DATA_LAB_MNPOS into _DATA_LAB_MN and
                                    ' _DATA_LAB_PLPOS into _DATA_LAB_PL.
                                    na = ns.Item(Replace(ExprPos, "POS", ""))
                                ElseIf ChartType = "FOOTVER" Or ChartType = "FOOTHOR" Or ChartType = "COLUMN" Or ChartType = "BAR" Or ChartType = "LINE" Or ChartType = "STEP" Or ChartType = "VARIANCEHORABS" Or ChartType = "VARIANCEVERABS" Or ChartType = "VARIANCEAREAZERO" Or ChartType = "VARIANCEAREAINPUT" Then
                                    ' For these types, the fragment searched in the series
                                    ' formulas is itself the name of the label range.
                                    na = ns.Item(ExprPos)
                                End If

                                ' A name that ns.Item cannot find raises before this line, and the
                                ' Catch logs it. Changes already made by the earlier pass stay in
                                ' place.
                                ra = na.RefersToRange
                                ' NumberFormat takes the format code in Excel's English notation
                                ' and applies it to every cell of the range.
                                ra.NumberFormat = Format

                                ' also change format of corresponding input cell if appropriate and set it to General (0)
                                If ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    ' The same check range is used whether front or back labels
                                    ' were chosen.
                                    ra2 = nc.RefersToRange
                                    Dim cellIndex As Integer
                                    ' Every cell of the check range is emptied and then given
                                    ' RelativeFormatID as its local format, walking from the last
                                    ' cell back to the first.
                                    For cellIndex = ra2.Count To 1 Step -1
                                        ra3 = ra2.Item(cellIndex)
                                        ' Assigning vbNullString clears whatever was entered in
                                        ' the cell before its format is changed.
                                        ra3.Value = vbNullString
                                        ra3.NumberFormatLocal = RelativeFormatID  ' formats it with the right thousand separator and 0 decimals,
                                        ' since local format corresponds to locale of origin file. If file is moved to another locale,
                                        ' change would still make #COMMA to #.## or whatever is needed to convert it to numeric.
                                        ra3 = Nothing
                                    Next
                                    ra2 = Nothing
                                End If

                                ra = Nothing
                                na = Nothing

                            Else
                                If ChartType = "STACKEDHORSTD" Or ChartType = "STACKEDVERSTD" Then
                                    na = ns.Item(Replace(ExprPos, "POS", "VAL"))
                                ElseIf ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    na = ns.Item(ChartPrefix & "_DATA_POSSUM")
                                    nc = ns.Item(ExprDatakachelFormat)
                                ElseIf ChartType = "WATERFALLHOR" Or ChartType = "WATERFALLVER" Or ChartType = "VARIANCEWATHOR" Or ChartType = "VARIANCEWATVER" Then
                                    na = ns.Item(ChartPrefix & "_DATA_LABWART")
                                ElseIf ChartType = "TORNADO" Then
                                    na = ns.Item(Replace(ExprPos, "POS", ""))
                                ElseIf ChartType = "FOOTVER" Or ChartType = "FOOTHOR" Or ChartType = "COLUMN" Or ChartType = "BAR" Or ChartType = "LINE" Or ChartType = "STEP" Or ChartType = "VARIANCEHORABS" Or ChartType = "VARIANCEVERABS" Or ChartType = "VARIANCEAREAZERO" Or ChartType = "VARIANCEAREAINPUT" Then
                                    na = ns.Item(ExprPos)
                                End If

                                ra = na.RefersToRange
                                ' Range.Item is 1-based and counts from the range's top-left cell;
                                ' with Point = 3 on a one-column range, the third cell down is
                                ' formatted.
                                ra2 = ra.Item(Point)
                                ra2.NumberFormat = Format

                                ' also change format of corresponding input cell if appropriate and set it to General (0)
                                If ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    ' Only the input cell at the same Point is cleared and
                                    ' reformatted, so the label cell and its input cell stay
                                    ' paired by position.
                                    ra2 = nc.RefersToRange
                                    ra3 = ra2.Item(Point)
                                    ra3.Value = vbNullString
                                    ra3.NumberFormatLocal = RelativeFormatID  ' formats it with the right thousand separator and 0 decimals,
                                    ' since local format corresponds to locale of origin file. If file is moved to another locale,
                                    ' change would still make #COMMA to #.## or whatever is needed to convert it to numeric.
                                    ra3 = Nothing
                                    ra2 = Nothing
                                End If
                                ra2 = Nothing
                                ra = Nothing
                                na = Nothing
                            End If
                        End If

                        ' This pass mirrors the positive one but runs only for types whose branch
                        ' can fill sr_neg: the column-like, variance, waterfall, line and step
                        ' types. Foot, tornado and stacked charts never set it.
                        If Not IsNothing(sr_neg) Then
                            If Point = 0 Then

                                ' We change the format of both the labels and the corresponding input cell (for non-input cells only where possible)
                                If ChartType = "WATERFALLHOR" Or ChartType = "WATERFALLVER" Or ChartType = "VARIANCEWATHOR" Or ChartType = "VARIANCEWATVER" Then
                                    ' Waterfall-style types use the same LABWART range as the
                                    ' positive pass, so when both series exist, that range gets
                                    ' the same format twice.
                                    na = ns.Item(ChartPrefix & "_DATA_LABWART")
                                ElseIf ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    ' "_DATA_NEGSUM" pairs with "_DATA_POSSUM" on the positive
                                    ' side.
                                    na = ns.Item(ChartPrefix & "_DATA_NEGSUM")
                                    nc = ns.Item(ExprDatakachelFormat)
                                ElseIf ChartType = "FOOTVER" Or ChartType = "FOOTHOR" Or ChartType = "COLUMN" Or ChartType = "BAR" Or ChartType = "LINE" Or ChartType = "STEP" Or ChartType = "VARIANCEHORABS" Or ChartType = "VARIANCEVERABS" Or ChartType = "VARIANCEAREAZERO" Or ChartType = "VARIANCEAREAINPUT" Then
                                    na = ns.Item(ExprNeg)
                                End If

                                ra = na.RefersToRange
                                ra.NumberFormat = Format

                                ' The relative variance types clear and reformat the whole check
                                ' range again, just as the positive pass did.
                                If ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    ra2 = nc.RefersToRange
                                    Dim cellIndex As Integer
                                    For cellIndex = ra2.Count To 1 Step -1
                                        ra3 = ra2.Item(cellIndex)
                                        ra3.Value = vbNullString
                                        ra3.NumberFormatLocal = RelativeFormatID  ' formats it with the right thousand separator and 0 decimals,
                                        ' since local format corresponds to locale of origin file. If file is moved to another locale,
                                        ' change would still make #COMMA to #.## or whatever is needed to convert it to numeric.
                                        ra3 = Nothing
                                    Next
                                    ra2 = Nothing
                                End If
                                ra = Nothing
                                na = Nothing

                            Else
                                If ChartType = "WATERFALLHOR" Or ChartType = "WATERFALLVER" Or ChartType = "VARIANCEWATHOR" Or ChartType = "VARIANCEWATVER" Then
                                    na = ns.Item(ChartPrefix & "_DATA_LABWART")
                                ElseIf ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    na = ns.Item(ChartPrefix & "_DATA_NEGSUM")
                                    nc = ns.Item(ExprDatakachelFormat)
                                ElseIf ChartType = "FOOTVER" Or ChartType = "FOOTHOR" Or ChartType = "COLUMN" Or ChartType = "BAR" Or ChartType = "LINE" Or ChartType = "STEP" Or ChartType = "VARIANCEHORABS" Or ChartType = "VARIANCEVERABS" Or ChartType = "VARIANCEAREAZERO" Or ChartType = "VARIANCEAREAINPUT" Then
                                    na = ns.Item(ExprNeg)
                                End If

                                ' Point selects the same 1-based position as in the positive pass,
                                ' now inside the negative label range.
                                ra = na.RefersToRange
                                ra2 = ra.Item(Point)
                                ra2.NumberFormat = Format

                                ' also change format of corresponding input cell if appropriate and set it to General (0)
                                If ChartType = "VARIANCEHORREL" Or ChartType = "VARIANCEVERREL" Then
                                    ra2 = nc.RefersToRange
                                    ra3 = ra2.Item(Point)
                                    ra3.Value = vbNullString
                                    ra3.NumberFormatLocal = RelativeFormatID  ' formats it with the right thousand separator and 0 decimals,
                                    ' since local format corresponds to locale of origin file. If file is moved to another locale,
                                    ' change would still make #COMMA to #.## or whatever is needed to convert it to numeric.
                                    ra3 = Nothing
                                    ra2 = Nothing
                                End If
                                ra2 = Nothing
                                ra = Nothing
                                na = Nothing
                            End If
                        End If

                    End If

                End If

            Catch ex As Exception
                ' Any failure is logged and swallowed, so the caller gets no signal; this includes
                ' a missing workbook name, or a shape name without '#', which makes Left and Mid
                ' raise. Cells formatted before the failure keep their new format.
                VELBENO_ChartsMisc.Log.Error(ex, "Error during data label format change.")
            Finally

                ' Every local declared at the top is passed to Release here, including the ones
                ' set to Nothing in the body and the ones never assigned.
                Call VELBENO_COM.Release(nc)
                Call VELBENO_COM.Release(ra3)
                Call VELBENO_COM.Release(ra2)
                Call VELBENO_COM.Release(ra)
                Call VELBENO_COM.Release(labitm)
                Call VELBENO_COM.Release(lab)
                Call VELBENO_COM.Release(it)
                Call VELBENO_COM.Release(sr_neg)
                Call VELBENO_COM.Release(sr_pos)
                Call VELBENO_COM.Release(sr)
                Call VELBENO_COM.Release(srs)
                Call VELBENO_COM.Release(cha)
                Call VELBENO_COM.Release(shp)
                Call VELBENO_COM.Release(shps)
                Call VELBENO_COM.Release(ca)
                Call VELBENO_COM.Release(pa)
                Call VELBENO_COM.Release(na)
                Call VELBENO_COM.Release(ns)
                Call VELBENO_COM.Release(wb)
                Call VELBENO_COM.Release(vSelect)

            End Try
        End Sub

    End Class

End Class
