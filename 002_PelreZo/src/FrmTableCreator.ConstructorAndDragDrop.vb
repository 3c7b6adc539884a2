' Sets up a four-step table creator form and lets the user reorder two lists by drag and drop. The
' constructor scales every listed control's font by the DPI factor, loads the four scenario names
' from settings, and stacks the four step panels at one spot with only the first one visible. It
' then applies the default check states. PopulateCheckedListBox reads the current order of
' LBoxScenarios together with the four column counters and builds every ordered "A vs B" pair of
' active scenarios, so reordering the scenario list changes which name each counter governs. The
' variance-list handlers share mouseDownPoint and draggedIndex: MouseDown records them, MouseMove
' uses them to start a drag, and DragDrop uses draggedIndex to move the item and its check state.
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel.XlSheetVisibility
Imports PelreZo.modGlobals
Imports PelreZo.modExceptions

Partial Public Class FrmTableCreator
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Runs InitializeComponent first because every later step reads or changes controls that only
  ''' exist after it has run.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
    ' A single Try wraps all setup, so an exception at any step skips every step after it,
    ' including the defaults below, and is only logged.
    Try
      ' DPI_Check supplies one factor used for every font below. For example, a 9 point font with
      ' a factor of 1.25 becomes 11.25 points.
      Dim fontScale = DPI_Check()
      ' Each control gets a new Font with the same name and style, the scaled size, and a fixed
      ' charset byte. The size is read from the current font, so running this scaling a second
      ' time would multiply it again.
      Lbl1.Font = New Font(Lbl1.Font.Name, Lbl1.Font.Size * fontScale, Lbl1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LBoxScenarios.Font = New Font(LBoxScenarios.Font.Name, LBoxScenarios.Font.Size * fontScale, LBoxScenarios.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownColsScenario1.Font = New Font(UpDownColsScenario1.Font.Name, UpDownColsScenario1.Font.Size * fontScale, UpDownColsScenario1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownColsScenario2.Font = New Font(UpDownColsScenario2.Font.Name, UpDownColsScenario2.Font.Size * fontScale, UpDownColsScenario2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownColsScenario3.Font = New Font(UpDownColsScenario3.Font.Name, UpDownColsScenario3.Font.Size * fontScale, UpDownColsScenario3.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownColsScenario4.Font = New Font(UpDownColsScenario4.Font.Name, UpDownColsScenario4.Font.Size * fontScale, UpDownColsScenario4.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      Lbl2.Font = New Font(Lbl2.Font.Name, Lbl2.Font.Size * fontScale, Lbl2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckHeadersGap.Font = New Font(CheckHeadersGap.Font.Name, CheckHeadersGap.Font.Size * fontScale, CheckHeadersGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckColsGap.Font = New Font(CheckColsGap.Font.Name, CheckColsGap.Font.Size * fontScale, CheckColsGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckCategoryLabels.Font = New Font(CheckCategoryLabels.Font.Name, CheckCategoryLabels.Font.Size * fontScale, CheckCategoryLabels.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      RadioCategoryLabelsLeft.Font = New Font(RadioCategoryLabelsLeft.Font.Name, RadioCategoryLabelsLeft.Font.Size * fontScale, RadioCategoryLabelsLeft.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      RadioCategoryLabelsMiddle.Font = New Font(RadioCategoryLabelsMiddle.Font.Name, RadioCategoryLabelsMiddle.Font.Size * fontScale, RadioCategoryLabelsMiddle.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckCategoryColGap.Font = New Font(CheckCategoryColGap.Font.Name, CheckCategoryColGap.Font.Size * fontScale, CheckCategoryColGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelCategoryLabels.Font = New Font(PanelCategoryLabels.Font.Name, PanelCategoryLabels.Font.Size * fontScale, PanelCategoryLabels.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSecondDataSet.Font = New Font(CheckSecondDataSet.Font.Name, CheckSecondDataSet.Font.Size * fontScale, CheckSecondDataSet.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSecondDataSetGap.Font = New Font(CheckSecondDataSetGap.Font.Name, CheckSecondDataSetGap.Font.Size * fontScale, CheckSecondDataSetGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelSecondDataset.Font = New Font(PanelSecondDataset.Font.Name, PanelSecondDataset.Font.Size * fontScale, PanelSecondDataset.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnPrevious1.Font = New Font(BtnPrevious1.Font.Name, BtnPrevious1.Font.Size * fontScale, BtnPrevious1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnNext1.Font = New Font(BtnNext1.Font.Name, BtnNext1.Font.Size * fontScale, BtnNext1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelTab1.Font = New Font(PanelTab1.Font.Name, PanelTab1.Font.Size * fontScale, PanelTab1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckAddVarianceAbsolute.Font = New Font(CheckAddVarianceAbsolute.Font.Name, CheckAddVarianceAbsolute.Font.Size * fontScale, CheckAddVarianceAbsolute.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      RadioVarianceAbsoluteNumerical.Font = New Font(RadioVarianceAbsoluteNumerical.Font.Name, RadioVarianceAbsoluteNumerical.Font.Size * fontScale, RadioVarianceAbsoluteNumerical.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      RadioVarianceAbsolutePlaceholder.Font = New Font(RadioVarianceAbsolutePlaceholder.Font.Name, RadioVarianceAbsolutePlaceholder.Font.Size * fontScale, RadioVarianceAbsolutePlaceholder.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelABS.Font = New Font(PanelABS.Font.Name, PanelABS.Font.Size * fontScale, PanelABS.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelABSsmall.Font = New Font(PanelABSsmall.Font.Name, PanelABSsmall.Font.Size * fontScale, PanelABSsmall.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckAddVarianceRelative.Font = New Font(CheckAddVarianceRelative.Font.Name, CheckAddVarianceRelative.Font.Size * fontScale, CheckAddVarianceRelative.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      RadioVarianceRelativeNumerical.Font = New Font(RadioVarianceRelativeNumerical.Font.Name, RadioVarianceRelativeNumerical.Font.Size * fontScale, RadioVarianceRelativeNumerical.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      RadioVarianceRelativePlaceholder.Font = New Font(RadioVarianceRelativePlaceholder.Font.Name, RadioVarianceRelativePlaceholder.Font.Size * fontScale, RadioVarianceRelativePlaceholder.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelREL.Font = New Font(PanelREL.Font.Name, PanelREL.Font.Size * fontScale, PanelREL.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelRELsmall.Font = New Font(PanelRELsmall.Font.Name, PanelRELsmall.Font.Size * fontScale, PanelRELsmall.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      Lbl7.Font = New Font(Lbl7.Font.Name, Lbl7.Font.Size * fontScale, Lbl7.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckVarianceGapData.Font = New Font(CheckVarianceGapData.Font.Name, CheckVarianceGapData.Font.Size * fontScale, CheckVarianceGapData.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckVarianceGapInner.Font = New Font(CheckVarianceGapInner.Font.Name, CheckVarianceGapInner.Font.Size * fontScale, CheckVarianceGapInner.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckVarianceGapOuter.Font = New Font(CheckVarianceGapOuter.Font.Name, CheckVarianceGapOuter.Font.Size * fontScale, CheckVarianceGapOuter.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelVarGaps.Font = New Font(PanelVarGaps.Font.Name, PanelVarGaps.Font.Size * fontScale, PanelVarGaps.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblListBox.Font = New Font(LblListBox.Font.Name, LblListBox.Font.Size * fontScale, LblListBox.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckedListBoxVariances.Font = New Font(CheckedListBoxVariances.Font.Name, CheckedListBoxVariances.Font.Size * fontScale, CheckedListBoxVariances.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelVarList.Font = New Font(PanelVarList.Font.Name, PanelVarList.Font.Size * fontScale, PanelVarList.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnPrevious2.Font = New Font(BtnPrevious2.Font.Name, BtnPrevious2.Font.Size * fontScale, BtnPrevious2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnNext2.Font = New Font(BtnNext2.Font.Name, BtnNext2.Font.Size * fontScale, BtnNext2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelTab2.Font = New Font(PanelTab2.Font.Name, PanelTab2.Font.Size * fontScale, PanelTab2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      Lbl8.Font = New Font(Lbl8.Font.Name, Lbl8.Font.Size * fontScale, Lbl8.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelSections.Font = New Font(PanelSections.Font.Name, PanelSections.Font.Size * fontScale, PanelSections.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection1.Font = New Font(LblSection1.Font.Name, LblSection1.Font.Size * fontScale, LblSection1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection2.Font = New Font(LblSection2.Font.Name, LblSection2.Font.Size * fontScale, LblSection2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection3.Font = New Font(LblSection3.Font.Name, LblSection3.Font.Size * fontScale, LblSection3.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection4.Font = New Font(LblSection4.Font.Name, LblSection4.Font.Size * fontScale, LblSection4.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection5.Font = New Font(LblSection5.Font.Name, LblSection5.Font.Size * fontScale, LblSection5.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection6.Font = New Font(LblSection6.Font.Name, LblSection6.Font.Size * fontScale, LblSection6.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection7.Font = New Font(LblSection7.Font.Name, LblSection7.Font.Size * fontScale, LblSection7.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection8.Font = New Font(LblSection8.Font.Name, LblSection8.Font.Size * fontScale, LblSection8.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection9.Font = New Font(LblSection9.Font.Name, LblSection9.Font.Size * fontScale, LblSection9.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      LblSection10.Font = New Font(LblSection10.Font.Name, LblSection10.Font.Size * fontScale, LblSection10.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection1.Font = New Font(UpDownRowsSection1.Font.Name, UpDownRowsSection1.Font.Size * fontScale, UpDownRowsSection1.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection2.Font = New Font(UpDownRowsSection2.Font.Name, UpDownRowsSection2.Font.Size * fontScale, UpDownRowsSection2.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection3.Font = New Font(UpDownRowsSection3.Font.Name, UpDownRowsSection3.Font.Size * fontScale, UpDownRowsSection3.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection4.Font = New Font(UpDownRowsSection4.Font.Name, UpDownRowsSection4.Font.Size * fontScale, UpDownRowsSection4.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection5.Font = New Font(UpDownRowsSection5.Font.Name, UpDownRowsSection5.Font.Size * fontScale, UpDownRowsSection5.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection6.Font = New Font(UpDownRowsSection6.Font.Name, UpDownRowsSection6.Font.Size * fontScale, UpDownRowsSection6.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection7.Font = New Font(UpDownRowsSection7.Font.Name, UpDownRowsSection7.Font.Size * fontScale, UpDownRowsSection7.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection8.Font = New Font(UpDownRowsSection8.Font.Name, UpDownRowsSection8.Font.Size * fontScale, UpDownRowsSection8.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection9.Font = New Font(UpDownRowsSection9.Font.Name, UpDownRowsSection9.Font.Size * fontScale, UpDownRowsSection9.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      UpDownRowsSection10.Font = New Font(UpDownRowsSection10.Font.Name, UpDownRowsSection10.Font.Size * fontScale, UpDownRowsSection10.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSectionGap.Font = New Font(CheckSectionGap.Font.Name, CheckSectionGap.Font.Size * fontScale, CheckSectionGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSectionTotals.Font = New Font(CheckSectionTotals.Font.Name, CheckSectionTotals.Font.Size * fontScale, CheckSectionTotals.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckGrandTotal.Font = New Font(CheckGrandTotal.Font.Name, CheckGrandTotal.Font.Size * fontScale, CheckGrandTotal.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckGrandTotalGap.Font = New Font(CheckGrandTotalGap.Font.Name, CheckGrandTotalGap.Font.Size * fontScale, CheckGrandTotalGap.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelGrandTotal.Font = New Font(PanelGrandTotal.Font.Name, PanelGrandTotal.Font.Size * fontScale, PanelGrandTotal.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelTab3.Font = New Font(PanelTab3.Font.Name, PanelTab3.Font.Size * fontScale, PanelTab3.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnPrevious3.Font = New Font(BtnPrevious3.Font.Name, BtnPrevious3.Font.Size * fontScale, BtnPrevious3.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnNext3.Font = New Font(BtnNext3.Font.Name, BtnNext3.Font.Size * fontScale, BtnNext3.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSampleData.Font = New Font(CheckSampleData.Font.Name, CheckSampleData.Font.Size * fontScale, CheckSampleData.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSampleCategory.Font = New Font(CheckSampleCategory.Font.Name, CheckSampleCategory.Font.Size * fontScale, CheckSampleCategory.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSampleHeader.Font = New Font(CheckSampleHeader.Font.Name, CheckSampleHeader.Font.Size * fontScale, CheckSampleHeader.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSampleHeaderVar.Font = New Font(CheckSampleHeaderVar.Font.Name, CheckSampleHeaderVar.Font.Size * fontScale, CheckSampleHeaderVar.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      CheckSampleNumerical.Font = New Font(CheckSampleNumerical.Font.Name, CheckSampleNumerical.Font.Size * fontScale, CheckSampleNumerical.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelSampleVar.Font = New Font(PanelSampleVar.Font.Name, PanelSampleVar.Font.Size * fontScale, PanelSampleVar.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelSampleData.Font = New Font(PanelSampleData.Font.Name, PanelSampleData.Font.Size * fontScale, PanelSampleData.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      Lbl12.Font = New Font(Lbl12.Font.Name, Lbl12.Font.Size * fontScale, Lbl12.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      TxtDest.Font = New Font(TxtDest.Font.Name, TxtDest.Font.Size * fontScale, TxtDest.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnDestAdd.Font = New Font(BtnDestAdd.Font.Name, BtnDestAdd.Font.Size * fontScale, BtnDestAdd.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnDestRemove.Font = New Font(BtnDestRemove.Font.Name, BtnDestRemove.Font.Size * fontScale, BtnDestRemove.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnCreate.Font = New Font(BtnCreate.Font.Name, BtnCreate.Font.Size * fontScale, BtnCreate.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelCreate.Font = New Font(PanelCreate.Font.Name, PanelCreate.Font.Size * fontScale, PanelCreate.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnPrevious4.Font = New Font(BtnPrevious4.Font.Name, BtnPrevious4.Font.Size * fontScale, BtnPrevious4.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      BtnNext4.Font = New Font(BtnNext4.Font.Name, BtnNext4.Font.Size * fontScale, BtnNext4.Font.Style, GraphicsUnit.Point, CType(238, Byte))
      PanelTab4.Font = New Font(PanelTab4.Font.Name, PanelTab4.Font.Size * fontScale, PanelTab4.Font.Style, GraphicsUnit.Point, CType(238, Byte))

      ' add 4 scenarios to listbox
      LBoxScenarios.Items.Clear()
      ' Position matters: PopulateCheckedListBox ties Items(0) through Items(3) to
      ' UpDownColsScenario1 through UpDownColsScenario4, whatever names sit there after dragging.
      LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario1)
      LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario2)
      LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario3)
      LBoxScenarios.Items.Add(My.Settings.StyleActiveScenario4)

      ' Fixed starting size, applied after the fonts are scaled; it does not change with the font
      ' factor.
      Me.Height = 560
      Me.Width = 480

      ' All four step panels share the location (5, 5) and overlap, so visibility decides which
      ' step is shown; only PanelTab1 starts visible.
      PanelTab1.Location = New System.Drawing.Point(5, 5)
      PanelTab1.Visible = True

      ' Puts the first panel on top of the other overlapping panels in the z-order.
      PanelTab1.BringToFront()

      PanelTab3.Location = New System.Drawing.Point(5, 5)
      PanelTab3.Visible = False

      PanelTab2.Location = New System.Drawing.Point(5, 5)
      PanelTab2.Visible = False

      PanelTab4.Location = New System.Drawing.Point(5, 5)
      PanelTab4.Visible = False

      ' Marks step 1 as current; it is assigned before UpdateFormTitle is called.
      SelectedPanelID = 1
      UpdateFormTitle()

      ' Default layout options: header and column gaps on, category labels on the left with a gap
      ' column.
      CheckHeadersGap.Checked = True
      CheckColsGap.Checked = True

      CheckCategoryLabels.Checked = True
      RadioCategoryLabelsLeft.Checked = True
      CheckCategoryColGap.Checked = True

      CheckSecondDataSet.Checked = False
      CheckSecondDataSetGap.Checked = False
      ' The second data set options start off, and the panel starts at a fixed 300 by 30.
      PanelSecondDataset.Size = New Size(300, 30)

      CheckAddVarianceAbsolute.Checked = False
      RadioVarianceAbsoluteNumerical.Checked = False
      ' Both variance panels start at 240 by 25 with their options off, PanelREL at y 48 and the
      ' gap panel at y 83 below it.
      PanelABS.Size = New Size(240, 25)

      CheckAddVarianceRelative.Checked = False
      RadioVarianceRelativeNumerical.Checked = False
      PanelREL.Size = New Size(240, 25)
      PanelREL.Location = New Point(6, 48)

      PanelVarGaps.Location = New Point(6, 83)

      ' No variance type is checked at start, so the variance pair list is hidden and the three
      ' variance gap options are disabled.
      PanelVarList.Visible = False
      CheckVarianceGapData.Enabled = False
      CheckVarianceGapInner.Enabled = False
      CheckVarianceGapOuter.Enabled = False

      ' Section gap, section totals, grand total and grand total gap all start on.
      CheckSectionGap.Checked = True
      CheckSectionTotals.Checked = True
      CheckGrandTotal.Checked = True
      CheckGrandTotalGap.Checked = True

      ' Sample output options: every sample option starts checked except the variance header.
      CheckSampleData.Checked = True
      CheckSampleCategory.Checked = True
      CheckSampleHeader.Checked = True
      CheckSampleHeaderVar.Checked = False
      CheckSampleNumerical.Checked = True
    Catch ex As Exception
      ' Logged only; the form is still created, possibly with part of the setup not done.
      Log.Error(ex, "Error in initialization of table creator form")
    End Try
  End Sub

  ''' <summary>
  ''' Starts a drag as soon as the button goes down on a selected item, with no movement threshold,
  ''' unlike the variance list below. DoDragDrop does not return until the drop ends.
  ''' </summary>
  Private Sub LBoxScenarios_MouseDown(sender As Object, e As MouseEventArgs) _
      Handles LBoxScenarios.MouseDown
    Try
      ' Start the drag-and-drop operation
      If LBoxScenarios.SelectedItem IsNot Nothing Then
        LBoxScenarios.DoDragDrop(LBoxScenarios.SelectedItem, DragDropEffects.Move)
      End If
    Catch ex As Exception
      Log.Error(ex, "Error in LBoxScenarios_MouseDown event")
    End Try
  End Sub

  ''' <summary>
  ''' Accepts every drag over the list as a move, without checking the data type.
  ''' </summary>
  Private Sub LBoxScenarios_DragOver(sender As Object, e As DragEventArgs) _
      Handles LBoxScenarios.DragOver
    Try
      ' Allow the drop operation
      e.Effect = DragDropEffects.Move
    Catch ex As Exception
      Log.Error(ex, "Error in LBoxScenarios_DragOver event")
    End Try
  End Sub

  Private Sub LBoxScenarios_DragDrop(sender As Object, e As DragEventArgs) _
      Handles LBoxScenarios.DragDrop
    Try
      ' e.X and e.Y are screen coordinates, so they are converted to list coordinates first.
      ' IndexFromPoint gives -1 for a drop below the last item, and then nothing moves.
      Dim point As Point = LBoxScenarios.PointToClient(New Point(e.X, e.Y))
      Dim index As Integer = LBoxScenarios.IndexFromPoint(point)
      If index <> -1 Then
        ' Move the dragged item to the new position
        Dim draggedItem As Object = e.Data.GetData(GetType(String))
        LBoxScenarios.Items.Remove(draggedItem)
        LBoxScenarios.Items.Insert(index, draggedItem)
      End If
    Catch ex As Exception
      Log.Error(ex, "Error in LBoxScenarios_DragDrop event")
    End Try
  End Sub

  ''' <summary>
  ''' Builds the list of ordered scenario pairs and returns it as Object. It clears
  ''' CheckedListBoxVariances but does not add the pairs to it.
  ''' </summary>
  Private Function PopulateCheckedListBox() As Object
    ' Declared outside both Try blocks, so the return still hands back whatever was built,
    ' possibly empty, when an error is logged.
    Dim varList As New List(Of String)
    Try
      '--- Create a list of active scenarios
      Dim scenarioList As New List(Of String)
      ' Iterate through the scenario list items in order and add those with a nonzero value to scenarioList
      If UpDownColsScenario1.Value <> 0 Then
        scenarioList.Add(LBoxScenarios.Items(0))
      End If
      If UpDownColsScenario2.Value <> 0 Then
        scenarioList.Add(LBoxScenarios.Items(1))
      End If
      If UpDownColsScenario3.Value <> 0 Then
        scenarioList.Add(LBoxScenarios.Items(2))
      End If
      If UpDownColsScenario4.Value <> 0 Then
        scenarioList.Add(LBoxScenarios.Items(3))
      End If

      Try
        ' The old pairs are removed on each call, even when fewer than two scenarios are active.
        CheckedListBoxVariances.Items.Clear()

        ' Iterate through each item in scenarioList
        For i = 0 To scenarioList.Count - 1
          For j = 0 To scenarioList.Count - 1
            If i <> j Then
              varList.Add(String.Format("{0} vs {1}", scenarioList(i), scenarioList(j)))
            End If
          Next
        Next

      Catch ex As Exception
        ' The inner handler lets the outer method continue to the return with a partial list.
        Log.Error(ex, "Error in var listbox init")
      End Try
    Catch ex As Exception
      ' Reached when reading the counters or list items fails, for example when the list holds
      ' fewer than four items.
      Log.Error(ex, "Error while populating CheckedListBox")
    End Try
    Return varList
  End Function

  ''' <summary>
  ''' Shared drag state for the variance list: MouseDown sets both fields, and MouseMove and
  ''' DragDrop read them.
  ''' </summary>
  Private mouseDownPoint As Point
  ''' <summary>
  ''' -1 means no item is under the last press; the field keeps its value after a drop until the
  ''' next MouseDown.
  ''' </summary>
  Private draggedIndex As Integer = -1

  Private Sub CheckedListBoxVariances_MouseDown(sender As Object,
                                                e As MouseEventArgs) _
      Handles CheckedListBoxVariances.MouseDown
    Try
      ' Kept to measure how far the pointer moves before a drag starts.
      mouseDownPoint = e.Location
      ' Clicking empty space below the items gives -1, which blocks a drag in MouseMove.
      draggedIndex = CheckedListBoxVariances.IndexFromPoint(e.Location)
    Catch ex As Exception
      Log.Error(ex, "Error in CheckedListBoxVariances_MouseDown event")
    End Try
  End Sub

  Private Sub CheckedListBoxVariances_MouseMove(sender As Object,
                                                e As MouseEventArgs) _
      Handles CheckedListBoxVariances.MouseMove
    Try
      ' Dragging only happens with the left button held down after a press on an item.
      If e.Button = MouseButtons.Left AndAlso draggedIndex <> -1 Then
        ' Adds the horizontal and vertical distances and compares the sum with the system drag
        ' width. For example, a press at (10, 10) and a move to (12, 13) gives 2 + 3 = 5, which
        ' starts a drag if the width is 4.
        If Math.Abs(e.X - mouseDownPoint.X) +
           Math.Abs(e.Y - mouseDownPoint.Y) >
           SystemInformation.DragSize.Width Then
          ' The item is passed as drag data, but DragDrop ignores it and moves by draggedIndex
          ' instead. This call does not return until the drop ends.
          CheckedListBoxVariances.DoDragDrop(CheckedListBoxVariances.Items(draggedIndex),
                                             DragDropEffects.Move)
        End If
      End If
    Catch ex As Exception
      Log.Error(ex, "Error in CheckedListBoxVariances_MouseMove event")
    End Try
  End Sub

  Private Sub CheckedListBoxVariances_DragOver(sender As Object, e As DragEventArgs) _
      Handles CheckedListBoxVariances.DragOver
    Try
      ' Every drag over the variance list is shown as a move.
      e.Effect = DragDropEffects.Move
    Catch ex As Exception
      Log.Error(ex, "Error in CheckedListBoxVariances_DragOver event")
    End Try
  End Sub

  Private Sub CheckedListBoxVariances_DragDrop(sender As Object, e As DragEventArgs) _
      Handles CheckedListBoxVariances.DragDrop
    Try
      ' Converts the screen drop point to list coordinates before looking up the target row.
      Dim point As Point = CheckedListBoxVariances.PointToClient(New Point(e.X, e.Y))
      Dim targetIndex As Integer = CheckedListBoxVariances.IndexFromPoint(point)
      ' A drop on empty space or back onto its own row changes nothing.
      If targetIndex <> -1 AndAlso targetIndex <> draggedIndex Then
        ' The check state is read before RemoveAt because a reinserted item arrives unchecked. For
        ' P (checked), Q, R, dropping P on R (index 2) gives Q,R then Q,R,P, and then P at index 2
        ' is checked again.
        Dim draggedItemChecked As Boolean =
          CheckedListBoxVariances.GetItemChecked(draggedIndex)
        Dim draggedItem As Object = CheckedListBoxVariances.Items(draggedIndex)
        CheckedListBoxVariances.Items.RemoveAt(draggedIndex)
        CheckedListBoxVariances.Items.Insert(targetIndex, draggedItem)
        CheckedListBoxVariances.SetItemChecked(targetIndex, draggedItemChecked)
      End If
    Catch ex As Exception
      ' Logged only; a failure partway through can leave the item removed but not reinserted.
      Log.Error(ex, "Error in CheckedListBoxVariances_DragDrop event")
    End Try
  End Sub

End Class
