' Handles clicks on the add-in's Excel context menu for charts, and decides each time that menu is
' built which of its items appear. Every click handler follows one pattern: it acts only while the
' shared AddinModule.isWorking flag is True, writes BEG and END trace entries, and hands off to a
' scaling or resizing routine, a modal sizing form, or VELBENOTaskPaneShow with one task pane.
' Exceptions raised by the action are caught and logged inside each handler rather than passed
' back to the host. The OnCreate handler reads the current Excel selection by its COM type name to
' switch between single-chart items and multi-object items, and releases that selection object
' before returning.
Option Explicit On
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports NLog


Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "Charts style selector variables"
#End Region

#Region "RIBBON (MENU) EVENTS"

#Region "CONTEXT MENU EVENTS"

#Region "DATA LABELS"

#End Region

#Region "SCALE GROUP"

    ''' <summary>
    ''' Sends the code "R9" to ChangeScaleGroup. It is the only relative-scale code in this menu,
    ''' while the fixed buttons below send "F1" through "F9". What the letter and the digit mean is
    ''' decided inside ChangeScaleGroup, not here.
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative9_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleRelative9.OnClick 'SCALE CTRL+w+9
        ' When isWorking is False the click is ignored completely, with no log entry and no
        ' action. Every handler in this file opens with this same guard.
        If AddinModule.isWorking = True Then
            ' The BEG and END entries bracket the action in the log. Because the action sits
            ' inside Try, the END entry is still written when the action throws.
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative9_OnClick")


            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R9")
            Catch ex As Exception
                ' The exception is logged and swallowed, so this handler shows the user no error
                ' of its own.
                Log.Error(ex, "Error inside chart scale group 9 relative CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleRelative9_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' The fixed-group handlers F1 to F9 differ only in the code string and the log texts. A new
    ''' group needs its own button, a Handles clause and a code string in the same form.
    ''' </summary>
    Private Sub AdxRContextButtonScaleFixed1_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed1.OnClick 'SCALEFIXED CTRL+w e 1
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed1_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F1")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 1 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed1_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Sends "F2". The flow is identical to the F1 handler.
    ''' </summary>
    Private Sub AdxRContextButtonScaleFixed2_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed2.OnClick 'SCALEFIXED CTRL+w e 2
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed2_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F2")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 2 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed2_OnClick")
        End If
    End Sub

    Private Sub AdxRContextButtonScaleFixed3_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed3.OnClick 'SCALEFIXED CTRL+w e 3
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed3_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F3")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 3 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed3_OnClick")
        End If
    End Sub

    Private Sub AdxRContextButtonScaleFixed4_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed4.OnClick 'SCALEFIXED CTRL+w e 4
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed4_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F4")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 4 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed4_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Sends "F5". Only the digit in the code string changes between the fixed handlers.
    ''' </summary>
    Private Sub AdxRContextButtonScaleFixed5_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed5.OnClick 'SCALEFIXED CTRL+w e 5
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed5_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F5")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 5 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed5_OnClick")
        End If
    End Sub

    Private Sub AdxRContextButtonScaleFixed6_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed6.OnClick 'SCALEFIXED CTRL+w e 6
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed6_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F6")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 6 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed6_OnClick")
        End If
    End Sub

    Private Sub AdxRContextButtonScaleFixed7_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed7.OnClick 'SCALEFIXED CTRL+w e 7
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed7_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F7")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 7 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed7_OnClick")
        End If
    End Sub

    Private Sub AdxRContextButtonScaleFixed8_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed8.OnClick 'SCALEFIXED CTRL+w e 8
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed8_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F8")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 8 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed8_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Sends "F9", the last fixed code sent from this menu.
    ''' </summary>
    Private Sub AdxRContextButtonScaleFixed9_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonScaleFixed9.OnClick 'SCALEFIXED CTRL+w e 9
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleFixed9_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("F9")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 9 Fixed CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonScaleFixed9_OnClick")
        End If
    End Sub

#End Region

#Region "SIZE GROUP"

    ''' <summary>
    ''' Select_All_Charts takes no argument, so which charts it selects is decided inside that
    ''' routine.
    ''' </summary>
    Private Sub AdxRContextButtonSizeSelectAll_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeSelectAll.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeSelectAll_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts()
            Catch ex As Exception
                Log.Error(ex, "Error inside select all charts CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeSelectAll_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' OnCreate shows this button only when the selection's type name is ChartArea or PlotArea, so
    ''' it normally runs with one chart selected.
    ''' </summary>
    Private Sub AdxRContextButtonSizeCopyToRange_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeCopyToRange.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeCopyToRange_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Resize.CopyChartToRange()
            Catch ex As Exception
                Log.Error(ex, "Error inside chart copy to range CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeCopyToRange_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Like the copy-to-range button, OnCreate shows this only for a ChartArea or PlotArea
    ''' selection.
    ''' </summary>
    Private Sub AdxRContextButtonSizeCheck_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeCheck.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeCheck_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Resize.CheckSize()
            Catch ex As Exception
                Log.Error(ex, "Error inside chart size check CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeCheck_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Opens the custom resize form only after CheckChart passes. The Using block disposes the form
    ''' once the modal dialog closes.
    ''' </summary>
    Private Sub AdxRContextButtonSizeSetCustom_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeSetCustom.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeSetCustom_OnClick")

            Try

                ' If CheckChart returns False, no form opens and this handler logs no error.
                If CheckChart() Then
                    Using forma As New FrmResize
                        ' ShowDialog blocks until the user closes the form, so the END log entry
                        ' is written only after the resize dialog has finished.
                        forma.ShowDialog()
                    End Using
                End If


            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeSetCustom_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Resize_To_Default takes no argument. The default size it applies is defined in that routine.
    ''' </summary>
    Private Sub AdxRContextButtonSizeResizeToDefault_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeResizeToDefault.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeResizeToDefault_OnClick")

            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Resize_To_Default()
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize to default CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeResizeToDefault_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' OnCreate hides this button when the selection is a single ChartArea or PlotArea and shows it
    ''' for any other selection type.
    ''' </summary>
    Private Sub AdxRContextButtonSizeResizeAndAlignLeft_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeResizeAndAlignLeft.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeResizeAndAlignLeft_OnClick")


            Try

                ' The same CheckChart gate as the custom resize button. If it returns False, the
                ' align-left form never opens.
                If CheckChart() Then
                    Using forma As New FrmResizeStackLeft
                        forma.ShowDialog()
                    End Using
                End If


            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize align/stack left CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeResizeAndAlignLeft_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same gate and dialog pattern as align-left, with FrmResizeStackTop. It is likewise shown
    ''' only for selections that are not a ChartArea or PlotArea.
    ''' </summary>
    Private Sub AdxRContextButtonSizeResizeAndAlignTop_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeResizeAndAlignTop.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeResizeAndAlignTop_OnClick")

            Try

                If CheckChart() Then
                    Using forma As New FrmResizeStackTop
                        forma.ShowDialog()
                    End Using
                End If


            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize align/stack top CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeResizeAndAlignTop_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmResizeStack behind the same CheckChart gate. Its visibility follows the same rule
    ''' as the two align buttons.
    ''' </summary>
    Private Sub AdxRContextButtonSizeResizeAndStack_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSizeResizeAndStack.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSizeResizeAndStack_OnClick")

            Try

                If CheckChart() Then
                    Using forma As New FrmResizeStack
                        forma.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart resize stack grid CONTEXT MENU button")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSizeResizeAndStack_OnClick")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shows the source-change pane with False as the second argument. Every pane button here
    ''' passes False except the variance line edit button.
    ''' </summary>
    Private Sub AdxRContextButtonSourceChange_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonSourceChange.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonSourceChange_OnClick")

            Try
                VELBENOTaskPaneShow(TaskPaneSourceChange, False)
            Catch ex As Exception
                Log.Error(ex, "Error in CONTEXT MENU button - showing source change task pane")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonSourceChange_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Despite "Menu" in its name, this method handles the Format button. Follow the Handles
    ''' clause, not the method name, when tracing which control calls it.
    ''' </summary>
    Private Sub AdxRContextMenuFormat_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonFormat.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextMenuFormat_OnClick")

            Try
                VELBENOTaskPaneShow(TaskPaneGeneral, False)
            Catch ex As Exception
                Log.Error(ex, "Error in CONTEXT MENU button - showing formatting task pane")
            End Try

            Log.InfoExtended("END", "AdxRContextMenuFormat_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Also named "Menu" but handles the Labels button. It opens the data labels pane with False.
    ''' </summary>
    Private Sub AdxRContextMenuLabels_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonLabels.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextMenuLabels_OnClick")

            Try
                VELBENOTaskPaneShow(TaskPaneDataLabels, False)
            Catch ex As Exception
                Log.Error(ex, "Error in CONTEXT MENU button - showing labels task pane")
            End Try

            Log.InfoExtended("END", "AdxRContextMenuLabels_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Opens the variance line pane with False. Compare the edit handler below, which opens a
    ''' different pane.
    ''' </summary>
    Private Sub AdxRContextButtonVLAdd_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonVLAdd.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonVLAdd_OnClick")

            Try
                VELBENOTaskPaneShow(TaskPaneVarianceLine, False)
            Catch ex As Exception
                Log.Error(ex, "Error in CONTEXT MENU button - showing var line add task pane")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonVLAdd_OnClick")
        End If
    End Sub
    ''' <summary>
    ''' This is the only task-pane handler that passes True to VELBENOTaskPaneShow.
    ''' </summary>
    Private Sub AdxRContextButtonVLEdit_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRContextButtonVLEdit.OnClick
        If AddinModule.isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonVLEdit_OnClick")

            Try
                ' The meaning of the True flag is decided inside VELBENOTaskPaneShow.
                VELBENOTaskPaneShow(TaskPaneVarianceLineEdit, True)
            Catch ex As Exception
                Log.Error(ex, "Error in CONTEXT MENU button - showing var line edit task pane")
            End Try

            Log.InfoExtended("END", "AdxRContextButtonVLEdit_OnClick")
        End If
    End Sub


#End Region

#End Region

    ''' <summary>
    ''' Runs each time the main context menu is built, so visibility always reflects the selection
    ''' at right-click time rather than at load time.
    ''' </summary>
    Private Sub AdxRContextMenuMAIN_OnCreate(sender As System.Object, e As ADXRibbonCreateMenuEventArgs) Handles AdxRContextMenuMAIN.OnCreate
        ' The Excel instance is read through CurrentInstance, and its Selection is then read below
        ' inside Try.
        Dim xlapp As Excel.Application = CurrentInstance.ExcelApp
        ' Declared before Try so that Finally can reach it. It stays Nothing when the selection
        ' check is False or when reading Selection throws, and is still passed to Release in those
        ' cases.
        Dim objSelection As Object = Nothing 'need this
        Try

            ' When this flag is False, the five top-level add-in items are hidden and the Select
            ' Case is skipped. The nine buttons it controls then keep whatever visibility the
            ' previous menu build gave them.
            If VELBENO_Language.isCheckSelectionTrue = True Then
                ' All five top-level items are made visible first. The Select Case below then
                ' overrides VL, Format and Labels according to the selection type.
                AdxRContextMenuScale.Visible = True
                AdxRContextMenuSize.Visible = True
                AdxRContextButtonFormat.Visible = True
                AdxRContextButtonLabels.Visible = True
                AdxRContextMenuVL.Visible = True

                ' TypeName returns the COM class name of the late-bound selection. For example,
                ' clicking a chart's outer area gives "ChartArea" and a cell selection gives
                ' "Range", which falls to Case Else.
                objSelection = xlapp.Selection
                Select Case TypeName(objSelection)

                    ' For a single chart, the unify and multi-chart layout buttons are hidden and
                    ' the per-chart items are shown.
                    Case "ChartArea", "PlotArea"
                        AdxRContextButtonScaleUnify.Visible = False
                        AdxRContextButtonSizeResizeAndAlignLeft.Visible = False
                        AdxRContextButtonSizeResizeAndAlignTop.Visible = False
                        AdxRContextButtonSizeResizeAndStack.Visible = False
                        AdxRContextMenuVL.Visible = True
                        AdxRContextButtonFormat.Visible = True
                        AdxRContextButtonLabels.Visible = True
                        AdxRContextButtonSizeCopyToRange.Visible = True
                        AdxRContextButtonSizeCheck.Visible = True
                    Case Else 'Nel caso in cui non sia una chart area tiro fuori lo scale unify
                        ' Any other type, such as "Range", gets the exact reverse of the nine
                        ' settings above. Each of the nine controls is therefore set on both
                        ' paths, and adding a control to one branch means adding its opposite to
                        ' the other.
                        AdxRContextButtonScaleUnify.Visible = True
                        AdxRContextButtonSizeResizeAndAlignLeft.Visible = True
                        AdxRContextButtonSizeResizeAndAlignTop.Visible = True
                        AdxRContextButtonSizeResizeAndStack.Visible = True
                        AdxRContextMenuVL.Visible = False
                        AdxRContextButtonFormat.Visible = False
                        AdxRContextButtonLabels.Visible = False
                        AdxRContextButtonSizeCopyToRange.Visible = False
                        AdxRContextButtonSizeCheck.Visible = False
                End Select
            Else
                ' Only the five top-level items are hidden here. The inner buttons are left
                ' untouched.
                AdxRContextMenuScale.Visible = False
                AdxRContextMenuSize.Visible = False
                AdxRContextButtonFormat.Visible = False
                AdxRContextButtonLabels.Visible = False
                AdxRContextMenuVL.Visible = False

            End If
            'Call sub for load the tooltips context menu
            ContextMenuTooltipLoad()

        Catch ex As System.Exception
            ' If an exception occurs partway through, the menu keeps the visibility reached before
            ' the failure, and ContextMenuTooltipLoad is skipped for this build.
            Log.Error(ex, "Error while creating context menu.")

        Finally

            ' Runs on every path, including after an exception, so the selection object obtained
            ' from Excel is handed to Release each time the menu is built.
            VELBENO_COM.Release(objSelection)

        End Try
    End Sub

#Region "CONTEXT MENU (menu CLICK)"

#Region "CONTEXT MENU"


#End Region

#End Region

End Class
