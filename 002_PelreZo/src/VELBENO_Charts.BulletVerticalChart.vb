' Builds a vertical bullet chart on the active worksheet from cell ranges that the caller chooses.
' BulletVertical first reserves a twelve-row block on a calculation sheet. It fills that block's
' columns with formulas that link back to the first cell of each source range, and registers a
' workbook name over each column. It then adds a free-floating chart whose clustered-column and
' scatter series read those names, so the chart follows the source cells through the calculation
' sheet. Fully overlapping columns draw the bands, the actual bar and a variance stack, while
' scatter series draw the target line, an optional arrow marker and a baseline. On an error the
' partly built chart is deleted, and at the end every COM reference is handed to
' VELBENO_COM.Release.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing
Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Dest, Actual, Target, Low, Mid, High and Axis1 are addresses resolved through App.Range, and
    ''' an empty string skips that part of the chart. Only the first cell of each data range is ever
    ''' read. PlotMarker adds the arrow marker and PlotVar adds the two variance series. VarSettings
    ''' "GOOD" or "BAD" decides which of the two settings colours a positive or a negative variance
    ''' receives.
    ''' </summary>
    Public Shared Sub BulletVertical(ByVal Dest As String, ByVal Actual As String, ByVal Target As String, ByVal Low As String, _
     ByVal Mid As String, ByVal High As String, ByVal PlotMarker As Boolean, ByVal PlotVar As Boolean, ByVal VarSettings As String, _
     ByVal VarType As String, ByVal Axis1 As String)

        ' Assigned only in the Catch block, where it holds the chart object that is deleted after
        ' a failure.
        Dim ChartObject1 As Excel.ChartObject = Nothing
        ' All worksheet and chart work goes through the add-in's running Excel instance, using
        ' whatever workbook and sheet are active when the call starts.
        Dim App As Excel.Application = PelreZo.AddinModule.CurrentInstance.ExcelApp
        ' Passed as the Visible argument of every Names.Add call below, so this one setting
        ' decides whether all names created for the chart show in Excel's name list.
        Dim HideSheetNames As Boolean = PelreZo.VELBENO_Language.CalcSheetNamesVisible
        ' Applied only at the very end, where the chart area width is set to twice this value.
        Dim FCWidth As Double = PelreZo.VELBENO_Language.ChtSizeFront
        Dim BCWidth As Double = PelreZo.VELBENO_Language.ChtSizeBack
        ' Passed as the height argument when the chart object is added, so the chart's height
        ' comes from the language settings.
        Dim FCHeight As Integer = PelreZo.VELBENO_Language.ChtHeight
        ' Every COM object is declared before the Try and starts as Nothing, so the Finally block
        ' can pass each one to VELBENO_COM.Release whether or not the Try reached the line that
        ' assigns it.
        Dim CurrentWorkbook As Excel.Workbook = Nothing
        Dim CurrentWorksheet As Excel.Worksheet = Nothing
        Dim Names As Excel.Names = Nothing
        Dim CalcSheet As Excel.Worksheet = Nothing
        Dim TheName As Excel.Name = Nothing
        Dim LowSourceRange As Excel.Range = Nothing
        Dim MidSourceRange As Excel.Range = Nothing
        Dim HighSourceRange As Excel.Range = Nothing
        Dim ActualSourceRange As Excel.Range = Nothing
        Dim TargetSourceRange As Excel.Range = Nothing
        Dim Axis1SourceRange As Excel.Range = Nothing
        Dim TheRange As Excel.Range = Nothing
        Dim Axis2SourceRange As Excel.Range = Nothing
        Dim Axis1LabelsSourceRange As Excel.Range = Nothing
        Dim Axis2LabelsSourceRange As Excel.Range = Nothing
        Dim AuxRange As Excel.Range = Nothing
        Dim FirstCell As Excel.Range = Nothing
        Dim CtrlSource As Excel.Range = Nothing
        Dim PivotCell As Excel.Range = Nothing
        Dim Sheet1 As Excel.Worksheet = Nothing
        Dim TheCell As Excel.Range = Nothing
        Dim SourceCell As Excel.Range = Nothing
        Dim ArgCell As Excel.Range = Nothing
        Dim TgtCell As Excel.Range = Nothing
        Dim BegCell As Excel.Range = Nothing
        Dim EndCell1 As Excel.Range = Nothing
        Dim EndCell2 As Excel.Range = Nothing
        Dim EndCell3 As Excel.Range = Nothing
        Dim TheCell1 As Excel.Range = Nothing
        Dim TheCell5 As Excel.Range = Nothing
        Dim TheError As Excel.ErrorBars = Nothing
        Dim UpCell2 As Excel.Range = Nothing
        Dim SheetCells As Excel.Range = Nothing
        Dim PivotCell2 As Excel.Range = Nothing
        Dim PivotCell3 As Excel.Range = Nothing
        Dim ChartDBName1 As Excel.Name = Nothing
        Dim ChartDBName2 As Excel.Name = Nothing
        Dim ChartDBName3 As Excel.Name = Nothing
        Dim ChartDBName4 As Excel.Name = Nothing
        Dim DBName1 As Excel.Name = Nothing
        Dim DBName2 As Excel.Name = Nothing
        Dim DBName3 As Excel.Name = Nothing
        Dim DBName3a As Excel.Name = Nothing
        Dim DBName3b As Excel.Name = Nothing
        Dim DBName3c As Excel.Name = Nothing
        Dim DBName4 As Excel.Name = Nothing
        Dim ChartDBNameBT As Excel.Name = Nothing
        Dim DBNameBT As Excel.Name = Nothing
        Dim DBName5 As Excel.Name = Nothing
        Dim ChartDBName5 As Excel.Name = Nothing
        Dim TheShapes As Excel.Shapes = Nothing
        Dim ChartShape As Excel.Shape = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim TheShapes2 As Excel.Shapes = Nothing
        Dim trig As Excel.Shape = Nothing
        Dim ChartObjectCollection As Excel.ChartObjects = Nothing
        Dim ChartObject As Excel.ChartObject = Nothing
        Dim DP As Excel.Point = Nothing
        Dim TheSeries As Excel.Series = Nothing
        Dim IB As Excel.SeriesCollection = Nothing
        Dim TheSeries1 As Excel.Series = Nothing
        Dim TheSeries2 As Excel.Series = Nothing
        Dim TheSeries3 As Excel.Series = Nothing
        Dim TheSeries4 As Excel.Series = Nothing
        Dim TheSeries5 As Excel.Series = Nothing
        Dim TheSeries6 As Excel.Series = Nothing
        Dim TheSeries7 As Excel.Series = Nothing
        Dim TheSeries8 As Excel.Series = Nothing
        Dim TheSeries9 As Excel.Series = Nothing
        Dim TheAxes As Excel.Axes = Nothing
        Dim TheAxis As Excel.Axis = Nothing
        Dim TheSeries11 As Excel.Series = Nothing
        Dim TheAxis2 As Excel.Axis = Nothing
        Dim TheSeries12 As Excel.Series = Nothing
        Dim TheSeries13 As Excel.Series = Nothing
        Dim TheAxis3 As Excel.Axis = Nothing
        Dim TheChartGroup1 As Excel.ChartGroup = Nothing
        Dim TheChartGroup2 As Excel.ChartGroup = Nothing
        Dim DataLabels As Excel.DataLabels = Nothing
        Dim TheDataLabel As Excel.DataLabel = Nothing
        Dim PlotArea As Excel.PlotArea = Nothing
        Dim ChartArea As Excel.ChartArea = Nothing
        Try
            CurrentWorkbook = App.ActiveWorkbook
            ' The active sheet receives the chart. Its name also prefixes every series reference
            ' string built below.
            CurrentWorksheet = CurrentWorkbook.ActiveSheet
            Names = CurrentWorkbook.Names
            ' The calculation sheet must already exist in the active workbook under
            ' VELBENO_Language.CalcSheetName. If it does not, this lookup throws before any chart
            ' exists, and the Catch only logs and shows the message.
            CalcSheet = CurrentWorkbook.Worksheets(VELBENO_Language.CalcSheetName)
            ' Naming
            Dim NameNum1 As Long = VELBENO_ChartsMisc.GenerateName(VELBENO_Language.Prefix)
            ' Control names
            TheName = Names.Add(VELBENO_Language.General_code_name, "A1", HideSheetNames)
            ' Chart DB names
            Dim ChtDBStart As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_BEG"
            ' The BEG and END marker strings carry the same NameNum1 as every name and shape made
            ' by this call, so all the pieces of one chart share that number.
            Dim ChtDBEnd As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_END"
            ' Cell names
            Dim Letter0 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn)
            ' The columns CalcSheetFirstColumn to CalcSheetFirstColumn+9 form the block. Letter0
            ' holds the start and end markers. Letter1 to Letter9 hold low, mid, high, actual,
            ' target, positive variance, negative variance, axis label and target marker data, in
            ' that order.
            Dim Letter1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 1)
            Dim Letter2 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 2)
            Dim Letter3 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 3)
            Dim Letter4 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 4)
            Dim Letter5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 5)
            Dim Letter6 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 6)
            Dim Letter7 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 7)
            Dim Letter8 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 8)
            Dim Letter9 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 9)
            Dim Letter24 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 24)
            Dim Letter25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 25)
            Dim Letter26 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 26)
            Dim Letter27 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 27)
            Dim Letter28 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 28)
            Dim Letter29 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 29)
            Dim Letter30 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 30)
            Dim Letter31 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 31)
            Dim Letter32 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 32)
            Dim Letter33 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 33)
            ' Row0 is only the fixed header row where "BEG" is written. The chart's own block is
            ' placed below the last used row instead.
            Dim Row0 As Long = VELBENO_Language.CalcSheetFirstRow
            ' Data Names
            Dim ChartDBName1a As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_LOW"
            Dim ChartDBName2a As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_MID"
            Dim ChartDBName3a As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_HIGH"

            ' Each data name joins the prefix, NameNum1 and a per-column suffix. Two calls get
            ' separate sets of names whenever GenerateName returns different numbers for them.
            Dim ChartDBNameA As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_ACTUAL"
            Dim ChartDBNameT As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_TARGET"
            Dim ChartDBNameTL As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_TARGETLINE"
            Dim ChartDBNameVarP As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_VARPL"
            Dim ChartDBNameVarN As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_VARMN"
            Dim ChartDBNameX As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_AXIS"
            Dim ChartDBNameTM As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_TARGETMARKER"
            Dim ChartDBNameMn As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_SCALE_MIN"
            Dim ChartDBNameMx As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_SCALE_MAX"
            Dim ChartDBNameMnE As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_SCALE_MIN_EDIT"
            Dim ChartDBNameMxE As String = VELBENO_Language.Prefix & "_" & NameNum1 & "_BULLETVER_DATA_SCALE_MAX_EDIT"
            ' Chart Names
            Dim ChartName As String = VELBENO_Language.PrefixCht & "_" & NameNum1 & "_BULLETVER"
            ' Actions
            Dim Ax1 As Boolean = False
            ' Dest anchors the chart. Its Left and Top place the new chart object, and the same
            ' range is selected again when the work is done.
            TheRange = App.Range(Dest)
            ' Ranges
            If Low <> "" Then
                ' Application.Range resolves an address without a sheet prefix against the active
                ' sheet, so each source range may sit on any sheet as long as its address names
                ' it.
                LowSourceRange = App.Range(Low)
            End If
            If Mid <> "" Then
                MidSourceRange = App.Range(Mid)
            End If
            If High <> "" Then
                HighSourceRange = App.Range(High)
            End If
            If Actual <> "" Then
                ActualSourceRange = App.Range(Actual)
            End If
            If Target <> "" Then
                TargetSourceRange = App.Range(Target)
            End If
            If Axis1 <> "" Then
                Axis1SourceRange = App.Range(Axis1)
                ' Ax1 records whether category labels were supplied. It later decides the XValues
                ' of the column series, whether the label column is filled, and whether the
                ' category axis keeps its tick labels.
                Ax1 = True
            End If
            ' Series Dims
            Dim DestSheetName As String
            ' Each one-element array holds the formula text that links a calculation cell to a
            ' source cell. Only element 0 is used.
            Dim LowSeriesName(0) As String
            Dim MidSeriesName(0) As String
            Dim HighSeriesName(0) As String
            Dim ActualSeriesName(0) As String
            Dim TargetSeriesName(0) As String
            If Low <> "" Then
                ' Indexing the range with 1 takes its top-left cell, so a multi-cell Low range
                ' contributes a single value. For example, Low "Sheet2!B3:D5" yields the text
                ' "='Sheet2'!$B$3", because Address defaults to absolute row and column.
                PivotCell = LowSourceRange(1)
                Sheet1 = PivotCell.Worksheet
                DestSheetName = Sheet1.Name
                ' The sheet name is wrapped in single quotes, so a sheet name with spaces still
                ' parses when the text is stored as a formula.
                LowSeriesName(0) = "='" & DestSheetName & "'!" & PivotCell.Address()
                Sheet1 = Nothing
                PivotCell = Nothing
            End If
            If Mid <> "" Then
                PivotCell = MidSourceRange(1)
                Sheet1 = PivotCell.Worksheet
                DestSheetName = Sheet1.Name
                MidSeriesName(0) = "='" & DestSheetName & "'!" & PivotCell.Address()
                Sheet1 = Nothing
                PivotCell = Nothing
            End If
            If High <> "" Then
                PivotCell = HighSourceRange(1)
                Sheet1 = PivotCell.Worksheet
                DestSheetName = Sheet1.Name
                HighSeriesName(0) = "='" & DestSheetName & "'!" & PivotCell.Address()
                Sheet1 = Nothing
                PivotCell = Nothing
            End If
            If Actual <> "" Then
                PivotCell = ActualSourceRange(1)
                Sheet1 = PivotCell.Worksheet
                DestSheetName = Sheet1.Name
                ActualSeriesName(0) = "='" & DestSheetName & "'!" & PivotCell.Address()
                Sheet1 = Nothing
                PivotCell = Nothing
            End If
            If Target <> "" Then
                PivotCell = TargetSourceRange(1)
                Sheet1 = PivotCell.Worksheet
                DestSheetName = Sheet1.Name
                TargetSeriesName(0) = "='" & DestSheetName & "'!" & PivotCell.Address()
                Sheet1 = Nothing
                PivotCell = Nothing
            End If
            Dim Axis1SeriesName(0) As String
            If Axis1 <> "" Then
                PivotCell = Axis1SourceRange(1)
                Sheet1 = PivotCell.Worksheet
                DestSheetName = Sheet1.Name
                ' Unlike the other links, this reference has no leading equals sign. It is spliced
                ' into the ISBLANK formula written to the label column rather than stored as a
                ' formula on its own.
                Axis1SeriesName(0) = "'" & DestSheetName & "'!" & PivotCell.Address()
                Sheet1 = Nothing
                PivotCell = Nothing
            End If
            ' Define target start and end
            UpCell2 = CalcSheet.Range(Letter0 & Row0)
            ' Writing BEG first means the calculation sheet has at least one non-empty cell, so
            ' the Find below returns a cell rather than Nothing even on a fresh sheet.
            UpCell2.Value = "BEG"
            Dim RowsCount As Long
            SheetCells = CalcSheet.Cells
            ' Find("*") searches by rows backwards from the first cell, so it wraps around to the
            ' last non-empty row. One row below that is the first free row and becomes the top of
            ' this chart's block. For example, if the calculation sheet's data ends at row 40,
            ' RowsCount is 41 and the block spans rows 41 to 52.
            RowsCount = SheetCells.Find("*", , , , XlSearchOrder.xlByRows, XlSearchDirection.xlPrevious).Row + 1
            PivotCell2 = CalcSheet.Range(Letter0 & RowsCount)
            ' The start marker sits in the first column of the block's top row. Rows RowsCount+1
            ' to RowsCount+10 carry the ten chart positions, and row RowsCount+11 receives the end
            ' marker.
            PivotCell2.Value = ChtDBStart
            ' Main loop - add names to the sheet and the workbook
            ' ================================================================================================= Creates Range Low (A)
            Dim LowBoName As String = ""
            If Low <> "" Then
                Dim j As Integer

                ' All ten positions get the same link, so the low band spans the whole width of
                ' the chart.
                For j = 1 To 10
                    TheCell = CalcSheet.Range(Letter1 & (RowsCount + j))
                    TheCell.Value = LowSeriesName(0)
                    TheCell = Nothing
                Next j

                ' The name covers exactly the ten data rows. The block's top row stays out of the
                ' series, so the ten named cells are the chart's ten categories.
                ChartDBName1 = Names.Add( _
                ChartDBName1a, CalcSheet.Range(Letter1 & RowsCount + 1 & ":" & Letter1 & RowsCount + 10), HideSheetNames)

                ' The series reference is the new name prefixed with the active sheet's quoted
                ' name. The series added below take this string as their Values.
                LowBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBName1a
            Else
                ' Do Nothing 
            End If
            ' ================================================================================================= Creates Range Mid (B)
            Dim MidBoName As String = ""
            If Mid <> "" Then
                Dim j As Integer

                For j = 1 To 10
                    ' The mid band uses the same ten-row layout as the low band, one column to the
                    ' right, so it also spans every position.
                    TheCell = CalcSheet.Range(Letter2 & (RowsCount + j))
                    TheCell.Value = MidSeriesName(0)
                    TheCell = Nothing
                Next j

                ChartDBName2 = Names.Add( _
                ChartDBName2a, CalcSheet.Range(Letter2 & RowsCount + 1 & ":" & Letter2 & RowsCount + 10), HideSheetNames)

                MidBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBName2a
            Else
                ' Do nothing
            End If
            ' ================================================================================================= Creates Range High (C)
            Dim HighBoName As String = ""
            If High <> "" Then
                Dim j As Integer

                For j = 1 To 10
                    ' The high band repeats the ten-row layout in the third column. It is the
                    ' first series added to the chart, so it is drawn beneath the other bands.
                    TheCell = CalcSheet.Range(Letter3 & (RowsCount + j))
                    TheCell.Value = HighSeriesName(0)
                    TheCell = Nothing
                Next j

                ChartDBName3 = Names.Add( _
                ChartDBName3a, CalcSheet.Range(Letter3 & RowsCount + 1 & ":" & Letter3 & RowsCount + 10), HideSheetNames)

                HighBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBName3a
            Else
                ' Do nothing
            End If
            ' ================================================================================================= Creates Range Actual (D)
            Dim ActualBoName As String = ""
            If Actual <> "" Then
                ' Actual's top-row cell lies outside its named range. The target column's formulas
                ' compare against this cell, so it must be written even though the chart never
                ' reads it directly.
                TheCell = CalcSheet.Range(Letter4 & RowsCount)
                TheCell.Value = ActualSeriesName(0)
                TheCell = Nothing
                Dim j As Integer
                ' Only offsets 4 to 7 are filled, so the actual bar occupies positions 4 to 7 and
                ' leaves the other six positions empty. This makes the bar narrower than the
                ' bands. With RowsCount 41, rows 45 to 48 link to the actual cell.
                For j = 4 To 7
                    TheCell = CalcSheet.Range(Letter4 & RowsCount + j)
                    TheCell.Value = ActualSeriesName(0)
                    TheCell = Nothing
                Next j
                ' The name spans all ten data rows, including the empty ones, so the actual series
                ' lines up position by position with the bands.
                ChartDBName4 = Names.Add(ChartDBNameA, CalcSheet.Range(Letter4 & RowsCount + 1 & ":" & Letter4 & RowsCount + 10), HideSheetNames)
                ActualBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBNameA
            Else
                ' Do nothing
            End If
            ' ================================================================================================= Creates Range Target (E) / not on axis 2
            Dim TargetBoName As String = ""
            Dim TargetBoNameX As String = ""
            If Target <> "" Then
                ' The target value in the block's top row feeds two things: the single-point
                ' target line and the comparison formulas below.
                TheCell = CalcSheet.Range(Letter5 & RowsCount)
                TheCell.Value = TargetSeriesName(0)
                TheCell = Nothing
                ' This one-cell name is the only data of the target line series, whose single
                ' point is stretched across the chart by an error bar.
                DBName2 = Names.Add(ChartDBNameTL, CalcSheet.Range(Letter5 & RowsCount), HideSheetNames)
                TargetBoNameX = "'" & CurrentWorksheet.Name & "'!" & ChartDBNameTL
                Dim j As Integer

                ' At offsets 6 and 7, each formula returns the smaller of actual and target,
                ' reading the two top-row cells. For example, actual 80 with target 100 gives 80,
                ' and actual 120 with target 100 gives 100. These cells feed the "Blank" series
                ' that is drawn over the variance bars.
                For j = 6 To 7
                    TheCell1 = CalcSheet.Range(Letter4 & RowsCount)
                    TheCell5 = CalcSheet.Range(Letter5 & RowsCount)
                    TheCell = CalcSheet.Range(Letter5 & RowsCount + j)
                    TheCell.Value = "=IF(" & TheCell1.Address & ">=" & TheCell5.Address & "," & TheCell5.Address & "," & TheCell1.Address & ")"
                    TheCell = Nothing
                    TheCell1 = Nothing
                    TheCell5 = Nothing
                Next j
                ' Only offsets 6 and 7 hold values, so the series from this name draws columns at
                ' positions 6 and 7 alone.
                DBName1 = Names.Add(ChartDBNameT, CalcSheet.Range(Letter5 & RowsCount + 1 & ":" & Letter5 & RowsCount + 10), HideSheetNames)
                TargetBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBNameT
            Else
                ' Do nothing
            End If

            Dim ActualVarPlusBoName As String = ""
            Dim ActualVarMinBoName As String = ""
            ' =================================================================================================Creates Range Var positive (F) / not on axis 2
            If Actual <> "" Then
                Dim k As Integer
                ' The positive-variance column repeats the actual value at offsets 6 and 7, the
                ' same two positions as the minimum formula. Only the part of this bar above the
                ' minimum stays visible.
                For k = 6 To 7
                    TheCell = CalcSheet.Range(Letter6 & (RowsCount + k))
                    TheCell.Value = ActualSeriesName(0)
                    TheCell = Nothing
                Next k
                DBName3 = Names.Add(ChartDBNameVarP, CalcSheet.Range(Letter6 & RowsCount + 1 & ":" & Letter6 & RowsCount + 10), HideSheetNames)
                ActualVarPlusBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBNameVarP
            Else
                ' Do nothing
            End If
            ' ================================================================================================= Creates Range Var negative (G) / not on axis 2
            If Target <> "" Then
                Dim k As Integer
                ' The negative-variance column repeats the target value at offsets 6 and 7. It
                ' depends on Target only, although its reference string is stored in
                ' ActualVarMinBoName.
                For k = 6 To 7
                    TheCell = CalcSheet.Range(Letter7 & (RowsCount + k))
                    TheCell.Value = TargetSeriesName(0)
                    TheCell = Nothing
                Next k
                DBName3a = Names.Add(ChartDBNameVarN, CalcSheet.Range(Letter7 & RowsCount + 1 & ":" & Letter7 & RowsCount + 10), HideSheetNames)
                ActualVarMinBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBNameVarN
            Else
                ' Do nothing
            End If
            ' ================================================================================================= Creates Range X (H) 
            Dim LabelBoName As String = ""
            If Ax1 = True Then
                ' Only the cell at offset 4 gets a formula, and a blank source cell becomes a
                ' single space. The named range below starts at the block's top row, so this cell
                ' is its fifth entry and at most one category label shows.
                TheCell = CalcSheet.Range(Letter8 & RowsCount + 4)
                TheCell.Value = "=IF(ISBLANK(" & Axis1SeriesName(0) & ")," & Chr(34) & " " & Chr(34) & "," & Axis1SeriesName(0) & ")"
                TheCell = Nothing
                ' This is the only data name that starts at RowsCount instead of RowsCount+1. It
                ' is used as XValues by every column series when labels are supplied.
                DBName3b = Names.Add(ChartDBNameX, CalcSheet.Range(Letter8 & RowsCount & ":" & Letter8 & RowsCount + 10), HideSheetNames)
                LabelBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBNameX
            Else
                ' Do nothing
            End If
            ' ================================================================================================= Creates Range Target marker (I)
            Dim TargetPointBoName As String = ""
            If Target <> "" Then
                ' The top-row cell holds the word "Target". The marker's data label displays it
                ' later through a formula link.
                TheCell = CalcSheet.Range(Letter9 & (RowsCount))
                TheCell.Value = "Target"
                TheCell = Nothing
                Dim k As Integer
                ' Two copies of the target value give the marker line two points at the same
                ' height.
                For k = 1 To 2
                    TheCell = CalcSheet.Range(Letter9 & RowsCount + k)
                    TheCell.Value = TargetSeriesName(0)
                    TheCell = Nothing
                Next k
                ' The name covers just the two marker rows, matching the two X values given to the
                ' marker series.
                DBName3c = Names.Add(ChartDBNameTM, CalcSheet.Range(Letter9 & RowsCount + 1 & ":" & Letter9 & RowsCount + 2), HideSheetNames)
                TargetPointBoName = "'" & CurrentWorksheet.Name & "'!" & ChartDBNameTM
            Else
                ' Do nothing
            End If
            ' Defines ChtDBEnd with respect to RowsCount
            Dim RowsCount2 As Integer = RowsCount + 11
            PivotCell3 = CalcSheet.Range(Letter0 & RowsCount2)
            PivotCell3.Value = ChtDBEnd

            ' The chart name covers the marker column from the start marker through the end
            ' marker, twelve cells in all. It uses PrefixCht rather than Prefix.
            ChartDBName5 = Names.Add(ChartName, CalcSheet.Range(Letter0 & RowsCount & ":" & Letter0 & RowsCount2), HideSheetNames)
            ' ======================================================================= 
            ' ======================================================================= 
            ' =======================================================================  Creates Chart
            ' ======================================================================= 
            ' ======================================================================= 
            Dim BSX(1) As Double
            ' BSX and BSY are the baseline endpoints. X runs from 0.5 to 10.5, the outer edges of
            ' column positions 1 to 10, and Y stays at 0.
            BSX(0) = 0.5
            BSX(1) = 10.5
            Dim BSY(1) As Double
            BSY(0) = 0
            BSY(1) = 0

            ' Colours and pattern numbers come from the add-in's saved style settings, so every
            ' bullet chart follows the current style choices.
            Dim ColorLow As System.Drawing.Color = My.Settings.StyleActiveBulletLowColor
            Dim ColorMid As System.Drawing.Color = My.Settings.StyleActiveBulletMidColor
            Dim ColorHigh As System.Drawing.Color = My.Settings.StyleActiveBulletHighColor
            Dim ColorTarget As System.Drawing.Color = My.Settings.StyleActiveBulletTargetColor
            Dim ColorActual As System.Drawing.Color = My.Settings.StyleActiveBulletActualColor
            Dim ColorPositive As System.Drawing.Color
            Dim ColorNegative As System.Drawing.Color
            ' "GOOD" gives a positive variance the positive colour, and "BAD" swaps the two
            ' colours. Any other value leaves both at the default Color, whose R, G and B are
            ' zero, so the variance bars draw in black.
            Select Case VarSettings
                Case "GOOD"
                    ColorPositive = My.Settings.StyleActiveBulletPositiveColor
                    ColorNegative = My.Settings.StyleActiveBulletNegativeColor
                Case "BAD"
                    ColorPositive = My.Settings.StyleActiveBulletNegativeColor
                    ColorNegative = My.Settings.StyleActiveBulletPositiveColor
            End Select

            ' Each stored pattern number chooses one of three fills below: 0 for a solid colour, 1
            ' for a coloured outline on white, and anything else for a hatched pattern.
            Dim PatternInteriorLow As Integer = My.Settings.StyleActiveBulletLowPattern
            Dim PatternInteriorMid As Integer = My.Settings.StyleActiveBulletMidPattern
            Dim PatternInteriorHigh As Integer = My.Settings.StyleActiveBulletHighPattern
            Dim PatternInteriorActual As Integer = My.Settings.StyleActiveBulletActualPattern

            Dim PatternInteriorNegative As Integer = My.Settings.StyleActiveBulletNegativePattern
            Dim PatternInteriorPositive As Integer = My.Settings.StyleActiveBulletPositivePattern

            ' PatternTranslatorColumns converts each stored number into the argument that
            ' Fill.Patterned takes. It is called for every series, although only numbers other
            ' than 0 and 1 reach Patterned.
            Dim PatternLow = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(PatternInteriorLow)
            Dim PatternMid = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(PatternInteriorMid)
            Dim PatternHigh = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(PatternInteriorHigh)
            Dim PatternActual = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(PatternInteriorActual)

            Dim PatternNegative = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(PatternInteriorNegative)
            Dim PatternPositive = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(PatternInteriorPositive)

            Dim PatternInteriorTarget As Integer = My.Settings.StyleActiveBulletTargetPattern
            Dim PatternTarget As MsoLineDashStyle
            ' Stored numbers 0 to 4 map to the dash style of the target line. The next Select maps
            ' the style setting to its compound line style in the same way.
            Select Case PatternInteriorTarget
                Case 0
                    PatternTarget = MsoLineDashStyle.msoLineSolid
                Case 1
                    PatternTarget = MsoLineDashStyle.msoLineSysDot
                Case 2
                    PatternTarget = MsoLineDashStyle.msoLineDash
                Case 3
                    PatternTarget = MsoLineDashStyle.msoLineDashDot
                Case 4
                    PatternTarget = MsoLineDashStyle.msoLineDashDotDot
            End Select
            Dim StyleInteriorTarget As Integer = My.Settings.StyleActiveBulletTargetStyle
            Dim StyleTarget As MsoLineStyle
            Select Case StyleInteriorTarget
                Case 0
                    StyleTarget = MsoLineStyle.msoLineSingle
                Case 1
                    StyleTarget = MsoLineStyle.msoLineThinThin
                Case 2
                    StyleTarget = MsoLineStyle.msoLineThickThin
                Case 3
                    StyleTarget = MsoLineStyle.msoLineThinThick
                Case 4
                    StyleTarget = MsoLineStyle.msoLineThickBetweenThin
            End Select

            ' This 60 is passed as the width argument of ChartObjects.Add. The chart area width is
            ' reset from FCWidth at the end.
            Dim ChartHeight As Long = 60

            TheShapes = CurrentWorksheet.Shapes
            ChartObjectCollection = CurrentWorksheet.ChartObjects
            ' ChartObjects.Add takes left, top, width and height, so the chart's top-left corner
            ' sits at the top-left of Dest.
            ChartObject = ChartObjectCollection.Add(TheRange.Left, TheRange.Top, ChartHeight, FCHeight)
            ch = ChartObject.Chart
            ' The chart starts as clustered columns. Each series below sets its own ChartType,
            ' which is how columns and scatter lines share one chart.
            ch.ChartType = XlChartType.xlColumnClustered
            ' Free-floating placement keeps the chart from moving or resizing when the cells under
            ' it are resized or moved.
            ChartObject.Placement = XlPlacement.xlFreeFloating
            Dim trigName As String = VELBENO_Language.PrefixCht & "_" & NameNum1 & "_BULLETVER#1S"

            TheShapes2 = ch.Shapes
            ' An invisible 1-by-1 rectangle with no fill and no line is placed inside the chart.
            ' It carries trigName, which shares NameNum1 with the workbook names.
            trig = TheShapes2.AddShape(MsoAutoShapeType.msoShapeRectangle, 1, 1, 1, 1)
            trig.Fill.Visible = False
            trig.Line.Visible = False
            trig.Name = trigName

            ' With PlotVisibleOnly off, the series keep plotting even if rows or columns of the
            ' calculation sheet are hidden.
            ch.PlotVisibleOnly = False

            IB = ch.SeriesCollection
            ' Adding a chart can make Excel create series on its own from the current selection.
            ' tmpN records how many series exist now, so exactly those can be removed after the
            ' real series are added.
            Dim tmpN As Integer = IB.Count
            ' ======================================================= 
            ' High Series
            If High <> "" Then
                ' Columns are added in the order High, Mid, Low, Actual. With overlap 100, each
                ' later column is drawn over the earlier ones at the same position, so High lies
                ' at the back and Actual in front.
                TheSeries1 = IB.NewSeries
                With TheSeries1
                    .Values = HighBoName
                    If Ax1 = True Then
                        .XValues = LabelBoName
                    End If
                    .Name = "High"
                    .ChartType = XlChartType.xlColumnClustered
                    ' Pattern 0 fills the column with solid band colour. Pattern 1 draws only a
                    ' band-coloured outline on white. Any other value draws the translated pattern
                    ' in band colour over a white background.
                    Select Case PatternInteriorHigh
                        Case 0
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorHigh.R, ColorHigh.G, ColorHigh.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(ColorHigh.R, ColorHigh.G, ColorHigh.B)
                        Case 1
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorHigh.R, ColorHigh.G, ColorHigh.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                        Case Else
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorHigh.R, ColorHigh.G, ColorHigh.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.Patterned(PatternHigh)
                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                            .Format.Fill.ForeColor.RGB = RGB(ColorHigh.R, ColorHigh.G, ColorHigh.B)
                    End Select
                End With
            End If
            ' ======================================================= 
            ' Mid Series
            If Mid <> "" Then
                ' The mid band's settings follow the same three-way pattern rule as the high band,
                ' using the mid colour.
                TheSeries2 = IB.NewSeries
                With TheSeries2
                    .Values = MidBoName
                    If Ax1 = True Then
                        .XValues = LabelBoName
                    End If
                    .Name = "Mid"
                    .ChartType = XlChartType.xlColumnClustered
                    Select Case PatternInteriorMid
                        Case 0
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorMid.R, ColorMid.G, ColorMid.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(ColorMid.R, ColorMid.G, ColorMid.B)
                        Case 1
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorMid.R, ColorMid.G, ColorMid.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                        Case Else
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorMid.R, ColorMid.G, ColorMid.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.Patterned(PatternMid)
                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                            .Format.Fill.ForeColor.RGB = RGB(ColorMid.R, ColorMid.G, ColorMid.B)
                    End Select
                End With
            End If
            ' ======================================================= 
            ' Low Series
            If Low <> "" Then
                ' The low band is added last of the three bands, so it is drawn in front of mid
                ' and high.
                TheSeries3 = IB.NewSeries
                With TheSeries3
                    .Values = LowBoName
                    If Ax1 = True Then
                        .XValues = LabelBoName
                    End If
                    .Name = "Low"
                    .ChartType = XlChartType.xlColumnClustered
                    Select Case PatternInteriorLow
                        Case 0
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorLow.R, ColorLow.G, ColorLow.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(ColorLow.R, ColorLow.G, ColorLow.B)
                        Case 1
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorLow.R, ColorLow.G, ColorLow.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                        Case Else
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorLow.R, ColorLow.G, ColorLow.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.Patterned(PatternLow)
                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                            .Format.Fill.ForeColor.RGB = RGB(ColorLow.R, ColorLow.G, ColorLow.B)
                    End Select
                End With
            End If
            ' ======================================================= 
            ' Actual Series
            If Actual <> "" Then
            ' The actual series is drawn over all three bands, but only at positions 4 to 7, where
            ' its named range holds values.
            TheSeries4 = IB.NewSeries
            With TheSeries4
                .Values = ActualBoName
                If Ax1 = True Then
                    .XValues = LabelBoName
                End If
                .Name = "Actual"
                .ChartType = XlChartType.xlColumnClustered
                Select Case PatternInteriorActual
                    Case 0
                        .Format.Line.Visible = True
                        .Format.Line.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                        .Format.Line.Weight = 1
                        .Format.Fill.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                    Case 1
                        .Format.Line.Visible = True
                        .Format.Line.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                        .Format.Line.Weight = 1
                        .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        .Format.Line.Visible = True
                        .Format.Line.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                        .Format.Line.Weight = 1
                        .Format.Fill.Patterned(PatternActual)
                        .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                        .Format.Fill.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                End Select
            End With
            End If
            ' ======================================================= 
            ' Target Series -- NOT ON AXIS 2
            If Target <> "" Then
                TheSeries5 = IB.NewSeries
                With TheSeries5
                    ' The target line is a scatter series with a single point at x=0.5 and y equal
                    ' to the one target cell.
                    .Values = TargetBoNameX
                    .XValues = 0.5
                    .Name = "Target"
                    ' As a scatter series it is plotted on the chart's value scale like the
                    ' columns, but its X position comes from the numeric XValues rather than from
                    ' the categories.
                    .ChartType = XlChartType.xlXYScatter
                    With .Format
                        .Line.Visible = True
                        .Fill.Visible = False
                    End With
                    .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                    ' A fixed, plus-only error bar of 10 along X draws a horizontal line from
                    ' x=0.5 to x=10.5. This matches the baseline's span at the target height, and
                    ' the marker itself is hidden.
                    .ErrorBar(XlErrorBarDirection.xlX, XlErrorBarInclude.xlErrorBarIncludePlusValues, XlErrorBarType.xlErrorBarTypeFixedValue, 10)
                    .HasErrorBars = True
                    TheError = TheSeries5.ErrorBars
                    With TheError
                        .EndStyle = XlEndStyleCap.xlNoCap
                    End With
                    ' The error bar's line carries the visible target formatting: the target
                    ' colour, weight 4, and the mapped dash and compound styles.
                    With TheError.Format.Line
                        .ForeColor.RGB = RGB(ColorTarget.R, ColorTarget.G, ColorTarget.B)
                        .Weight = 4
                        .DashStyle = PatternTarget
                        .Style = StyleTarget
                    End With
                End With
            End If
            ' ======================================================= 
            ' Variance Positive Series
            If PlotVar = True AndAlso Actual <> "" Then
                ' The positive series shows the actual value at positions 6 and 7, and the later
                ' series are drawn over it.
                TheSeries6 = IB.NewSeries
                With TheSeries6
                    .Values = ActualVarPlusBoName
                    If Ax1 = True Then
                        .XValues = LabelBoName
                    End If
                    .Name = "Positive"
                    .ChartType = XlChartType.xlColumnClustered
                    Select Case PatternInteriorPositive
                        Case 0
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorPositive.R, ColorPositive.G, ColorPositive.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(ColorPositive.R, ColorPositive.G, ColorPositive.B)
                        Case 1
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorPositive.R, ColorPositive.G, ColorPositive.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                        Case Else
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorPositive.R, ColorPositive.G, ColorPositive.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.Patterned(PatternPositive)
                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                            .Format.Fill.ForeColor.RGB = RGB(ColorPositive.R, ColorPositive.G, ColorPositive.B)
                    End Select
                End With
            End If
            ' ======================================================== 
            ' Variance Negative Series 
            If PlotVar = True AndAlso Target <> "" Then
                ' The negative series shows the target value at positions 6 and 7, drawn over the
                ' positive series.
                TheSeries7 = IB.NewSeries
                With TheSeries7
                    .Values = ActualVarMinBoName
                    If Ax1 = True Then
                        .XValues = LabelBoName
                    End If
                    .Name = "Negative"
                    .ChartType = XlChartType.xlColumnClustered
                    Select Case PatternInteriorNegative
                        Case 0
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorNegative.R, ColorNegative.G, ColorNegative.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(ColorNegative.R, ColorNegative.G, ColorNegative.B)
                        Case 1
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorNegative.R, ColorNegative.G, ColorNegative.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                        Case Else
                            .Format.Line.Visible = True
                            .Format.Line.ForeColor.RGB = RGB(ColorNegative.R, ColorNegative.G, ColorNegative.B)
                            .Format.Line.Weight = 1
                            .Format.Fill.Patterned(PatternNegative)
                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                            .Format.Fill.ForeColor.RGB = RGB(ColorNegative.R, ColorNegative.G, ColorNegative.B)
                    End Select
                End With
            End If
            ' ========================================================= 
            ' Blank Series
            If Target <> "" Then
            ' Blank is added whenever a target exists, even without PlotVar. It draws the minimum
            ' of actual and target over both variance bars. With actual 80 and target 100, only
            ' the 80-to-100 part of Negative stays visible. With actual 120 and target 100, only
            ' the 100-to-120 part of Positive stays visible.
            TheSeries8 = IB.NewSeries
            With TheSeries8
                .Values = TargetBoName
                If Ax1 = True Then
                    .XValues = LabelBoName
                End If
                .Name = "Blank"
                .ChartType = XlChartType.xlColumnClustered
                ' Blank reuses Actual's pattern and colour, so at positions 6 and 7 it reads as a
                ' continuation of the actual bar beneath it.
                Select Case PatternInteriorActual
                    Case 0
                        .Format.Line.Visible = True
                        .Format.Line.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                        .Format.Line.Weight = 1
                        .Format.Fill.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                    Case 1
                        .Format.Line.Visible = True
                        .Format.Line.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                        .Format.Line.Weight = 1
                        .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                    Case Else
                        .Format.Line.Visible = True
                        .Format.Line.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                        .Format.Line.Weight = 1
                        .Format.Fill.Patterned(PatternActual)
                        .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                        .Format.Fill.ForeColor.RGB = RGB(ColorActual.R, ColorActual.G, ColorActual.B)
                End Select
            End With
            End If
            ' Target Marker Series
            If Target <> "" Then
                If PlotMarker = True Then
                    Dim j As Integer
                    Dim AxisX(1) As Double
                    ' The marker line runs from x=12 to x=10 at the target height. Its end
                    ' arrowhead sits at x=10, the second point, and points back toward the
                    ' columns.
                    AxisX(0) = 12
                    AxisX(1) = 10
                    TheSeries9 = IB.NewSeries
                    With TheSeries9
                        .Values = TargetPointBoName
                        ' The marker reads its two Y values from the named range and takes these
                        ' two X values as a literal array.
                        .XValues = AxisX
                        .Name = "Target marker"
                        .ChartType = XlChartType.xlXYScatter
                        With .Format
                            .Line.Visible = True
                            .Line.ForeColor.RGB = RGB(ColorTarget.R, ColorTarget.G, ColorTarget.B)
                            .Fill.ForeColor.RGB = RGB(ColorTarget.R, ColorTarget.G, ColorTarget.B)
                        End With
                        .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                        With .Format
                            .Line.EndArrowheadStyle = MsoArrowheadStyle.msoArrowheadTriangle
                            .Line.EndArrowheadLength = MsoArrowheadLength.msoArrowheadLengthMedium
                            .Line.EndArrowheadWidth = MsoArrowheadWidth.msoArrowheadWidthMedium
                        End With
                        ' Turning on data labels creates one label per point. The loop then keeps
                        ' only the first label.
                        .HasDataLabels = True
                        DataLabels = .DataLabels
                        Dim str As String = ""
                        Dim max1 As Integer = DataLabels.Count
                        ' The label of the first point, at x=12, gets its text by formula from the
                        ' cell holding "Target". It is styled with the data-label font, placed to
                        ' the right and rotated upward. The second point's label is deleted.
                        For j = 1 To max1
                            If j = 1 Then
                                TheDataLabel = DataLabels.Item(j)
                                TheCell = CalcSheet.Range(Letter9 & RowsCount)
                                str = TheCell.Address
                                TheDataLabel.Formula = "=" & CalcSheet.Name & "!" & str
                                With TheDataLabel
                                    With .Font
                                        .Name = My.Settings.StyleActiveFontDLabelsFont.Name
                                        .Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                        .Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                                        .Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                                        .Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                                        .Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                                        .Color = My.Settings.StyleActiveFontDLabelsColor
                                    End With
                                    With .Format
                                        .Fill.Visible = True
                                        .Fill.ForeColor.RGB = RGB(255, 255, 255)
                                        .SoftEdge.Radius = 2.1
                                    End With
                                    .Position = XlDataLabelPosition.xlLabelPositionRight
                                    .Format.TextFrame2.WordWrap = False
                                    .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                                    .Format.TextFrame2.Orientation = MsoTextOrientation.msoTextOrientationUpward
                                End With
                                TheCell = Nothing
                                TheDataLabel = Nothing
                            Else
                                ' Deleting the label at index j leaves the collection's count
                                ' unchanged for the loop, because max1 was read before the loop
                                ' started.
                                TheDataLabel = DataLabels.Item(j)
                                TheDataLabel.Delete()
                                TheDataLabel = Nothing
                            End If
                        Next j
                        DataLabels = Nothing
                    End With
                End If
            End If
            ' ========================================================= 
            ' Delete first Series 
            If tmpN > 0 Then
                ' Each pass deletes item 1. The new series were appended after any series that
                ' already existed, so the first tmpN passes remove exactly the series that were
                ' there when tmpN was read.
                Dim k As Integer
                Dim [iN] As Integer = tmpN
                For k = 1 To [iN]
                    ' IB.Item(1) is always the front series at the moment of the call. The index
                    ' does not follow k, because each deletion shifts the remaining series
                    ' forward.
                    TheSeries = IB.Item(1)
                    TheSeries.Delete()
                    TheSeries = Nothing
                Next k
            End If

            ' Title and legend are removed so that only the bullet graphic remains in the small
            ' chart.
            With ch
                .PlotVisibleOnly = False
                If ch.HasTitle Then
                    .ChartTitle.Delete()
                End If
                If ch.HasLegend Then
                    .HasLegend = False
                End If
            End With

            TheAxes = ch.Axes(, XlAxisGroup.xlPrimary)
            ' The primary value axis loses its gridlines and is deleted here. Further down it is
            ' switched back on with no tick marks and no line.
            TheAxis = TheAxes._Default(XlAxisType.xlValue, XlAxisGroup.xlPrimary)
            With TheAxis
                .HasMajorGridlines = False
                .HasMinorGridlines = False
                .Delete()
            End With

            Dim Orientation1 As Integer = 0
            ' The baseline is a scatter-with-lines series from (0.5, 0) to (10.5, 0), drawn black
            ' at weight 2 under the columns.
            TheSeries11 = IB.NewSeries
            With TheSeries11
                .Values = BSY
                .XValues = BSX
                .Name = "Axis"
                ' The first line settings hide the line, and the block below then shows it again
                ' in black. The net effect is the solid black baseline.
                .ChartType = XlChartType.xlXYScatterLines
                With .Format
                    .Fill.Visible = False
                    .Line.Visible = False
                End With
                .MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                With .Format.Line
                    .Visible = True
                    .ForeColor.RGB = RGB(0, 0, 0)
                    .Weight = 2
                    .DashStyle = MsoLineDashStyle.msoLineSolid
                    .Style = MsoLineStyle.msoLineSingle
                End With
                .AxisGroup = XlAxisGroup.xlPrimary
            End With
            ' The category axis line is hidden, but its tick labels keep the label font so that a
            ' supplied label can still show.
            TheAxis2 = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
            If Ax1 = True Then
                With TheAxis2
                    .Format.Fill.Visible = False
                    .Format.Line.Visible = False
                    With .TickLabels
                        .Font.Name = My.Settings.StyleActiveFontALabelsFont.Name
                        .Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                        .Font.Bold = My.Settings.StyleActiveFontALabelsFont.Bold
                        .Font.Italic = My.Settings.StyleActiveFontALabelsFont.Italic
                        .Font.Underline = My.Settings.StyleActiveFontALabelsFont.Underline
                        .Font.Strikethrough = My.Settings.StyleActiveFontALabelsFont.Strikeout
                        .Font.Color = My.Settings.StyleActiveFontALabelsColor
                        .Orientation = Orientation1
                    End With
                    ' Labels are shown next to the axis only when Axis1 was given. Otherwise the
                    ' position is set to none, and the axis itself is deleted further down.
                    .TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionNextToAxis
                End With
            Else
                With TheAxis2
                    .Format.Fill.Visible = False
                    .Format.Line.Visible = False
                    With .TickLabels
                        .Font.Name = My.Settings.StyleActiveFontALabelsFont.Name
                        .Font.Size = My.Settings.StyleActiveFontALabelsFont.Size
                        .Font.Bold = My.Settings.StyleActiveFontALabelsFont.Bold
                        .Font.Italic = My.Settings.StyleActiveFontALabelsFont.Italic
                        .Font.Underline = My.Settings.StyleActiveFontALabelsFont.Underline
                        .Font.Strikethrough = My.Settings.StyleActiveFontALabelsFont.Strikeout
                        .Font.Color = My.Settings.StyleActiveFontALabelsColor
                        .Orientation = Orientation1
                    End With
                    ' With no labels supplied, no category text is drawn at all.
                    .TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionNone
                End With
            End If
            ' ======================================================= 
            ' ======================================================= 
            ' ======================================================= Formatting groups
            ' ======================================================= 
            ' ======================================================= 
            If High <> "" Then
                ' Gap and overlap belong to a chart group, so the group is taken from the first
                ' column series that exists, checked in the order High, Mid, Low, Actual.
                TheChartGroup1 = TheSeries1.Parent
            ElseIf Mid <> "" Then
                TheChartGroup1 = TheSeries2.Parent
            ElseIf Low <> "" Then
                TheChartGroup1 = TheSeries3.Parent
            ElseIf Actual <> "" Then
                TheChartGroup1 = TheSeries4.Parent
            End If

            ' Gap 0 and overlap 100 make every column series share one full-width slot per
            ' position. If none of High, Mid, Low or Actual was given, TheChartGroup1 is still
            ' Nothing here, and the exception lands in the Catch, which removes the chart.
            TheChartGroup1.GapWidth = 0
            TheChartGroup1.Overlap = 100

            ' ======================================================= 
            ' ======================================================= 
            ' ======================================================= Formatting Axis
            ' ======================================================= 
            ' ======================================================= 
            If ch.HasLegend Then
                ch.HasLegend = False
            End If

            ' The value axis deleted earlier is switched back on, so the value scale still exists.
            ' The block below then hides its tick marks and line.
            ch.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlPrimary) = True

            If ch.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlPrimary) = True Then
                TheAxis3 = ch.Axes(XlAxisType.xlValue, XlAxisGroup.xlPrimary)
                With TheAxis3
                    .MinorTickMark = XlTickMark.xlTickMarkNone
                    .MajorTickMark = XlTickMark.xlTickMarkNone
                    .Format.Fill.Visible = False
                    .Format.Line.Visible = False
                End With
                TheAxis3 = Nothing
            End If
            ' Any secondary value axis is deleted, so every series is drawn against the primary
            ' value scale alone.
            If ch.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True Then
                TheAxis3 = ch.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                TheAxis3.Delete()
                TheAxis3 = Nothing
            End If
            If Ax1 = False Then
                ' Without labels, the primary category axis is deleted. Any secondary category
                ' axis is removed in every case.
                If ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                    TheAxis3 = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                    TheAxis3.Delete()
                    TheAxis3 = Nothing
                End If
            End If
            If ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlSecondary) = True Then
                TheAxis3 = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlSecondary)
                TheAxis3.Delete()
                TheAxis3 = Nothing
            End If
            ' ======================================================= 
            ' ======================================================= 
            ' ======================================================= Plot Area
            ' ======================================================= 
            ' ======================================================= 
            PlotArea = ch.PlotArea
            ChartArea = ch.ChartArea
            ' Plot area and chart area lose their fill and outline, so only the series themselves
            ' are visible over the worksheet.
            With PlotArea
                .Format.Fill.Visible = False
                .Format.Line.Visible = False
            End With
            With ChartArea
                .Format.Fill.Visible = False
                .Format.Line.Visible = False
            End With
            With PlotArea
                ' The plot area is selected before being resized. It is then pushed slightly past
                ' the chart's top-left and stretched to the chart area's size, so the bullet fills
                ' the chart with no margin.
                .Select()
                .InsideLeft = -2
                .InsideTop = -3
                .Left = -2
                .Top = -3
                .InsideWidth = ChartArea.Width
                .InsideHeight = ChartArea.Height - 1
                .Width = ChartArea.Width
                .Height = ChartArea.Height - 1
            End With
            ' The chart area width is set last, to twice FCWidth, which replaces the 60-point
            ' width used when the chart was added.
            ChartArea.Width = FCWidth * 2
            ' ======================================================= 
            ' ======================================================= 
            ' ======================================================= Finishing
            ' ======================================================= 
            ' ======================================================= 
            TheRange.Select()

        Catch ex As Exception
            ' After a failure the error is logged and the user is told. The chart object holding
            ' the partly built chart is then deleted. Names and calculation-sheet cells written
            ' before the failure stay in the workbook.
            Log.Error(ex, "Error during bullet vertical chart creation (inside sub)")
            Try
                MsgBox(PelreZo.VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, PelreZo.VELBENO_Language.MsgBoxTITLE)
                If Not IsNothing(ch) Then
                    ' ch.Parent is the ChartObject that contains the chart. Deleting it removes
                    ' the chart together with its series and the hidden rectangle.
                    ChartObject1 = ch.Parent
                    ChartObject1.Delete()
                End If
            Catch innerEx As Exception
                ' A failure while deleting the chart is only logged, so the original error
                ' handling still ends normally.
                Log.Error(innerEx, "Inner error while deleting bullet vertical chart due to exception being thrown during creation procedure.")
            Finally
                ' ChartObject1 is released in this inner Finally, whether or not the deletion
                ' succeeded.
                VELBENO_COM.Release(ChartObject1)
            End Try
        Finally
            ' This Finally runs after both success and failure. It hands every COM reference
            ' declared above to VELBENO_COM.Release, including references that were never assigned
            ' and are still Nothing.
            VELBENO_COM.Release(ChartArea)
            VELBENO_COM.Release(PlotArea)
            VELBENO_COM.Release(TheDataLabel)
            VELBENO_COM.Release(DataLabels)
            VELBENO_COM.Release(TheChartGroup2)
            VELBENO_COM.Release(TheChartGroup1)
            VELBENO_COM.Release(TheAxis3)
            VELBENO_COM.Release(TheSeries13)
            VELBENO_COM.Release(TheSeries12)
            VELBENO_COM.Release(TheAxis2)
            VELBENO_COM.Release(TheSeries11)
            VELBENO_COM.Release(TheAxis)
            VELBENO_COM.Release(TheAxes)
            VELBENO_COM.Release(TheSeries3)
            VELBENO_COM.Release(TheSeries2)
            VELBENO_COM.Release(TheSeries1)
            VELBENO_COM.Release(TheSeries4)
            VELBENO_COM.Release(TheSeries5)
            VELBENO_COM.Release(TheSeries6)
            VELBENO_COM.Release(TheSeries7)
            VELBENO_COM.Release(TheSeries8)
            VELBENO_COM.Release(TheSeries9)
            VELBENO_COM.Release(IB)
            VELBENO_COM.Release(TheSeries)
            VELBENO_COM.Release(DP)
            VELBENO_COM.Release(ChartObject)
            VELBENO_COM.Release(ChartObjectCollection)
            VELBENO_COM.Release(trig)
            VELBENO_COM.Release(TheShapes2)
            VELBENO_COM.Release(ch)
            VELBENO_COM.Release(ChartShape)
            VELBENO_COM.Release(TheShapes)
            VELBENO_COM.Release(ChartDBName5)
            VELBENO_COM.Release(ChartDBNameBT)
            VELBENO_COM.Release(DBName4)
            VELBENO_COM.Release(DBNameBT)
            VELBENO_COM.Release(DBName5)
            VELBENO_COM.Release(DBName3c)
            VELBENO_COM.Release(DBName3b)
            VELBENO_COM.Release(ChartDBName1)
            VELBENO_COM.Release(ChartDBName2)
            VELBENO_COM.Release(ChartDBName3)
            VELBENO_COM.Release(ChartDBName4)
            VELBENO_COM.Release(DBName2)
            VELBENO_COM.Release(DBName1)
            VELBENO_COM.Release(DBName3)
            VELBENO_COM.Release(DBName3a)
            VELBENO_COM.Release(PivotCell3)
            VELBENO_COM.Release(PivotCell2)
            VELBENO_COM.Release(SheetCells)
            VELBENO_COM.Release(UpCell2)
            VELBENO_COM.Release(TheError)
            VELBENO_COM.Release(TheCell5)
            VELBENO_COM.Release(TheCell1)
            VELBENO_COM.Release(EndCell3)
            VELBENO_COM.Release(EndCell2)
            VELBENO_COM.Release(TheCell)
            VELBENO_COM.Release(SourceCell)
            VELBENO_COM.Release(ArgCell)
            VELBENO_COM.Release(TgtCell)
            VELBENO_COM.Release(BegCell)
            VELBENO_COM.Release(EndCell1)
            VELBENO_COM.Release(Sheet1)
            VELBENO_COM.Release(PivotCell)
            VELBENO_COM.Release(CtrlSource)
            VELBENO_COM.Release(Axis2SourceRange)
            VELBENO_COM.Release(Axis1LabelsSourceRange)
            VELBENO_COM.Release(Axis2LabelsSourceRange)
            VELBENO_COM.Release(AuxRange)
            VELBENO_COM.Release(FirstCell)
            VELBENO_COM.Release(TheRange)
            VELBENO_COM.Release(Axis1SourceRange)
            VELBENO_COM.Release(LowSourceRange)
            VELBENO_COM.Release(MidSourceRange)
            VELBENO_COM.Release(HighSourceRange)
            VELBENO_COM.Release(ActualSourceRange)
            VELBENO_COM.Release(TargetSourceRange)
            VELBENO_COM.Release(TheName)
            VELBENO_COM.Release(CalcSheet)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(CurrentWorksheet)
            VELBENO_COM.Release(CurrentWorkbook)

        End Try

    End Sub

End Class
