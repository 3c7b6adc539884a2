Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
Imports System.Text.RegularExpressions
Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Handles BtnUpdate.Click. The method validates every input on the pane, then locates the
    ''' custom chart from the current selection. In pivot mode it rewrites the chart's defined names
    ''' and refreshes the chart; in standard mode it refreshes from the typed ranges. A failed check
    ''' shows a message and leaves at Exit Try, so nothing in the workbook changes. A failure after
    ''' the checks is only logged.
    ''' </summary>
    Private Sub BtnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles BtnUpdate.Click
        ' BEG is logged before any Excel object is read, so it appears even when the first check
        ' refuses the run. The END entry sits after the Try block. A run that leaves through Exit
        ' Try, one that finishes normally and one caught by the outer Catch therefore each log
        ' both entries, which brackets every attempted update in the log.
        Log.InfoExtended("BEG")
        ' The application object comes from AddinModule and is not released in Finally.
        Dim XLApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' Each COM reference starts as Nothing, so the Finally block can hand every one of them to
        ' Release however far the method got before it left. A variable whose step was never
        ' reached is passed along still holding Nothing.
        Dim XLWb As Excel.Workbook = Nothing
        Dim XLSh As Excel.Worksheet = Nothing
        ' Sel is typed Object because the selection can be a range, a chart element or any other
        ' object Excel allows. Its class is tested by name further down, and only after that test
        ' is it assigned to a typed ChartArea or PlotArea variable.
        Dim Sel As Object = Nothing
        Dim XLCa As Excel.ChartArea = Nothing
        Dim XLPa As Excel.PlotArea = Nothing
        ' XLCh is the chart reached through the selected element. It is the first argument of
        ' every refresh call below, and its own Shapes collection supplies the name used to choose
        ' the chart type.
        Dim XLCh As Excel.Chart = Nothing
        ' XLSs and XLSp are set only after the selection has been confirmed as a chart area or a
        ' plot area. For any other selection they stay Nothing until Finally.
        Dim XLSs As Excel.Shapes = Nothing
        Dim XLSp As Excel.Shape = Nothing

        ' XLNs is read from the active workbook inside whichever Case runs, and that Case fills
        ' some of XLN1 to XLN8. COLUMN, BAR, TORNADO and the variance and football types use two,
        ' the waterfall types one, LINE and STEP six, and the stacked types all eight. The
        ' variables a Case does not use stay Nothing.
        Dim XLNs As Excel.Names = Nothing
        Dim XLN1 As Excel.Name = Nothing
        Dim XLN2 As Excel.Name = Nothing
        Dim XLN3 As Excel.Name = Nothing
        Dim XLN4 As Excel.Name = Nothing
        Dim XLN5 As Excel.Name = Nothing
        Dim XLN6 As Excel.Name = Nothing
        Dim XLN7 As Excel.Name = Nothing
        Dim XLN8 As Excel.Name = Nothing

        ' Rng is used only by the category-length count. The equal-length check for the variance
        ' and football types uses its own locals, Range1 and Range2.
        Dim Rng As Excel.Range = Nothing
        ' title_left and title_right are assigned only in the pivot TORNADO Case, where
        ' TopLabCheckInt decides their values. No other path assigns or reads them.
        Dim title_left As String
        Dim title_right As String

        ' Everything from the protection check to the refresh calls runs inside this one Try. Exit
        ' Try anywhere in it jumps straight to Finally, and from there to the END log line.
        Try
            ' The protection check uses the active workbook and sheet. The defined names are then
            ' taken from that same workbook, while the chart comes from the selection. With no
            ' workbook open, ActiveWorkbook is Nothing, the first property read raises, and the
            ' outer Catch logs it.
            XLWb = XLApp.ActiveWorkbook
            ' ActiveSheet comes back as Object. Assigning it to a Worksheet variable needs the
            ' active sheet to be a worksheet; when it is not, the conversion raises and the outer
            ' Catch logs it before any input is examined.
            XLSh = XLApp.ActiveSheet
            'PROTECTIONS CHECK
            If XLWb.ProtectWindows = True Or XLWb.ProtectStructure = True Or XLSh.ProtectContents = True Or
          XLSh.ProtectDrawingObjects = True Or XLSh.ProtectScenarios = True Then
                ' Exit Try jumps to Finally, so screen updating and the releases run on every
                ' early exit as well.
                MsgBox(VELBENO_Language.MsgCreateWbProt, vbInformation, VELBENO_Language.MsgBoxTITLE)
                ' Any one of the five flags is enough to refuse. A workbook with protected
                ' structure is stopped even when the sheet itself is unprotected. No text box has
                ' been read yet, so in that case incomplete inputs are never reported.
                Exit Try
            End If

            '*************
            'if standard
            '*************
            If PanelStandardColumnsFront.Visible Then
                ' The message appears only when all four boxes are blank, so one filled box is
                ' enough. The rule applies only while the front panel is visible.
                If TxtFront1.Text = "" And TxtFront2.Text = "" And TxtFront3.Text = "" And TxtFront4.Text = "" Then
                    ' Every blank-group check in this method shows this same MsgStandardDataEmpty
                    ' text, so the message does not say which group is empty. The groups are
                    ' tested in the order front, back, category, lines, layers, and the first
                    ' empty one stops the method.
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' The same all-blank rule applies to the back boxes, only while their panel is
            ' visible.
            If PanelStandardColumnsBack.Visible Then
                ' The back group is tested on its own. With both the front and back panels
                ' visible, each needs at least one filled box, so a filled front group does not
                ' make up for an empty back group.
                If TxtBack1.Text = "" And TxtBack2.Text = "" And TxtBack3.Text = "" And TxtBack4.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' The same rule applies to the four category boxes, only while the category panel is
            ' visible.
            If PanelStandardCategory.Visible Then
                ' While the category panel is hidden, the four category boxes need not be filled
                ' here. Any text left in them still goes through DataCheck further down.
                If TxtXaxis1.Text = "" And TxtXaxis2.Text = "" And TxtXaxis3.Text = "" And TxtXaxis4.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' Only lines whose number is in LineList (1 to 6) must have at least one filled box;
            ' unlisted lines are not checked here.
            If LineList.Contains(1) Then
                ' Membership in LineList decides whether a line is tested, not whether its panel
                ' is shown. A line number left in the list therefore needs a filled box whatever
                ' the pane displays.
                If TxtLine11.Text = "" And TxtLine12.Text = "" And TxtLine13.Text = "" And TxtLine14.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LineList.Contains(2) Then
                If TxtLine21.Text = "" And TxtLine22.Text = "" And TxtLine23.Text = "" And TxtLine24.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' The lines are tested in order from 1 to 6. When several listed lines are empty, only
            ' one message appears and the method ends at the first of them.
            If LineList.Contains(3) Then
                If TxtLine31.Text = "" And TxtLine32.Text = "" And TxtLine33.Text = "" And TxtLine34.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LineList.Contains(4) Then
                If TxtLine41.Text = "" And TxtLine42.Text = "" And TxtLine43.Text = "" And TxtLine44.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LineList.Contains(5) Then
                If TxtLine51.Text = "" And TxtLine52.Text = "" And TxtLine53.Text = "" And TxtLine54.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LineList.Contains(6) Then
                If TxtLine61.Text = "" And TxtLine62.Text = "" And TxtLine63.Text = "" And TxtLine64.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' The same rule applies to layers 1 to 8 through LayerList.
            If LayerList.Contains(1) Then
                ' LayerList works for layers the way LineList works for lines. A layer number
                ' outside 1 to 8 matches none of these checks.
                If TxtLayer11.Text = "" And TxtLayer12.Text = "" And TxtLayer13.Text = "" And TxtLayer14.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' Example: with LayerList holding only 2, layer 1 may be blank, while layer 2 needs at
            ' least one of TxtLayer21 to TxtLayer24 filled.
            If LayerList.Contains(2) Then
                If TxtLayer21.Text = "" And TxtLayer22.Text = "" And TxtLayer23.Text = "" And TxtLayer24.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LayerList.Contains(3) Then
                If TxtLayer31.Text = "" And TxtLayer32.Text = "" And TxtLayer33.Text = "" And TxtLayer34.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LayerList.Contains(4) Then
                If TxtLayer41.Text = "" And TxtLayer42.Text = "" And TxtLayer43.Text = "" And TxtLayer44.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LayerList.Contains(5) Then
                If TxtLayer51.Text = "" And TxtLayer52.Text = "" And TxtLayer53.Text = "" And TxtLayer54.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LayerList.Contains(6) Then
                If TxtLayer61.Text = "" And TxtLayer62.Text = "" And TxtLayer63.Text = "" And TxtLayer64.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            If LayerList.Contains(7) Then
                If TxtLayer71.Text = "" And TxtLayer72.Text = "" And TxtLayer73.Text = "" And TxtLayer74.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' Layer 8 is the last blank-group check. Past this point every listed line and layer,
            ' and every visible front, back or category panel, holds at least one non-blank box.
            If LayerList.Contains(8) Then
                If TxtLayer81.Text = "" And TxtLayer82.Text = "" And TxtLayer83.Text = "" And TxtLayer84.Text = "" Then
                    MsgBox(VELBENO_Language.MsgStandardDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' DataCheck runs on every non-blank box, whatever the panel visibility or list
            ' membership. The first box it rejects ends the method; this method shows no message
            ' of its own for that case.
            If TxtFront1.Text <> "" Then
                ' DataCheck receives only the box text and a flag. The call order decides which
                ' box is reported first when several would be rejected: front, back, category, top
                ' labels, lines, then layers.
                If DataCheck(TxtFront1.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtFront2.Text <> "" Then
                ' Each front box is tested on its own, so gaps are allowed. For example, TxtFront3
                ' filled while TxtFront1 and TxtFront2 are blank runs DataCheck once, for box 3
                ' only.
                If DataCheck(TxtFront2.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtFront3.Text <> "" Then
                If DataCheck(TxtFront3.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtFront4.Text <> "" Then
                If DataCheck(TxtFront4.Text, False) = False Then
                    Exit Try
                End If
            End If
            ' The back boxes pass the same False flag as the front boxes. They are checked even
            ' while the back panel is hidden, so text left in a hidden back box can still stop the
            ' update.
            If TxtBack1.Text <> "" Then
                If DataCheck(TxtBack1.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtBack2.Text <> "" Then
                If DataCheck(TxtBack2.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtBack3.Text <> "" Then
                If DataCheck(TxtBack3.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtBack4.Text <> "" Then
                If DataCheck(TxtBack4.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtXaxis1.Text <> "" Then
                ' The category boxes and the two top label boxes pass True as the second argument,
                ' while all series boxes pass False.
                If DataCheck(TxtXaxis1.Text, True) = False Then
                    Exit Try
                End If
            End If
            If TxtXaxis2.Text <> "" Then
                ' All four category boxes are checked before the top labels and before any line or
                ' layer box. A category problem is therefore met before any line or layer text is
                ' looked at.
                If DataCheck(TxtXaxis2.Text, True) = False Then
                    Exit Try
                End If
            End If
            If TxtXaxis3.Text <> "" Then
                If DataCheck(TxtXaxis3.Text, True) = False Then
                    Exit Try
                End If
            End If
            If TxtXaxis4.Text <> "" Then
                If DataCheck(TxtXaxis4.Text, True) = False Then
                    Exit Try
                End If
            End If
            ' The top label boxes are checked even when the chart type is not a tornado.
            If TxtTopLabelLeft.Text <> "" Then
                If DataCheck(TxtTopLabelLeft.Text, True) = False Then
                    Exit Try
                End If
            End If
            If TxtTopLabelRight.Text <> "" Then
                ' A blank top label box skips DataCheck entirely. In the pivot TORNADO branch with
                ' TopLabCheckInt set to 0, that empty text is later passed on as the title.
                If DataCheck(TxtTopLabelRight.Text, True) = False Then
                    Exit Try
                End If
            End If
            ' The 24 line boxes are checked line by line, positions 1 to 4 within each line.
            ' TxtLine14 is therefore checked before TxtLine21.
            If TxtLine11.Text <> "" Then
                If DataCheck(TxtLine11.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine12.Text <> "" Then
                If DataCheck(TxtLine12.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine13.Text <> "" Then
                If DataCheck(TxtLine13.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine14.Text <> "" Then
                If DataCheck(TxtLine14.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine21.Text <> "" Then
                If DataCheck(TxtLine21.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine22.Text <> "" Then
                If DataCheck(TxtLine22.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine23.Text <> "" Then
                If DataCheck(TxtLine23.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine24.Text <> "" Then
                If DataCheck(TxtLine24.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine31.Text <> "" Then
                If DataCheck(TxtLine31.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine32.Text <> "" Then
                If DataCheck(TxtLine32.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine33.Text <> "" Then
                If DataCheck(TxtLine33.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine34.Text <> "" Then
                If DataCheck(TxtLine34.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine41.Text <> "" Then
                If DataCheck(TxtLine41.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine42.Text <> "" Then
                If DataCheck(TxtLine42.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine43.Text <> "" Then
                If DataCheck(TxtLine43.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine44.Text <> "" Then
                If DataCheck(TxtLine44.Text, False) = False Then
                    Exit Try
                End If
            End If
            ' Every line box passes the False flag, listed or not, the same as the front and back
            ' boxes.
            If TxtLine51.Text <> "" Then
                If DataCheck(TxtLine51.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine52.Text <> "" Then
                If DataCheck(TxtLine52.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine53.Text <> "" Then
                If DataCheck(TxtLine53.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine54.Text <> "" Then
                If DataCheck(TxtLine54.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine61.Text <> "" Then
                If DataCheck(TxtLine61.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine62.Text <> "" Then
                If DataCheck(TxtLine62.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine63.Text <> "" Then
                If DataCheck(TxtLine63.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLine64.Text <> "" Then
                If DataCheck(TxtLine64.Text, False) = False Then
                    Exit Try
                End If
            End If

            ' The 32 layer boxes follow the same order: layer 1, positions 1 to 4, first, then
            ' layer 2, and so on up to layer 8.
            If TxtLayer11.Text <> "" Then
                If DataCheck(TxtLayer11.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer12.Text <> "" Then
                If DataCheck(TxtLayer12.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer13.Text <> "" Then
                If DataCheck(TxtLayer13.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer14.Text <> "" Then
                If DataCheck(TxtLayer14.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer21.Text <> "" Then
                If DataCheck(TxtLayer21.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer22.Text <> "" Then
                If DataCheck(TxtLayer22.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer23.Text <> "" Then
                If DataCheck(TxtLayer23.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer24.Text <> "" Then
                If DataCheck(TxtLayer24.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer31.Text <> "" Then
                If DataCheck(TxtLayer31.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer32.Text <> "" Then
                If DataCheck(TxtLayer32.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer33.Text <> "" Then
                If DataCheck(TxtLayer33.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer34.Text <> "" Then
                If DataCheck(TxtLayer34.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer41.Text <> "" Then
                If DataCheck(TxtLayer41.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer42.Text <> "" Then
                If DataCheck(TxtLayer42.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer43.Text <> "" Then
                If DataCheck(TxtLayer43.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer44.Text <> "" Then
                If DataCheck(TxtLayer44.Text, False) = False Then
                    Exit Try
                End If
            End If
            ' The chart type is read from the shape name only after all these checks. Line and
            ' layer boxes are therefore validated even for a chart type that never reads them,
            ' such as COLUMN.
            If TxtLayer51.Text <> "" Then
                If DataCheck(TxtLayer51.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer52.Text <> "" Then
                If DataCheck(TxtLayer52.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer53.Text <> "" Then
                If DataCheck(TxtLayer53.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer54.Text <> "" Then
                If DataCheck(TxtLayer54.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer61.Text <> "" Then
                If DataCheck(TxtLayer61.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer62.Text <> "" Then
                If DataCheck(TxtLayer62.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer63.Text <> "" Then
                If DataCheck(TxtLayer63.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer64.Text <> "" Then
                If DataCheck(TxtLayer64.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer71.Text <> "" Then
                If DataCheck(TxtLayer71.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer72.Text <> "" Then
                If DataCheck(TxtLayer72.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer73.Text <> "" Then
                If DataCheck(TxtLayer73.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer74.Text <> "" Then
                If DataCheck(TxtLayer74.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer81.Text <> "" Then
                If DataCheck(TxtLayer81.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer82.Text <> "" Then
                If DataCheck(TxtLayer82.Text, False) = False Then
                    Exit Try
                End If
            End If
            If TxtLayer83.Text <> "" Then
                If DataCheck(TxtLayer83.Text, False) = False Then
                    Exit Try
                End If
            End If
            ' The eight layer label boxes are not passed to DataCheck. They reach the standard
            ' stacked refresh calls exactly as typed.
            If TxtLayer84.Text <> "" Then
                If DataCheck(TxtLayer84.Text, False) = False Then
                    Exit Try
                End If
            End If

            'CONTROLLO SE LO STANDARD È TROPPO LUNGO
            Dim ControlStandardCat As Integer = 0
            ' There are seventeen counters in all: the category total plus sixteen series totals
            ' (front, back, six lines, eight layers). Each starts at 0 and changes only if its
            ' group is counted inside the block below.
            Dim ControlStandardFrontCol1 As Integer = 0
            Dim ControlStandardFrontCol2 As Integer = 0
            Dim ControlStandardFrontLine_1 As Integer = 0
            Dim ControlStandardFrontLine_2 As Integer = 0
            Dim ControlStandardFrontLine_3 As Integer = 0
            Dim ControlStandardFrontLine_4 As Integer = 0
            Dim ControlStandardFrontLine_5 As Integer = 0
            Dim ControlStandardFrontLine_6 As Integer = 0
            Dim ControlStandardFrontLayer_1 As Integer = 0
            Dim ControlStandardFrontLayer_2 As Integer = 0
            Dim ControlStandardFrontLayer_3 As Integer = 0
            Dim ControlStandardFrontLayer_4 As Integer = 0
            Dim ControlStandardFrontLayer_5 As Integer = 0
            Dim ControlStandardFrontLayer_6 As Integer = 0
            Dim ControlStandardFrontLayer_7 As Integer = 0
            Dim ControlStandardFrontLayer_8 As Integer = 0

            ' All counting below sits inside this If. With the category panel hidden, no range is
            ' resolved and the too-long check is skipped entirely.
            If PanelStandardCategory.Visible = True Then
                If TxtXaxis1.Text <> "" Then
                    ' XLApp.Range resolves the typed text the way Excel does, so an address
                    ' without a sheet name refers to the active sheet. Text Excel cannot parse
                    ' raises, and the outer Catch logs it without a message to the user.
                    Rng = XLApp.Range(TxtXaxis1.Text)
                    ' Counts add up across the four boxes of one group. For example, A1:A5 in one
                    ' box and C1:C3 in another give 8.
                    ControlStandardCat = ControlStandardCat + Rng.Count
                    ' Rng is cleared after each count, so the Release in Finally only meets a
                    ' range that was still held when an exception interrupted the counting.
                    Rng = Nothing
                End If
                ' Count gives the number of cells, not rows. A block such as A1:B3 would add 6 to
                ' the category total.
                If TxtXaxis2.Text <> "" Then
                    Rng = XLApp.Range(TxtXaxis2.Text)
                    ControlStandardCat = ControlStandardCat + Rng.Count
                    Rng = Nothing
                End If
                ' Range.Count is a 32-bit value. A reference to a whole sheet has more cells than
                ' it can hold, so reading Count raises, and the outer Catch logs it with no
                ' message.
                If TxtXaxis3.Text <> "" Then
                    Rng = XLApp.Range(TxtXaxis3.Text)
                    ControlStandardCat = ControlStandardCat + Rng.Count
                    Rng = Nothing
                End If
                ' The sum does not look for overlap. A1:A5 typed into both TxtXaxis1 and TxtXaxis2
                ' gives a category total of 10.
                If TxtXaxis4.Text <> "" Then
                    Rng = XLApp.Range(TxtXaxis4.Text)
                    ControlStandardCat = ControlStandardCat + Rng.Count
                    Rng = Nothing
                End If

                ' Front boxes are counted here only while the front panel is visible. The
                ' equal-length check for the variance and football types further down sums the
                ' same boxes whatever the visibility.
                If PanelStandardColumnsFront.Visible = True Then
                    If TxtFront1.Text <> "" Then
                        Rng = XLApp.Range(TxtFront1.Text)
                        ' The front columns total goes to ControlStandardFrontCol1 and the back
                        ' total to ControlStandardFrontCol2. Both are compared against the
                        ' category count below.
                        ControlStandardFrontCol1 = ControlStandardFrontCol1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtFront2.Text <> "" Then
                        Rng = XLApp.Range(TxtFront2.Text)
                        ControlStandardFrontCol1 = ControlStandardFrontCol1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtFront3.Text <> "" Then
                        Rng = XLApp.Range(TxtFront3.Text)
                        ControlStandardFrontCol1 = ControlStandardFrontCol1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtFront4.Text <> "" Then
                        Rng = XLApp.Range(TxtFront4.Text)
                        ControlStandardFrontCol1 = ControlStandardFrontCol1 + Rng.Count
                        Rng = Nothing
                    End If
                End If

                ' While the back panel is hidden, ControlStandardFrontCol2 stays 0 even if back
                ' boxes hold text, and the comparison treats that 0 like any other short series.
                If PanelStandardColumnsBack.Visible = True Then
                    If TxtBack1.Text <> "" Then
                        Rng = XLApp.Range(TxtBack1.Text)
                        ControlStandardFrontCol2 = ControlStandardFrontCol2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtBack2.Text <> "" Then
                        Rng = XLApp.Range(TxtBack2.Text)
                        ControlStandardFrontCol2 = ControlStandardFrontCol2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtBack3.Text <> "" Then
                        Rng = XLApp.Range(TxtBack3.Text)
                        ControlStandardFrontCol2 = ControlStandardFrontCol2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtBack4.Text <> "" Then
                        Rng = XLApp.Range(TxtBack4.Text)
                        ControlStandardFrontCol2 = ControlStandardFrontCol2 + Rng.Count
                        Rng = Nothing
                    End If
                End If

                ' Lines are counted only when their number is in LineList, matching the blank
                ' check above. A listed line with all four boxes blank never reaches here, because
                ' that check already ended the method.
                If LineList.Contains(1) Then
                    If TxtLine11.Text <> "" Then
                        Rng = XLApp.Range(TxtLine11.Text)
                        ControlStandardFrontLine_1 = ControlStandardFrontLine_1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine12.Text <> "" Then
                        Rng = XLApp.Range(TxtLine12.Text)
                        ControlStandardFrontLine_1 = ControlStandardFrontLine_1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine13.Text <> "" Then
                        Rng = XLApp.Range(TxtLine13.Text)
                        ControlStandardFrontLine_1 = ControlStandardFrontLine_1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine14.Text <> "" Then
                        Rng = XLApp.Range(TxtLine14.Text)
                        ControlStandardFrontLine_1 = ControlStandardFrontLine_1 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LineList.Contains(2) Then
                    If TxtLine21.Text <> "" Then
                        Rng = XLApp.Range(TxtLine21.Text)
                        ControlStandardFrontLine_2 = ControlStandardFrontLine_2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine22.Text <> "" Then
                        Rng = XLApp.Range(TxtLine22.Text)
                        ControlStandardFrontLine_2 = ControlStandardFrontLine_2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine23.Text <> "" Then
                        Rng = XLApp.Range(TxtLine23.Text)
                        ControlStandardFrontLine_2 = ControlStandardFrontLine_2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine24.Text <> "" Then
                        Rng = XLApp.Range(TxtLine24.Text)
                        ControlStandardFrontLine_2 = ControlStandardFrontLine_2 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LineList.Contains(3) Then
                    If TxtLine31.Text <> "" Then
                        Rng = XLApp.Range(TxtLine31.Text)
                        ControlStandardFrontLine_3 = ControlStandardFrontLine_3 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine32.Text <> "" Then
                        Rng = XLApp.Range(TxtLine32.Text)
                        ControlStandardFrontLine_3 = ControlStandardFrontLine_3 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine33.Text <> "" Then
                        Rng = XLApp.Range(TxtLine33.Text)
                        ControlStandardFrontLine_3 = ControlStandardFrontLine_3 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine34.Text <> "" Then
                        Rng = XLApp.Range(TxtLine34.Text)
                        ControlStandardFrontLine_3 = ControlStandardFrontLine_3 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                ' A line whose number is missing from LineList keeps its counter at 0 even when
                ' its boxes hold text.
                If LineList.Contains(4) Then
                    If TxtLine41.Text <> "" Then
                        Rng = XLApp.Range(TxtLine41.Text)
                        ControlStandardFrontLine_4 = ControlStandardFrontLine_4 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine42.Text <> "" Then
                        Rng = XLApp.Range(TxtLine42.Text)
                        ControlStandardFrontLine_4 = ControlStandardFrontLine_4 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine43.Text <> "" Then
                        Rng = XLApp.Range(TxtLine43.Text)
                        ControlStandardFrontLine_4 = ControlStandardFrontLine_4 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine44.Text <> "" Then
                        Rng = XLApp.Range(TxtLine44.Text)
                        ControlStandardFrontLine_4 = ControlStandardFrontLine_4 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LineList.Contains(5) Then
                    If TxtLine51.Text <> "" Then
                        Rng = XLApp.Range(TxtLine51.Text)
                        ControlStandardFrontLine_5 = ControlStandardFrontLine_5 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine52.Text <> "" Then
                        Rng = XLApp.Range(TxtLine52.Text)
                        ControlStandardFrontLine_5 = ControlStandardFrontLine_5 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine53.Text <> "" Then
                        Rng = XLApp.Range(TxtLine53.Text)
                        ControlStandardFrontLine_5 = ControlStandardFrontLine_5 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine54.Text <> "" Then
                        Rng = XLApp.Range(TxtLine54.Text)
                        ControlStandardFrontLine_5 = ControlStandardFrontLine_5 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LineList.Contains(6) Then
                    If TxtLine61.Text <> "" Then
                        Rng = XLApp.Range(TxtLine61.Text)
                        ControlStandardFrontLine_6 = ControlStandardFrontLine_6 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine62.Text <> "" Then
                        Rng = XLApp.Range(TxtLine62.Text)
                        ControlStandardFrontLine_6 = ControlStandardFrontLine_6 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine63.Text <> "" Then
                        Rng = XLApp.Range(TxtLine63.Text)
                        ControlStandardFrontLine_6 = ControlStandardFrontLine_6 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLine64.Text <> "" Then
                        Rng = XLApp.Range(TxtLine64.Text)
                        ControlStandardFrontLine_6 = ControlStandardFrontLine_6 + Rng.Count
                        Rng = Nothing
                    End If
                End If

                ' Layers 1 to 8 follow the same rule with LayerList.
                If LayerList.Contains(1) Then
                    ' Example: layers 1 and 2 listed, each with 12 cells, and front and back
                    ' hidden. Against 12 category cells, 12 > 12 is False for those layers, so the
                    ' update continues.
                    If TxtLayer11.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer11.Text)
                        ControlStandardFrontLayer_1 = ControlStandardFrontLayer_1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer12.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer12.Text)
                        ControlStandardFrontLayer_1 = ControlStandardFrontLayer_1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer13.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer13.Text)
                        ControlStandardFrontLayer_1 = ControlStandardFrontLayer_1 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer14.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer14.Text)
                        ControlStandardFrontLayer_1 = ControlStandardFrontLayer_1 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LayerList.Contains(2) Then
                    If TxtLayer21.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer21.Text)
                        ControlStandardFrontLayer_2 = ControlStandardFrontLayer_2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer22.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer22.Text)
                        ControlStandardFrontLayer_2 = ControlStandardFrontLayer_2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer23.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer23.Text)
                        ControlStandardFrontLayer_2 = ControlStandardFrontLayer_2 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer24.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer24.Text)
                        ControlStandardFrontLayer_2 = ControlStandardFrontLayer_2 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LayerList.Contains(3) Then
                    If TxtLayer31.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer31.Text)
                        ControlStandardFrontLayer_3 = ControlStandardFrontLayer_3 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer32.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer32.Text)
                        ControlStandardFrontLayer_3 = ControlStandardFrontLayer_3 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer33.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer33.Text)
                        ControlStandardFrontLayer_3 = ControlStandardFrontLayer_3 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer34.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer34.Text)
                        ControlStandardFrontLayer_3 = ControlStandardFrontLayer_3 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LayerList.Contains(4) Then
                    If TxtLayer41.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer41.Text)
                        ControlStandardFrontLayer_4 = ControlStandardFrontLayer_4 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer42.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer42.Text)
                        ControlStandardFrontLayer_4 = ControlStandardFrontLayer_4 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer43.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer43.Text)
                        ControlStandardFrontLayer_4 = ControlStandardFrontLayer_4 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer44.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer44.Text)
                        ControlStandardFrontLayer_4 = ControlStandardFrontLayer_4 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LayerList.Contains(5) Then
                    If TxtLayer51.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer51.Text)
                        ControlStandardFrontLayer_5 = ControlStandardFrontLayer_5 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer52.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer52.Text)
                        ControlStandardFrontLayer_5 = ControlStandardFrontLayer_5 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer53.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer53.Text)
                        ControlStandardFrontLayer_5 = ControlStandardFrontLayer_5 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer54.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer54.Text)
                        ControlStandardFrontLayer_5 = ControlStandardFrontLayer_5 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LayerList.Contains(6) Then
                    If TxtLayer61.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer61.Text)
                        ControlStandardFrontLayer_6 = ControlStandardFrontLayer_6 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer62.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer62.Text)
                        ControlStandardFrontLayer_6 = ControlStandardFrontLayer_6 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer63.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer63.Text)
                        ControlStandardFrontLayer_6 = ControlStandardFrontLayer_6 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer64.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer64.Text)
                        ControlStandardFrontLayer_6 = ControlStandardFrontLayer_6 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                If LayerList.Contains(7) Then
                    If TxtLayer71.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer71.Text)
                        ControlStandardFrontLayer_7 = ControlStandardFrontLayer_7 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer72.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer72.Text)
                        ControlStandardFrontLayer_7 = ControlStandardFrontLayer_7 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer73.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer73.Text)
                        ControlStandardFrontLayer_7 = ControlStandardFrontLayer_7 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer74.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer74.Text)
                        ControlStandardFrontLayer_7 = ControlStandardFrontLayer_7 + Rng.Count
                        Rng = Nothing
                    End If
                End If
                ' Layer 8 is the last group counted. The comparison below reads all seventeen
                ' totals, including those no box contributed to.
                If LayerList.Contains(8) Then
                    If TxtLayer81.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer81.Text)
                        ControlStandardFrontLayer_8 = ControlStandardFrontLayer_8 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer82.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer82.Text)
                        ControlStandardFrontLayer_8 = ControlStandardFrontLayer_8 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer83.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer83.Text)
                        ControlStandardFrontLayer_8 = ControlStandardFrontLayer_8 + Rng.Count
                        Rng = Nothing
                    End If
                    If TxtLayer84.Text <> "" Then
                        Rng = XLApp.Range(TxtLayer84.Text)
                        ControlStandardFrontLayer_8 = ControlStandardFrontLayer_8 + Rng.Count
                        Rng = Nothing
                    End If
                End If

                ' The message appears only when the category cell count is larger than every
                ' series total. That includes totals left at 0 because their panel is hidden or
                ' their line or layer number is not listed. Example: 12 category cells, front 12,
                ' back hidden: 12 > 12 is False, so the check passes. With front 10, back hidden
                ' and no lines or layers, 12 exceeds every total and the update stops. A category
                ' equal to or shorter than any one series always passes.
                If ControlStandardCat > ControlStandardFrontCol1 And ControlStandardCat > ControlStandardFrontCol2 And ControlStandardCat > ControlStandardFrontLine_1 And ControlStandardCat > ControlStandardFrontLine_2 And ControlStandardCat > ControlStandardFrontLine_3 And ControlStandardCat > ControlStandardFrontLine_4 And ControlStandardCat > ControlStandardFrontLine_5 And ControlStandardCat > ControlStandardFrontLine_6 And ControlStandardCat > ControlStandardFrontLayer_1 And ControlStandardCat > ControlStandardFrontLayer_2 And ControlStandardCat > ControlStandardFrontLayer_3 And ControlStandardCat > ControlStandardFrontLayer_4 And ControlStandardCat > ControlStandardFrontLayer_5 And ControlStandardCat > ControlStandardFrontLayer_6 And ControlStandardCat > ControlStandardFrontLayer_7 And ControlStandardCat > ControlStandardFrontLayer_8 Then
                    ' This message ends the method before screen updating is turned off and before
                    ' the selection is read, so the chart is not touched.
                    MsgBox(VELBENO_Language.MsgStandardAxisTooLong, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' The pivot checks come after the standard ones, so the standard range checks have
            ' already run in pivot mode as well.
            If isPivot Then
                ' A visible panel with an empty combo blocks the update; hidden panels are not
                ' checked.
                If PanelPivotMain.Visible = True And CbxDataPivotName.Text = "" Then
                    ' Only an empty text is refused. Any other text in CbxDataPivotName passes
                    ' here and is parsed by the bracket pattern later, inside the Case for the
                    ' chart type.
                    MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

                ' The front and back field combos are required only while their pivot panels are
                ' visible. For example, with the back panel hidden, an empty back combo does not
                ' stop a waterfall chart, whose Case reads only the front field.
                If PanelPivotColumnsFront.Visible = True And CbxDataFrontColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

                If PanelPivotColumnsBack.Visible = True And CbxDataBackColumnName.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

                ' Pivot line n needs CbxDataPivotNamen only while PanelPivotLinen is visible. The
                ' pivot checks go by panel visibility, while the standard line checks went by
                ' LineList.
                If PanelPivotLine1.Visible = True And CbxDataPivotName1.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLine2.Visible = True And CbxDataPivotName2.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLine3.Visible = True And CbxDataPivotName3.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLine4.Visible = True And CbxDataPivotName4.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLine5.Visible = True And CbxDataPivotName5.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLine6.Visible = True And CbxDataPivotName6.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If

                ' Layer combos are checked panel by panel, so only the visible layer panels need a
                ' field.
                If PanelPivotLayer1.Visible = True And CbxLayerPivotName1.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                ' Layers 2 to 8 follow the same visible-panel rule. None of these pivot checks
                ' reads LayerList.
                If PanelPivotLayer2.Visible = True And CbxLayerPivotName2.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLayer3.Visible = True And CbxLayerPivotName3.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLayer4.Visible = True And CbxLayerPivotName4.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLayer5.Visible = True And CbxLayerPivotName5.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLayer6.Visible = True And CbxLayerPivotName6.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                If PanelPivotLayer7.Visible = True And CbxLayerPivotName7.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
                ' After the last layer check, every visible pivot panel has a non-empty combo. A
                ' hidden panel may still have an empty combo, and its field then becomes an empty
                ' group in the defined name written for it.
                If PanelPivotLayer8.Visible = True And CbxLayerPivotName8.Text = "" Then
                    MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Try
                End If
            End If

            ' ShowBackLabel is True when any back box has text. Only the standard COLUMN and BAR
            ' calls use it; their pivot calls pass False in that position.
            Dim ShowBackLabel As Boolean = False
            ' ShowBackLabel looks only at the four back boxes. Neither the back panel's visibility
            ' nor the chart type changes its value.
            If TxtBack1.Text <> "" Or
               TxtBack2.Text <> "" Or
               TxtBack3.Text <> "" Or
               TxtBack4.Text <> "" Then
                ShowBackLabel = True
            End If

            Dim HideCategoryIfCurrent As Boolean = False
            If TxtXaxis1.Text <> "" Or
               TxtXaxis2.Text <> "" Or
               TxtXaxis3.Text <> "" Or
               TxtXaxis4.Text <> "" Then
                HideCategoryIfCurrent = True
            End If

            ' Screen updating is turned off only after every check has passed. Finally turns it
            ' back on for every path, including exceptions.
            XLApp.ScreenUpdating = False

            ' The selection is read only now, after every check has passed. If the user selected
            ' something else while the pane was open, the current selection is the one used.
            Sel = XLApp.Selection
            ' TypeName on a COM object returns its Excel class name. Only a selected chart area or
            ' plot area reaches the update. Any other selection ends the method with no message,
            ' and Finally still turns screen updating back on.
            If TypeName(Sel) = "ChartArea" Or TypeName(Sel) = "PlotArea" Then
                'CHART CREATE
                If TypeName(Sel) = "ChartArea" Then
                    ' Assigning the Object to an Excel.ChartArea variable relies on the TypeName
                    ' test just above having confirmed its class.
                    XLCa = Sel
                    ' The Parent of a ChartArea is its Chart.
                    XLCh = XLCa.Parent
                Else : XLPa = Sel
                    ' The Parent of a PlotArea is its Chart. The ChartArea is then taken from the
                    ' chart, so both paths leave XLCh and XLCa set.
                    XLCh = XLPa.Parent
                    XLCa = XLCh.ChartArea
                End If
                ' The first shape inside the chart carries the name that encodes the chart type
                ' and the prefix of its defined names.
                XLSs = XLCh.Shapes
                ' Shape indexes start at 1, so Item(1) is the first shape in the chart's own
                ' Shapes collection, not a shape on the worksheet. The Else path ends the method
                ' with no message, and Finally restores screen updating.
                If XLSs.Item(1) IsNot Nothing Then
                    XLSp = XLSs.Item(1)
                Else : Exit Try
                End If

                ' Only a first shape whose name starts with PrefixCht is handled. For any other
                ' chart the method ends with no message and no change.
                If Strings.Left(XLSp.Name, Len(VELBENO_Language.PrefixCht)) = VELBENO_Language.PrefixCht Then
                    ' p1 is the 0-based index of the second underscore in the shape name. The
                    ' search starts one past the first underscore, so the first one is skipped. If
                    ' the name has fewer than two underscores, IndexOf returns -1. The type slice
                    ' below then starts at the first character of the name and runs up to "#".
                    Dim p1 As Integer = XLSp.Name.IndexOf("_", XLSp.Name.IndexOf("_") + 1)
                    ' p2 is the 0-based index of the first "#". It bounds both the type slice and
                    ' the search prefix. If the name has no "#", p2 is -1 and p3 turns negative.
                    ' Mid then raises, and the outer Catch only logs it; no name or chart has been
                    ' touched at that point.
                    Dim p2 As Integer = XLSp.Name.IndexOf("#")
                    ' p3 is the number of characters strictly between the second underscore and
                    ' the "#".
                    Dim p3 As Integer = p2 - p1 - 1
                    ' Mid is 1-based, so p1 + 2 is the character right after the second
                    ' underscore. Example: second "_" at 0-based index 5 and "#" at index 12 give
                    ' p3 = 12 - 5 - 1 = 6 and Mid(name, 7, 6). That returns the six characters at
                    ' 0-based indexes 6 to 11. The result must equal one of the Case labels below.
                    ' Any other text matches no Case, so no name is rewritten and no refresh runs.
                    Dim type As String = Mid(XLSp.Name, p1 + 2, p3)
                    ' The chart's defined names all start with the shape name's text before "#",
                    ' with PrefixCht swapped for Prefix. Each Case appends its own suffix, such as
                    ' "_DATA_FRONT_INPUT_PT". Replace swaps every occurrence of PrefixCht in that
                    ' text, not only the leading one.
                    Dim prefixForSearch As String = Replace(Strings.Left(XLSp.Name, p2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                    ' Non-greedy capture of each bracketed group. For example,
                    ' "[Cache1][PivotTable2]" yields two matches whose group 1 values are "Cache1"
                    ' and "PivotTable2". A "]" inside a value would end that group early and shift
                    ' the rest.
                    Dim pattern As String = "\[(.*?)\]"
                    ' The parsed type is logged before dispatch, so the log shows any text that
                    ' matched no Case.
                    Log.InfoExtended("Chart type: " & type)
                    ' isPivot chooses the source: pivot mode rewrites defined names from the pivot
                    ' combos, while standard mode passes the typed ranges straight to the
                    ' refresher.
                    If isPivot Then
                        'PIVOT
                        Select Case type
                            ' COLUMN writes the front and back names and reads the front and back
                            ' field combos. The line and layer combos play no part in this Case.
                            Case "COLUMN"
                                ' Example: if the shape name's text before "#" is PrefixCht
                                ' followed by X, NameFront becomes Prefix followed by
                                ' X_DATA_FRONT_INPUT_PT.
                                Dim NameFront = prefixForSearch & "_DATA_FRONT_INPUT_PT"
                                Dim NameBack = prefixForSearch & "_DATA_BACK_INPUT_PT"
                                ' Every Case assigns XLNs before its lookups. Only one Case runs
                                ' per click, so XLNs holds a single reference when Finally
                                ' releases it.
                                XLNs = XLWb.Names
                                ' Each lookup has its own Try, so a missing front name does not
                                ' prevent the back lookup. With neither name present, both
                                ' variables stay Nothing and only the refresh call acts.
                                Try
                                    ' Names.Item raises when the name does not exist in the
                                    ' workbook. The empty Catch leaves XLN1 as Nothing, the
                                    ' guarded assignment further down skips it, and the refresh
                                    ' call still runs. In this Case only the missing name keeps
                                    ' its old RefersTo.
                                    XLN1 = XLNs.Item(NameFront)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN2 = XLNs.Item(NameBack)
                                Catch ex1 As Exception

                                End Try

                                ' The pattern is applied to CbxDataPivotName.Text even if its
                                ' panel is hidden. Pivot validation only rejects an empty combo
                                ' when PanelPivotMain is visible.
                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                ' The pivot selector text must hold at least two bracketed groups:
                                ' cache first, table second. With fewer, matches(1) raises
                                ' ArgumentOutOfRangeException before any RefersTo is written, and
                                ' the outer Catch logs it. Groups after the second are ignored.
                                ' Every pivot Case reads the same combo, whatever the chart type.
                                Dim cache As String = matches(0).Groups(1).Value
                                ' Groups(0) would be the whole bracketed match and Groups(1) is
                                ' the text inside it. Example: "[C][T]" gives cache "C" and table
                                ' "T".
                                Dim table As String = matches(1).Groups(1).Value
                                ' The field texts are read as they stand. A combo in a hidden
                                ' panel is not validated, so an empty text gives an empty third
                                ' group in its reference text.
                                Dim field_Front As String = CbxDataFrontColumnName.Text
                                Dim field_Back As String = CbxDataBackColumnName.Text
                                ' CheckGrandTotal, CheckSmartSort and CheckAxisPivot become the
                                ' texts "True" or "False". They go both into the name texts and
                                ' into the refresh call.
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                ' Boolean.ToString gives exactly "True" or "False", so these
                                ' groups hold one of those two words in every pivot Case.
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                ' Each name is set to a bracketed text rather than a cell address.
                                ' The six groups are cache, table, field, then the grand total,
                                ' smart sort and axis check box states as Boolean.ToString writes
                                ' them. Example:
                                ' "[Cache1][PivotTable2][Sales][True][False][True]". Every pivot
                                ' Case builds the six groups in this same order.
                                Dim ref_Fro As String = "[" & cache & "][" & table & "][" & field_Front & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                ' ref_Fro and ref_Bck share cache, table and the three check box
                                ' texts; only the third group, the field, differs.
                                Dim ref_Bck As String = "[" & cache & "][" & table & "][" & field_Back & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                ' Only one Case runs per click, so XLN1 and XLN2 hold this chart's
                                ' names or Nothing. Names that were not found are skipped and keep
                                ' their previous RefersTo.
                                If XLN1 IsNot Nothing Then XLN1.RefersTo = ref_Fro
                                ' The front name is written before the back name. If the front
                                ' write raises, the back name keeps its old RefersTo and the
                                ' refresh call does not run.
                                If XLN2 IsNot Nothing Then XLN2.RefersTo = ref_Bck

                                ' The pivot call passes False in the position where the standard
                                ' COLUMN call passes ShowBackLabel, and True in the position where
                                ' it passes False. Cache, table, both fields and the three check
                                ' box texts follow. The cell-range positions are left empty.
                                VELBENO_DataUpdateRefresh.RefreshChartDataCOLUMN(XLCh, , , , , , , , , False, , , , , True, cache, table, field_Front, field_Back, subtotal, smartsort, axis)
                            ' BAR repeats the COLUMN steps with the same two names and the same
                            ' two combos. Only the refresher differs.
                            Case "BAR"
                                Dim NameFront = prefixForSearch & "_DATA_FRONT_INPUT_PT"
                                Dim NameBack = prefixForSearch & "_DATA_BACK_INPUT_PT"
                                XLNs = XLWb.Names
                                Try
                                    XLN1 = XLNs.Item(NameFront)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN2 = XLNs.Item(NameBack)
                                Catch ex1 As Exception

                                End Try

                                ' The pattern is matched inside each Case rather than once before
                                ' Select Case. A type that matches no Case therefore never parses
                                ' the pivot combo.
                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                ' If the combo text holds no bracketed group, matches is empty and
                                ' matches(0) raises here. The names have been looked up by then
                                ' but not yet written.
                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field_Front As String = CbxDataFrontColumnName.Text
                                Dim field_Back As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_Fro As String = "[" & cache & "][" & table & "][" & field_Front & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_Bck As String = "[" & cache & "][" & table & "][" & field_Back & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                If XLN1 IsNot Nothing Then XLN1.RefersTo = ref_Fro
                                If XLN2 IsNot Nothing Then XLN2.RefersTo = ref_Bck

                                ' This call has the same argument layout as the pivot COLUMN call:
                                ' eight empty positions, False, four empty positions, True, then
                                ' the pivot values.
                                VELBENO_DataUpdateRefresh.RefreshChartDataBAR(XLCh, , , , , , , , , False, , , , , True, cache, table, field_Front, field_Back, subtotal, smartsort, axis)
                            ' LINE writes six names and reads the six line combos. The front, back
                            ' and layer combos are not read here.
                            Case "LINE"
                                ' The six line names DATA1 to DATA6 pair one-to-one with
                                ' CbxDataPivotName1 to CbxDataPivotName6. A line whose name is
                                ' absent keeps its old RefersTo, but its field is still passed to
                                ' the refresh call.
                                Dim NameColumn1 = prefixForSearch & "_DATA1_INPUT_PT"
                                Dim NameColumn2 = prefixForSearch & "_DATA2_INPUT_PT"
                                Dim NameColumn3 = prefixForSearch & "_DATA3_INPUT_PT"
                                Dim NameColumn4 = prefixForSearch & "_DATA4_INPUT_PT"
                                Dim NameColumn5 = prefixForSearch & "_DATA5_INPUT_PT"
                                ' The six names differ only in the digit after DATA, from 1 to 6,
                                ' each followed by _INPUT_PT.
                                Dim NameColumn6 = prefixForSearch & "_DATA6_INPUT_PT"

                                ' XLNs comes from the active workbook, the one whose protection
                                ' was checked at the start, not from the workbook of the chart's
                                ' parent.
                                XLNs = XLWb.Names
                                Try
                                    XLN1 = XLNs.Item(NameColumn1)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN2 = XLNs.Item(NameColumn2)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN3 = XLNs.Item(NameColumn3)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN4 = XLNs.Item(NameColumn4)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN5 = XLNs.Item(NameColumn5)
                                Catch ex As Exception

                                End Try
                                Try
                                    ' The six lookups are independent. A workbook that holds only
                                    ' DATA1 and DATA2 leaves XLN3 to XLN6 as Nothing, and those
                                    ' four writes are skipped below.
                                    XLN6 = XLNs.Item(NameColumn6)
                                Catch ex As Exception

                                End Try

                                ' Parsing comes after the six lookups, so lookups that failed
                                ' quietly have no effect on whether the combo text is accepted.
                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                ' The field texts are read even for lines whose pivot panel is
                                ' hidden, so an empty combo gives an empty field group, e.g.
                                ' "[Cache1][PivotTable2][][True][False][True]".
                                Dim field1 As String = CbxDataPivotName1.Text
                                ' Line n reads CbxDataPivotNamen, the same combo that the pivot
                                ' line check requires only while its panel is visible.
                                Dim field2 As String = CbxDataPivotName2.Text
                                Dim field3 As String = CbxDataPivotName3.Text
                                Dim field4 As String = CbxDataPivotName4.Text
                                Dim field5 As String = CbxDataPivotName5.Text
                                Dim field6 As String = CbxDataPivotName6.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                ' ref_1 to ref_6 share cache, table and the three check box texts;
                                ' only the field group differs from one line to the next.
                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_3 As String = "[" & cache & "][" & table & "][" & field3 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_4 As String = "[" & cache & "][" & table & "][" & field4 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_5 As String = "[" & cache & "][" & table & "][" & field5 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_6 As String = "[" & cache & "][" & table & "][" & field6 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                If XLN1 IsNot Nothing Then XLN1.RefersTo = ref_1
                                If XLN2 IsNot Nothing Then XLN2.RefersTo = ref_2
                                If XLN3 IsNot Nothing Then XLN3.RefersTo = ref_3
                                If XLN4 IsNot Nothing Then XLN4.RefersTo = ref_4
                                If XLN5 IsNot Nothing Then XLN5.RefersTo = ref_5
                                If XLN6 IsNot Nothing Then XLN6.RefersTo = ref_6

                                ' In the pivot LINE call all six flags that the standard call
                                ' derives from filled line boxes are False. The cell-range
                                ' positions are left empty up to the True that precedes cache.
                                VELBENO_DataUpdateRefresh.RefreshChartDataLINE(XLCh, False, False, False, False, False, False, , , , , , , , , , , , , , , , , , , , , , , , , , , , , True, cache, table, field1, field2, field3, field4, field5, field6, subtotal, smartsort, axis)
                            ' STEP uses the same names, combos and writes as LINE and ends with
                            ' RefreshChartDataSTEP instead of RefreshChartDataLINE.
                            Case "STEP"
                                Dim NameColumn1 = prefixForSearch & "_DATA1_INPUT_PT"
                                Dim NameColumn2 = prefixForSearch & "_DATA2_INPUT_PT"
                                Dim NameColumn3 = prefixForSearch & "_DATA3_INPUT_PT"
                                Dim NameColumn4 = prefixForSearch & "_DATA4_INPUT_PT"
                                Dim NameColumn5 = prefixForSearch & "_DATA5_INPUT_PT"
                                Dim NameColumn6 = prefixForSearch & "_DATA6_INPUT_PT"
                                ' As in LINE, each lookup below is wrapped, so any mix of present
                                ' and missing DATA names is tolerated.
                                XLNs = XLWb.Names

                                Try
                                    XLN1 = XLNs.Item(NameColumn1)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN2 = XLNs.Item(NameColumn2)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN3 = XLNs.Item(NameColumn3)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN4 = XLNs.Item(NameColumn4)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN5 = XLNs.Item(NameColumn5)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN6 = XLNs.Item(NameColumn6)
                                Catch ex As Exception

                                End Try

                                ' The bracket pattern is applied to the same main pivot combo as
                                ' in every other pivot Case, whatever the chart type.
                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataPivotName1.Text
                                Dim field2 As String = CbxDataPivotName2.Text
                                Dim field3 As String = CbxDataPivotName3.Text
                                Dim field4 As String = CbxDataPivotName4.Text
                                Dim field5 As String = CbxDataPivotName5.Text
                                Dim field6 As String = CbxDataPivotName6.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_3 As String = "[" & cache & "][" & table & "][" & field3 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_4 As String = "[" & cache & "][" & table & "][" & field4 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_5 As String = "[" & cache & "][" & table & "][" & field5 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_6 As String = "[" & cache & "][" & table & "][" & field6 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                ' Only lines whose names were found are rewritten. All six fields
                                ' still go to RefreshChartDataSTEP.
                                If XLN1 IsNot Nothing Then XLN1.RefersTo = ref_1
                                If XLN2 IsNot Nothing Then XLN2.RefersTo = ref_2
                                If XLN3 IsNot Nothing Then XLN3.RefersTo = ref_3
                                If XLN4 IsNot Nothing Then XLN4.RefersTo = ref_4
                                If XLN5 IsNot Nothing Then XLN5.RefersTo = ref_5
                                If XLN6 IsNot Nothing Then XLN6.RefersTo = ref_6

                                ' Same argument layout as the pivot LINE call; STEP uses the same
                                ' six DATAn_INPUT_PT names and the same six combos.
                                VELBENO_DataUpdateRefresh.RefreshChartDataSTEP(XLCh, False, False, False, False, False, False, , , , , , , , , , , , , , , , , , , , , , , , , , , , , True, cache, table, field1, field2, field3, field4, field5, field6, subtotal, smartsort, axis)
                            ' The variance types use POSITIVE and NEGATIVE names in place of FRONT
                            ' and BACK, but still read the front and back field combos.
                            Case "VARIANCEHORABS"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                ' Unlike in the COLUMN, BAR, LINE, STEP, TORNADO and STACKED
                                ' cases, these two lookups have no inner Try. A missing name
                                ' raises here and the outer Catch ends the update. No RefersTo has
                                ' been written yet, because both lookups and the pattern match run
                                ' before any assignment.
                                XLN1 = XLNs.Item(NameData1)
                                ' The NEGATIVE lookup runs only after the POSITIVE one has
                                ' succeeded. When POSITIVE is missing, NEGATIVE is never looked
                                ' up.
                                XLN2 = XLNs.Item(NameData2)

                                ' A missing name has already ended this Case by this point, so the
                                ' combo is parsed only when both names exist.
                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                ' With fewer than two bracketed groups, the read of the second
                                ' match on the next line raises after both lookups but before
                                ' either write.
                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                ' For the variance types the front combo feeds the POSITIVE name
                                ' and the back combo feeds the NEGATIVE name.
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                ' The back combo can be empty if its panel was hidden during
                                ' validation. ref_2 then carries an empty field group.
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                ' Same six-group order as every other pivot Case: cache, table,
                                ' field, grand total, smart sort, axis.
                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                ' Both names are present here; a failed lookup would already have
                                ' left this Case through the outer Catch.
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                ' The pivot call leaves twelve positions empty, where the standard
                                ' call passes front, back and axis boxes, and passes True where
                                ' the standard call passes False.
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEHORABS(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            ' VARIANCEVERABS uses the same names, combos and argument layout as
                            ' VARIANCEHORABS; only the refresher differs.
                            Case "VARIANCEVERABS"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                ' Here too the lookups have no inner Try, so a missing POSITIVE or
                                ' NEGATIVE name ends the update before anything is written.
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEVERABS(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            ' VARIANCEHORREL builds the same two name texts as the absolute
                            ' variance types. In this method it differs from them only in the
                            ' refresher it calls.
                            Case "VARIANCEHORREL"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEHORREL(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            ' VARIANCEVERREL repeats the VARIANCEHORREL steps and ends with
                            ' RefreshChartDataVARIANCEVERREL.
                            Case "VARIANCEVERREL"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEVERREL(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            ' VARIANCEAREAZERO follows the unguarded variance steps: both names
                            ' must exist, or Item raises before the combo is parsed.
                            Case "VARIANCEAREAZERO"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREAZERO(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            ' VARIANCEAREAINPUT builds the same names and reads the same combos as
                            ' VARIANCEAREAZERO; the two differ here only in the refresher.
                            Case "VARIANCEAREAINPUT"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                ' VARIANCEAREAINPUT is refreshed through
                                ' RefreshChartDataVARIANCEAREASTANDARD. The standard branch uses
                                ' the same mapping.
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREASTANDARD(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            Case "WATERFALLHOR"
                                ' Waterfall charts use a single FRONT name and only the front
                                ' combo; the back combo is not read for these types.
                                Dim NameData = prefixForSearch & "_DATA_FRONT_INPUT_PT"
                                XLNs = XLWb.Names
                                ' A missing FRONT name raises here and ends the update before the
                                ' combo is parsed or any name is written.
                                XLN1 = XLNs.Item(NameData)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1

                                ' The refresh call carries one field here, against two for the
                                ' variance and football types.
                                VELBENO_DataUpdateRefresh.RefreshChartDataWATERFALLHORIZONTAL(XLCh, , , , , , , , , True, cache, table, field1, subtotal, smartsort, axis)
                            ' WATERFALLVER repeats WATERFALLHOR with the vertical refresher. It
                            ' also writes only the FRONT name.
                            Case "WATERFALLVER"
                                Dim NameData = prefixForSearch & "_DATA_FRONT_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1

                                ' The waterfall pivot call leaves eight positions empty, where the
                                ' standard call passes the front and axis boxes, then passes True
                                ' before the pivot values.
                                VELBENO_DataUpdateRefresh.RefreshChartDataWATERFALLVERTICAL(XLCh, , , , , , , , , True, cache, table, field1, subtotal, smartsort, axis)

                            ' VARIANCEWATHOR uses the same POSITIVE and NEGATIVE names as the
                            ' other variance types and the twelve-position variance layout in its
                            ' refresh call.
                            Case "VARIANCEWATHOR"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEWATERFALLHORIZONTAL(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            ' VARIANCEWATVER mirrors VARIANCEWATHOR with the vertical
                            ' variance-waterfall refresher.
                            Case "VARIANCEWATVER"
                                Dim NameData1 = prefixForSearch & "_DATA_POSITIVE_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_NEGATIVE_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEWATERFALLVERTICAL(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)

                            Case "FOOTHOR"
                                ' For the football types the front combo feeds the LOW name and
                                ' the back combo feeds the HIGH name.
                                Dim NameData1 = prefixForSearch & "_DATA_LOW_INPUT_PT"
                                ' LOW and HIGH take the place of POSITIVE and NEGATIVE. As with
                                ' the variance types, both lookups are unguarded.
                                Dim NameData2 = prefixForSearch & "_DATA_HIGH_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                ' The football pivot call has the same twelve-empty layout as the
                                ' variance pivot calls.
                                VELBENO_DataUpdateRefresh.RefreshChartDataFOOTBALLHORIZONTAL(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            ' FOOTVER differs from FOOTHOR only in the refresher it calls.
                            Case "FOOTVER"
                                Dim NameData1 = prefixForSearch & "_DATA_LOW_INPUT_PT"
                                Dim NameData2 = prefixForSearch & "_DATA_HIGH_INPUT_PT"
                                XLNs = XLWb.Names
                                XLN1 = XLNs.Item(NameData1)
                                XLN2 = XLNs.Item(NameData2)

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                XLN1.RefersTo = ref_1
                                XLN2.RefersTo = ref_2

                                VELBENO_DataUpdateRefresh.RefreshChartDataFOOTBALLVERTICAL(XLCh, , , , , , , , , , , , , True, cache, table, field1, field2, subtotal, smartsort, axis)
                            Case "TORNADO"
                                ' TORNADO uses the FRONT and BACK names, wrapped like COLUMN and
                                ' BAR so that a missing name is skipped rather than ending the
                                ' update.
                                Dim NameData1 = prefixForSearch & "_DATA_FRONT_INPUT_PT"
                                ' The names match the COLUMN and BAR ones, so a TORNADO chart's
                                ' front and back names follow the same text pattern.
                                Dim NameData2 = prefixForSearch & "_DATA_BACK_INPUT_PT"
                                XLNs = XLWb.Names
                                Try
                                    XLN1 = XLNs.Item(NameData1)
                                Catch exXLN_1 As Exception

                                End Try
                                Try
                                    XLN2 = XLNs.Item(NameData2)
                                Catch exXLN_2 As Exception

                                End Try

                                ' Parsing comes after the wrapped lookups, so missing names do not
                                ' stop the combo from being parsed.
                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value
                                Dim field1 As String = CbxDataFrontColumnName.Text
                                Dim field2 As String = CbxDataBackColumnName.Text
                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2 & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                If XLN1 IsNot Nothing Then XLN1.RefersTo = ref_1
                                ' After the two guarded writes, the titles are chosen and passed
                                ' only to the refresh call; no defined name receives them.
                                If XLN2 IsNot Nothing Then XLN2.RefersTo = ref_2

                                'CHECK TOP LABEL
                                If TopLabCheckInt = 0 Then
                                    ' With TopLabCheckInt 0, the typed label boxes become the
                                    ' titles. A blank box gives an empty title, because DataCheck
                                    ' skipped it.
                                    title_left = TxtTopLabelLeft.Text
                                    title_right = TxtTopLabelRight.Text
                                ElseIf TopLabCheckInt = 1 Then
                                    ' With 1, the front and back field names become the titles.
                                    ' Example: fields Sales and Cost give a left title of Sales
                                    ' and a right title of Cost.
                                    title_left = field1
                                    title_right = field2
                                ElseIf TopLabCheckInt = 2 Then
                                    ' TopLabCheckInt starts at 2, which also takes the field
                                    ' names. For a value other than 0, 1 or 2, neither title is
                                    ' assigned, and both String locals are still Nothing when the
                                    ' call is made.
                                    title_left = field1
                                    title_right = field2
                                End If

                                ' The titles go to the refresher in the pivot call only through
                                ' this branch. The standard TORNADO call passes TxtTopLabelLeft
                                ' and TxtTopLabelRight directly and ignores TopLabCheckInt.
                                VELBENO_DataUpdateRefresh.RefreshChartDataTORNADO(XLCh, , , , , , , , , , , , , title_left, title_right, True, cache, table, field1, field2, subtotal, smartsort, axis)

                            ' The stacked Cases read only the eight layer combos for fields. Both
                            ' stacked types write the same FRONT1 to FRONT8 names.
                            Case "STACKEDHORSTD"
                                ' Stacked charts have up to eight layer names, FRONT1 to FRONT8.
                                ' Each lookup is wrapped, so any subset may be missing.
                                Dim NameFront1 = prefixForSearch & "_DATA_FRONT1_INPUT_PT"
                                Dim NameFront2 = prefixForSearch & "_DATA_FRONT2_INPUT_PT"
                                Dim NameFront3 = prefixForSearch & "_DATA_FRONT3_INPUT_PT"
                                Dim NameFront4 = prefixForSearch & "_DATA_FRONT4_INPUT_PT"
                                Dim NameFront5 = prefixForSearch & "_DATA_FRONT5_INPUT_PT"
                                Dim NameFront6 = prefixForSearch & "_DATA_FRONT6_INPUT_PT"
                                Dim NameFront7 = prefixForSearch & "_DATA_FRONT7_INPUT_PT"
                                ' FRONT1 to FRONT8 carry a digit, so they are different texts from
                                ' the single FRONT name that COLUMN, BAR, TORNADO and the
                                ' waterfall types use.
                                Dim NameFront8 = prefixForSearch & "_DATA_FRONT8_INPUT_PT"
                                XLNs = XLWb.Names
                                Try
                                    XLN1 = XLNs.Item(NameFront1)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN2 = XLNs.Item(NameFront2)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN3 = XLNs.Item(NameFront3)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN4 = XLNs.Item(NameFront4)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN5 = XLNs.Item(NameFront5)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN6 = XLNs.Item(NameFront6)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN7 = XLNs.Item(NameFront7)
                                Catch ex As Exception

                                End Try
                                Try
                                    ' Eight guarded lookups. Any name not found leaves its
                                    ' variable Nothing, and its write below is skipped.
                                    XLN8 = XLNs.Item(NameFront8)
                                Catch ex As Exception

                                End Try

                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                ' The cache and table come from the main pivot combo, exactly as
                                ' for the non-stacked types.
                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value

                                ' The stacked pivot fields come from the eight layer combos, not
                                ' from the front, back or line combos. Layer n feeds name FRONTn.
                                Dim field1a As String = CbxLayerPivotName1.Text
                                ' A layer combo in a hidden panel was not validated, so its field
                                ' may be empty and give an empty group in its reference text.
                                Dim field2a As String = CbxLayerPivotName2.Text
                                Dim field3a As String = CbxLayerPivotName3.Text
                                Dim field4a As String = CbxLayerPivotName4.Text
                                Dim field5a As String = CbxLayerPivotName5.Text
                                Dim field6a As String = CbxLayerPivotName6.Text
                                Dim field7a As String = CbxLayerPivotName7.Text
                                Dim field8a As String = CbxLayerPivotName8.Text

                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                ' Example, with layer 1's combo holding Sales: ref_1 is
                                ' "[C][T][Sales][True][False][True]" when cache is C, table is T
                                ' and the check boxes are on, off, on.
                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_3 As String = "[" & cache & "][" & table & "][" & field3a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_4 As String = "[" & cache & "][" & table & "][" & field4a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_5 As String = "[" & cache & "][" & table & "][" & field5a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_6 As String = "[" & cache & "][" & table & "][" & field6a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_7 As String = "[" & cache & "][" & table & "][" & field7a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_8 As String = "[" & cache & "][" & table & "][" & field8a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                If XLN1 IsNot Nothing Then XLN1.RefersTo = ref_1
                                If XLN2 IsNot Nothing Then XLN2.RefersTo = ref_2
                                If XLN3 IsNot Nothing Then XLN3.RefersTo = ref_3
                                If XLN4 IsNot Nothing Then XLN4.RefersTo = ref_4
                                If XLN5 IsNot Nothing Then XLN5.RefersTo = ref_5
                                If XLN6 IsNot Nothing Then XLN6.RefersTo = ref_6
                                If XLN7 IsNot Nothing Then XLN7.RefersTo = ref_7
                                ' After the eight guarded writes, the refresh call receives all
                                ' eight fields, including those whose names were missing.
                                If XLN8 IsNot Nothing Then XLN8.RefersTo = ref_8

                                ' All eight layer flags are False in the pivot call and every
                                ' cell-range and label position is left empty. The True before
                                ' cache marks the pivot arguments that follow.
                                VELBENO_DataUpdateRefresh.RefreshChartDataSTACKEDColumn(XLCh, False, False, False, False, False, False, False, False, , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , True, cache, table, field1a, field2a, field3a, field4a, field5a, field6a, field7a, field8a, subtotal, smartsort, axis)
                            Case "STACKEDVERSTD"
                                ' STACKEDVERSTD mirrors STACKEDHORSTD but refreshes through
                                ' RefreshChartDataSTACKEDBar, while the horizontal type uses
                                ' RefreshChartDataSTACKEDColumn.
                                Dim NameFront1 = prefixForSearch & "_DATA_FRONT1_INPUT_PT"
                                Dim NameFront2 = prefixForSearch & "_DATA_FRONT2_INPUT_PT"
                                Dim NameFront3 = prefixForSearch & "_DATA_FRONT3_INPUT_PT"
                                Dim NameFront4 = prefixForSearch & "_DATA_FRONT4_INPUT_PT"
                                Dim NameFront5 = prefixForSearch & "_DATA_FRONT5_INPUT_PT"
                                Dim NameFront6 = prefixForSearch & "_DATA_FRONT6_INPUT_PT"
                                Dim NameFront7 = prefixForSearch & "_DATA_FRONT7_INPUT_PT"
                                Dim NameFront8 = prefixForSearch & "_DATA_FRONT8_INPUT_PT"
                                ' STACKEDVERSTD looks up the same eight names from the same
                                ' workbook as STACKEDHORSTD.
                                XLNs = XLWb.Names
                                Try
                                    XLN1 = XLNs.Item(NameFront1)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN2 = XLNs.Item(NameFront2)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN3 = XLNs.Item(NameFront3)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN4 = XLNs.Item(NameFront4)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN5 = XLNs.Item(NameFront5)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN6 = XLNs.Item(NameFront6)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN7 = XLNs.Item(NameFront7)
                                Catch ex As Exception

                                End Try
                                Try
                                    XLN8 = XLNs.Item(NameFront8)
                                Catch ex As Exception

                                End Try

                                ' The pattern parse sits after the lookups here as well, so a bad
                                ' combo text raises with no name yet written.
                                Dim matches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(CbxDataPivotName.Text, pattern)

                                Dim cache As String = matches(0).Groups(1).Value
                                Dim table As String = matches(1).Groups(1).Value

                                Dim field1a As String = CbxLayerPivotName1.Text
                                Dim field2a As String = CbxLayerPivotName2.Text
                                Dim field3a As String = CbxLayerPivotName3.Text
                                Dim field4a As String = CbxLayerPivotName4.Text
                                Dim field5a As String = CbxLayerPivotName5.Text
                                Dim field6a As String = CbxLayerPivotName6.Text
                                Dim field7a As String = CbxLayerPivotName7.Text
                                Dim field8a As String = CbxLayerPivotName8.Text

                                Dim subtotal As String = CheckGrandTotal.Checked.ToString
                                Dim smartsort As String = CheckSmartSort.Checked.ToString
                                Dim axis As String = CheckAxisPivot.Checked.ToString

                                Dim ref_1 As String = "[" & cache & "][" & table & "][" & field1a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_2 As String = "[" & cache & "][" & table & "][" & field2a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_3 As String = "[" & cache & "][" & table & "][" & field3a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_4 As String = "[" & cache & "][" & table & "][" & field4a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_5 As String = "[" & cache & "][" & table & "][" & field5a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_6 As String = "[" & cache & "][" & table & "][" & field6a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_7 As String = "[" & cache & "][" & table & "][" & field7a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"
                                Dim ref_8 As String = "[" & cache & "][" & table & "][" & field8a & "][" & subtotal & "][" & smartsort & "][" & axis & "]"

                                If XLN1 IsNot Nothing Then XLN1.RefersTo = ref_1
                                If XLN2 IsNot Nothing Then XLN2.RefersTo = ref_2
                                If XLN3 IsNot Nothing Then XLN3.RefersTo = ref_3
                                If XLN4 IsNot Nothing Then XLN4.RefersTo = ref_4
                                If XLN5 IsNot Nothing Then XLN5.RefersTo = ref_5
                                If XLN6 IsNot Nothing Then XLN6.RefersTo = ref_6
                                If XLN7 IsNot Nothing Then XLN7.RefersTo = ref_7
                                If XLN8 IsNot Nothing Then XLN8.RefersTo = ref_8

                                ' The argument layout matches the STACKEDHORSTD pivot call: eight
                                ' False flags, empty positions, then True and the pivot values.
                                VELBENO_DataUpdateRefresh.RefreshChartDataSTACKEDBar(XLCh, False, False, False, False, False, False, False, False, , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , True, cache, table, field1a, field2a, field3a, field4a, field5a, field6a, field7a, field8a, subtotal, smartsort, axis)
                        End Select
                    Else
                        'STANDARD
                        'CHECK IF STANDARD LENGHT IS EQUAL
                        If type = "VARIANCEHORABS" Or type = "VARIANCEVERABS" Or type = "VARIANCEHORREL" Or type = "VARIANCEVERREL" Or type = "VARIANCEAREAZERO" Or type = "VARIANCEAREAINPUT" Or type = "VARIANCEWATHOR" Or type = "VARIANCEWATVER" Or type = "FOOTHOR" Or type = "FOOTVER" Then
                            ' This equal-length rule applies only in standard mode and only to the
                            ' ten variance and football types. Pivot mode has no such check.
                            Dim Range1 As Excel.Range
                            ' Range1 and Range2 are declared inside this If, so they exist only
                            ' for the ten variance and football types.
                            Dim Range2 As Excel.Range
                            Dim RangeCount1 As Integer = 0
                            Dim RangeCount2 As Integer = 0

                            ' The four front boxes are summed whether or not their panel is
                            ' visible, unlike the category count above, which depends on panel
                            ' visibility.
                            If TxtFront1.Text <> "" Then
                                ' Example: B2:B13 in TxtFront1 and B20:B25 in TxtFront2 give
                                ' RangeCount1 = 12 + 6 = 18.
                                Range1 = XLApp.Range(TxtFront1.Text)
                                RangeCount1 = RangeCount1 + Range1.Count
                                Range1 = Nothing
                            End If
                            If TxtFront2.Text <> "" Then
                                Range1 = XLApp.Range(TxtFront2.Text)
                                RangeCount1 = RangeCount1 + Range1.Count
                                Range1 = Nothing
                            End If
                            If TxtFront3.Text <> "" Then
                                Range1 = XLApp.Range(TxtFront3.Text)
                                RangeCount1 = RangeCount1 + Range1.Count
                                Range1 = Nothing
                            End If
                            If TxtFront4.Text <> "" Then
                                Range1 = XLApp.Range(TxtFront4.Text)
                                RangeCount1 = RangeCount1 + Range1.Count
                                Range1 = Nothing
                            End If

                            ' The back boxes are summed even while the back panel is hidden, so
                            ' text left in a hidden back box still counts toward RangeCount2.
                            If TxtBack1.Text <> "" Then
                                Range2 = XLApp.Range(TxtBack1.Text)
                                RangeCount2 = RangeCount2 + Range2.Count
                                Range2 = Nothing
                            End If
                            If TxtBack2.Text <> "" Then
                                Range2 = XLApp.Range(TxtBack2.Text)
                                RangeCount2 = RangeCount2 + Range2.Count
                                Range2 = Nothing
                            End If
                            If TxtBack3.Text <> "" Then
                                Range2 = XLApp.Range(TxtBack3.Text)
                                RangeCount2 = RangeCount2 + Range2.Count
                                Range2 = Nothing
                            End If
                            If TxtBack4.Text <> "" Then
                                Range2 = XLApp.Range(TxtBack4.Text)
                                RangeCount2 = RangeCount2 + Range2.Count
                                Range2 = Nothing
                            End If
                            ' The front and back totals must be equal. For example, B2:B13 (12
                            ' cells) against C2:C12 (11 cells) stops the update. The football
                            ' types get their own message; all variance types share one.
                            If RangeCount1 <> RangeCount2 Then

                                ' Two football types get MsgTextBoxNotEqualFootballCellsNumber,
                                ' and the eight variance types share
                                ' MsgTextBoxNotEqualVarCellsNumber.
                                If type = "FOOTHOR" Or type = "FOOTVER" Then
                                    MsgBox(VELBENO_Language.MsgTextBoxNotEqualFootballCellsNumber, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                Else
                                    MsgBox(VELBENO_Language.MsgTextBoxNotEqualVarCellsNumber, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                End If

                                ' This exit comes after screen updating was turned off, and
                                ' Finally turns it back on.
                                Exit Try
                            End If
                        End If

                        ' There is no Case Else; an unrecognised type ends the method silently.
                        Select Case type
                            ' The standard calls pass the box texts rather than Range objects, so
                            ' each refresher receives the addresses exactly as the boxes hold
                            ' them.
                            Case "COLUMN"
                                ' The standard COLUMN and BAR calls pass ShowBackLabel and the
                                ' four axis boxes, then False in the position where the pivot call
                                ' passes True.
                                VELBENO_DataUpdateRefresh.RefreshChartDataCOLUMN(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, ShowBackLabel, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            ' BAR takes the same arguments in the same order as COLUMN, including
                            ' ShowBackLabel.
                            Case "BAR"
                                VELBENO_DataUpdateRefresh.RefreshChartDataBAR(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, ShowBackLabel, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "LINE"
                                ' The six line flags start False and are set only from box text,
                                ' never from LineList or panel visibility.
                                Dim HideAxisLine1 As Boolean = False
                                Dim HideAxisLine2 As Boolean = False
                                Dim HideAxisLine3 As Boolean = False
                                Dim HideAxisLine4 As Boolean = False
                                Dim HideAxisLine5 As Boolean = False
                                Dim HideAxisLine6 As Boolean = False

                                ' A line's flag is True when any of its four boxes has text. The
                                ' six flags are passed first, then the 24 line boxes in line
                                ' order, then the four axis boxes.
                                If TxtLine11.Text <> "" Or TxtLine12.Text <> "" Or TxtLine13.Text <> "" Or TxtLine14.Text <> "" Then
                                    ' Example: only TxtLine13 filled gives HideAxisLine1 = True. A
                                    ' line with all four boxes blank passes False.
                                    HideAxisLine1 = True
                                End If

                                If TxtLine21.Text <> "" Or TxtLine22.Text <> "" Or TxtLine23.Text <> "" Or TxtLine24.Text <> "" Then
                                    HideAxisLine2 = True
                                End If

                                If TxtLine31.Text <> "" Or TxtLine32.Text <> "" Or TxtLine33.Text <> "" Or TxtLine34.Text <> "" Then
                                    HideAxisLine3 = True
                                End If

                                If TxtLine41.Text <> "" Or TxtLine42.Text <> "" Or TxtLine43.Text <> "" Or TxtLine44.Text <> "" Then
                                    HideAxisLine4 = True
                                End If

                                If TxtLine51.Text <> "" Or TxtLine52.Text <> "" Or TxtLine53.Text <> "" Or TxtLine54.Text <> "" Then
                                    HideAxisLine5 = True
                                End If

                                If TxtLine61.Text <> "" Or TxtLine62.Text <> "" Or TxtLine63.Text <> "" Or TxtLine64.Text <> "" Then
                                    HideAxisLine6 = True
                                End If

                                ' The category boxes come after all 24 line boxes, then the final
                                ' False marks the standard call.
                                VELBENO_DataUpdateRefresh.RefreshChartDataLINE(XLCh, HideAxisLine1, HideAxisLine2, HideAxisLine3, HideAxisLine4, HideAxisLine5, HideAxisLine6, TxtLine11.Text, TxtLine12.Text, TxtLine13.Text, TxtLine14.Text, TxtLine21.Text, TxtLine22.Text, TxtLine23.Text, TxtLine24.Text, TxtLine31.Text, TxtLine32.Text, TxtLine33.Text, TxtLine34.Text, TxtLine41.Text, TxtLine42.Text, TxtLine43.Text, TxtLine44.Text, TxtLine51.Text, TxtLine52.Text, TxtLine53.Text, TxtLine54.Text, TxtLine61.Text, TxtLine62.Text, TxtLine63.Text, TxtLine64.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            ' STEP computes the same six flags from the same boxes as LINE.
                            Case "STEP"
                                Dim HideAxisLine1 As Boolean = False
                                Dim HideAxisLine2 As Boolean = False
                                Dim HideAxisLine3 As Boolean = False
                                Dim HideAxisLine4 As Boolean = False
                                Dim HideAxisLine5 As Boolean = False
                                Dim HideAxisLine6 As Boolean = False

                                If TxtLine11.Text <> "" Or TxtLine12.Text <> "" Or TxtLine13.Text <> "" Or TxtLine14.Text <> "" Then
                                    HideAxisLine1 = True
                                End If

                                If TxtLine21.Text <> "" Or TxtLine22.Text <> "" Or TxtLine23.Text <> "" Or TxtLine24.Text <> "" Then
                                    HideAxisLine2 = True
                                End If

                                If TxtLine31.Text <> "" Or TxtLine32.Text <> "" Or TxtLine33.Text <> "" Or TxtLine34.Text <> "" Then
                                    HideAxisLine3 = True
                                End If

                                If TxtLine41.Text <> "" Or TxtLine42.Text <> "" Or TxtLine43.Text <> "" Or TxtLine44.Text <> "" Then
                                    HideAxisLine4 = True
                                End If

                                If TxtLine51.Text <> "" Or TxtLine52.Text <> "" Or TxtLine53.Text <> "" Or TxtLine54.Text <> "" Then
                                    HideAxisLine5 = True
                                End If

                                If TxtLine61.Text <> "" Or TxtLine62.Text <> "" Or TxtLine63.Text <> "" Or TxtLine64.Text <> "" Then
                                    HideAxisLine6 = True
                                End If
                                ' The argument order matches the standard LINE call exactly; only
                                ' the refresher differs.
                                VELBENO_DataUpdateRefresh.RefreshChartDataSTEP(XLCh, HideAxisLine1, HideAxisLine2, HideAxisLine3, HideAxisLine4, HideAxisLine5, HideAxisLine6, TxtLine11.Text, TxtLine12.Text, TxtLine13.Text, TxtLine14.Text, TxtLine21.Text, TxtLine22.Text, TxtLine23.Text, TxtLine24.Text, TxtLine31.Text, TxtLine32.Text, TxtLine33.Text, TxtLine34.Text, TxtLine41.Text, TxtLine42.Text, TxtLine43.Text, TxtLine44.Text, TxtLine51.Text, TxtLine52.Text, TxtLine53.Text, TxtLine54.Text, TxtLine61.Text, TxtLine62.Text, TxtLine63.Text, TxtLine64.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "VARIANCEHORABS"
                                ' The variance, football and tornado calls pass front boxes, back
                                ' boxes and axis boxes in that order. Their equal cell totals were
                                ' already checked above for all but tornado.
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEHORABS(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "VARIANCEVERABS"
                                ' As in HORABS, the front and back boxes and the category boxes
                                ' are passed in fixed order, followed by False.
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEVERABS(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "VARIANCEHORREL"
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEHORREL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "VARIANCEVERREL"
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEVERREL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "VARIANCEAREAZERO"
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREAZERO(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "VARIANCEAREAINPUT"
                                ' As in the pivot branch, VARIANCEAREAINPUT goes to the
                                ' VARIANCEAREASTANDARD refresher.
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREASTANDARD(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "WATERFALLHOR"
                                ' Waterfall takes only the four front boxes and the four axis
                                ' boxes.
                                VELBENO_DataUpdateRefresh.RefreshChartDataWATERFALLHORIZONTAL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "WATERFALLVER"
                                ' WATERFALLVER passes the same eight boxes as WATERFALLHOR; the
                                ' back boxes are not read by either.
                                VELBENO_DataUpdateRefresh.RefreshChartDataWATERFALLVERTICAL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)

                            Case "VARIANCEWATHOR"
                                ' The variance-waterfall types take front, back and category
                                ' boxes, and their totals were checked for equal length above.
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEWATERFALLHORIZONTAL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "VARIANCEWATVER"
                                VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEWATERFALLVERTICAL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)

                            Case "FOOTHOR"
                                ' The football types share the equal-length check and the front,
                                ' back, category argument order with the variance types.
                                VELBENO_DataUpdateRefresh.RefreshChartDataFOOTBALLHORIZONTAL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "FOOTVER"
                                VELBENO_DataUpdateRefresh.RefreshChartDataFOOTBALLVERTICAL(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, False)
                            Case "TORNADO"
                                ' The standard tornado passes the top label boxes as typed;
                                ' TopLabCheckInt is not used in this branch.
                                VELBENO_DataUpdateRefresh.RefreshChartDataTORNADO(XLCh, TxtFront1.Text, TxtFront2.Text, TxtFront3.Text, TxtFront4.Text, TxtBack1.Text, TxtBack2.Text, TxtBack3.Text, TxtBack4.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text, TxtTopLabelLeft.Text, TxtTopLabelRight.Text, False)
                            Case "STACKEDHORSTD"

                                ' The eight layer flags start False and are set only from the text
                                ' in each layer's boxes.
                                Dim HideAxisLayer1 As Boolean = False
                                Dim HideAxisLayer2 As Boolean = False
                                Dim HideAxisLayer3 As Boolean = False
                                Dim HideAxisLayer4 As Boolean = False
                                Dim HideAxisLayer5 As Boolean = False
                                Dim HideAxisLayer6 As Boolean = False
                                Dim HideAxisLayer7 As Boolean = False
                                Dim HideAxisLayer8 As Boolean = False

                                ' A layer's flag is True when any of its four boxes has text; the
                                ' same rule is used for STACKEDVERSTD.
                                If TxtLayer11.Text <> "" Or TxtLayer12.Text <> "" Or TxtLayer13.Text <> "" Or TxtLayer14.Text <> "" Then
                                    HideAxisLayer1 = True
                                End If

                                If TxtLayer21.Text <> "" Or TxtLayer22.Text <> "" Or TxtLayer23.Text <> "" Or TxtLayer24.Text <> "" Then
                                    HideAxisLayer2 = True
                                End If

                                If TxtLayer31.Text <> "" Or TxtLayer32.Text <> "" Or TxtLayer33.Text <> "" Or TxtLayer34.Text <> "" Then
                                    HideAxisLayer3 = True
                                End If

                                If TxtLayer41.Text <> "" Or TxtLayer42.Text <> "" Or TxtLayer43.Text <> "" Or TxtLayer44.Text <> "" Then
                                    HideAxisLayer4 = True
                                End If

                                If TxtLayer51.Text <> "" Or TxtLayer52.Text <> "" Or TxtLayer53.Text <> "" Or TxtLayer54.Text <> "" Then
                                    HideAxisLayer5 = True
                                End If

                                If TxtLayer61.Text <> "" Or TxtLayer62.Text <> "" Or TxtLayer63.Text <> "" Or TxtLayer64.Text <> "" Then
                                    HideAxisLayer6 = True
                                End If

                                If TxtLayer71.Text <> "" Or TxtLayer72.Text <> "" Or TxtLayer73.Text <> "" Or TxtLayer74.Text <> "" Then
                                    HideAxisLayer7 = True
                                End If

                                If TxtLayer81.Text <> "" Or TxtLayer82.Text <> "" Or TxtLayer83.Text <> "" Or TxtLayer84.Text <> "" Then
                                    HideAxisLayer8 = True
                                End If

                                ' Layer 1's boxes come before a fixed run of literal values, and
                                ' layers 2 to 8 follow that run. The eight layer label boxes and
                                ' then the four axis boxes close the call. Unlike the other
                                ' standard calls, the axis boxes come last here.
                                VELBENO_DataUpdateRefresh.RefreshChartDataSTACKEDColumn(XLCh, HideAxisLayer1, HideAxisLayer2, HideAxisLayer3, HideAxisLayer4, HideAxisLayer5, HideAxisLayer6, HideAxisLayer7, HideAxisLayer8, TxtLayer11.Text, TxtLayer12.Text, TxtLayer13.Text, TxtLayer14.Text, "", False, "", False, False, False, "", TxtLayer21.Text, TxtLayer22.Text, TxtLayer23.Text, TxtLayer24.Text, TxtLayer31.Text, TxtLayer32.Text, TxtLayer33.Text, TxtLayer34.Text, TxtLayer41.Text, TxtLayer42.Text, TxtLayer43.Text, TxtLayer44.Text, TxtLayer51.Text, TxtLayer52.Text, TxtLayer53.Text, TxtLayer54.Text, TxtLayer61.Text, TxtLayer62.Text, TxtLayer63.Text, TxtLayer64.Text, TxtLayer71.Text, TxtLayer72.Text, TxtLayer73.Text, TxtLayer74.Text, TxtLayer81.Text, TxtLayer82.Text, TxtLayer83.Text, TxtLayer84.Text, , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , TxtLayerLabel1.Text, TxtLayerLabel2.Text, TxtLayerLabel3.Text, TxtLayerLabel4.Text, TxtLayerLabel5.Text, TxtLayerLabel6.Text, TxtLayerLabel7.Text, TxtLayerLabel8.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text)
                            ' STACKEDVERSTD computes its eight flags from the same 32 boxes as
                            ' STACKEDHORSTD.
                            Case "STACKEDVERSTD"

                                Dim HideAxisLayer1 As Boolean = False
                                Dim HideAxisLayer2 As Boolean = False
                                Dim HideAxisLayer3 As Boolean = False
                                Dim HideAxisLayer4 As Boolean = False
                                Dim HideAxisLayer5 As Boolean = False
                                Dim HideAxisLayer6 As Boolean = False
                                Dim HideAxisLayer7 As Boolean = False
                                Dim HideAxisLayer8 As Boolean = False

                                If TxtLayer11.Text <> "" Or TxtLayer12.Text <> "" Or TxtLayer13.Text <> "" Or TxtLayer14.Text <> "" Then
                                    HideAxisLayer1 = True
                                End If

                                If TxtLayer21.Text <> "" Or TxtLayer22.Text <> "" Or TxtLayer23.Text <> "" Or TxtLayer24.Text <> "" Then
                                    HideAxisLayer2 = True
                                End If

                                If TxtLayer31.Text <> "" Or TxtLayer32.Text <> "" Or TxtLayer33.Text <> "" Or TxtLayer34.Text <> "" Then
                                    HideAxisLayer3 = True
                                End If

                                If TxtLayer41.Text <> "" Or TxtLayer42.Text <> "" Or TxtLayer43.Text <> "" Or TxtLayer44.Text <> "" Then
                                    HideAxisLayer4 = True
                                End If

                                If TxtLayer51.Text <> "" Or TxtLayer52.Text <> "" Or TxtLayer53.Text <> "" Or TxtLayer54.Text <> "" Then
                                    HideAxisLayer5 = True
                                End If

                                If TxtLayer61.Text <> "" Or TxtLayer62.Text <> "" Or TxtLayer63.Text <> "" Or TxtLayer64.Text <> "" Then
                                    HideAxisLayer6 = True
                                End If

                                If TxtLayer71.Text <> "" Or TxtLayer72.Text <> "" Or TxtLayer73.Text <> "" Or TxtLayer74.Text <> "" Then
                                    HideAxisLayer7 = True
                                End If

                                If TxtLayer81.Text <> "" Or TxtLayer82.Text <> "" Or TxtLayer83.Text <> "" Or TxtLayer84.Text <> "" Then
                                    HideAxisLayer8 = True
                                End If
                                ' The argument layout is identical to the STACKEDHORSTD call
                                ' above; only the refresher differs.
                                VELBENO_DataUpdateRefresh.RefreshChartDataSTACKEDBar(XLCh, HideAxisLayer1, HideAxisLayer2, HideAxisLayer3, HideAxisLayer4, HideAxisLayer5, HideAxisLayer6, HideAxisLayer7, HideAxisLayer8, TxtLayer11.Text, TxtLayer12.Text, TxtLayer13.Text, TxtLayer14.Text, "", False, "", False, False, False, "", TxtLayer21.Text, TxtLayer22.Text, TxtLayer23.Text, TxtLayer24.Text, TxtLayer31.Text, TxtLayer32.Text, TxtLayer33.Text, TxtLayer34.Text, TxtLayer41.Text, TxtLayer42.Text, TxtLayer43.Text, TxtLayer44.Text, TxtLayer51.Text, TxtLayer52.Text, TxtLayer53.Text, TxtLayer54.Text, TxtLayer61.Text, TxtLayer62.Text, TxtLayer63.Text, TxtLayer64.Text, TxtLayer71.Text, TxtLayer72.Text, TxtLayer73.Text, TxtLayer74.Text, TxtLayer81.Text, TxtLayer82.Text, TxtLayer83.Text, TxtLayer84.Text, , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , , TxtLayerLabel1.Text, TxtLayerLabel2.Text, TxtLayerLabel3.Text, TxtLayerLabel4.Text, TxtLayerLabel5.Text, TxtLayerLabel6.Text, TxtLayerLabel7.Text, TxtLayerLabel8.Text, TxtXaxis1.Text, TxtXaxis2.Text, TxtXaxis3.Text, TxtXaxis4.Text)
                        End Select
                    End If
                End If
            End If

        Catch ex As Exception
            ' Every exception after validation is only logged, with no message to the user.
            ' Defined names already rewritten before the exception keep their new RefersTo.
            Log.Error(ex, "Exception during chart source update")
        Finally
            ' This also runs when validation exited before screen updating was turned off.
            XLApp.ScreenUpdating = True

            ' Objects are released from the innermost outward: range, names, Names collection,
            ' shape, Shapes, chart, plot area, chart area, selection, sheet, then workbook.
            VELBENO_COM.Release(Rng)

            ' Only the XLN variables the executed Case filled hold references. The others are
            ' still Nothing from their declarations, since a click runs at most one Case.
            VELBENO_COM.Release(XLN8)
            VELBENO_COM.Release(XLN7)
            VELBENO_COM.Release(XLN6)
            VELBENO_COM.Release(XLN5)
            VELBENO_COM.Release(XLN4)
            VELBENO_COM.Release(XLN3)
            VELBENO_COM.Release(XLN2)
            VELBENO_COM.Release(XLN1)
            ' XLNs is released after the names taken from it and before the shape objects.
            VELBENO_COM.Release(XLNs)
            VELBENO_COM.Release(XLSp)
            VELBENO_COM.Release(XLSs)
            ' In the chart-area path XLPa stays Nothing. In the plot-area path, XLCh, XLPa and
            ' XLCa were all set.
            VELBENO_COM.Release(XLCh)
            VELBENO_COM.Release(XLPa)
            VELBENO_COM.Release(XLCa)
            ' Sel is released after XLCa and XLPa, one of which was assigned from it.
            VELBENO_COM.Release(Sel)
            VELBENO_COM.Release(XLSh)
            ' XLWb is the workbook whose defined names were read and rewritten. It is released
            ' after the sheet, just before Clean.
            VELBENO_COM.Release(XLWb)
            ' Clean is called last, after every held reference has been passed to Release.
            VELBENO_COM.Clean()
        End Try
        ' END is written after Finally has restored screen updating and released the references.
        Log.InfoExtended("END")
    End Sub
End Class
