' Ribbon button click handlers for the add-in module, each wired to one control through its
' Handles clause. Every handler follows the same shape: it acts only when the shared isWorking
' flag is True, logs BEG, runs one action inside a Try block, logs any exception with a message
' naming the button, and then logs END. The actions fall into four kinds. The first calls
' VELBENO_Productivity routines for notes and page setup. The second opens a modal chart wizard,
' often built with a mode string that picks its variant; the third keeps a single modeless table
' creator form in FrmTableCreatorInstance; and the fourth runs chart scale routines only after
' CheckChart returns True. No handler rethrows, so a failed action never leaves the click event.
Imports ObroVik.MSO
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule


    ''' <summary>
    ''' Shows notes on every sheet by handing the whole job to VELBENO_Productivity.NOTES; the
    ''' handler itself only guards, logs and catches.
    ''' </summary>
    Private Sub AdxRBtnNotesVisibilityShowAll_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnNotesVisibilityShowAll.OnClick
        ' Guard repeated in every handler. When isWorking is anything but True, the click is
        ' ignored completely: no action runs and no BEG or END entry is written.
        If isWorking = True Then
            ' BEG here and END below bracket the action, so each accepted click appears in the log
            ' as a pair of entries.
            Log.InfoExtended("BEG")

            ' The Try wraps only the action. Because the Catch logs the exception and does not
            ' rethrow it, control always reaches the END entry.
            Try
                VELBENO_Productivity.NOTES.Show_On_All_Sheets()

            Catch ex As Exception
                ' The message is specific to this button, so the log shows which click failed;
                ' after logging, the exception is dropped.
                Log.Error(ex, "Error inside notes show on all sheets button")
            End Try

            ' Reached after success or failure alike, because the Catch above swallows the
            ' exception.
            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the show-all handler, but the work is limited to the selected sheets through
    ''' Show_On_Selected_Sheets.
    ''' </summary>
    Private Sub AdxRBtnNotesVisibilityShowSel_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnNotesVisibilityShowSel.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NOTES.Show_On_Selected_Sheets()

            Catch ex As Exception
                Log.Error(ex, "Error inside notes show on selected sheets button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Hides notes across all sheets. It mirrors the show-all handler with the opposite routine.
    ''' </summary>
    Private Sub AdxRBtnNotesVisibilityHideAll_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnNotesVisibilityHideAll.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NOTES.Hide_On_All_Sheets()

            Catch ex As Exception
                Log.Error(ex, "Error inside notes hide on all sheets button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Hides notes only on the selected sheets. It pairs with the show-selected handler above.
    ''' </summary>
    Private Sub AdxRBtnNotesVisibilityHideSel_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnNotesVisibilityHideSel.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.NOTES.Hide_On_Selected_Sheets()

            Catch ex As Exception
                Log.Error(ex, "Error inside notes hide on selected sheets button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Sets the print area for the active sheet only, through PAGE_SETUP.Print_Area_Add_Active.
    ''' </summary>
    Private Sub AdxRBtnPageSetupPrintAreaActive_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnPageSetupPrintAreaActive.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.PAGE_SETUP.Print_Area_Add_Active()

            Catch ex As Exception
                Log.Error(ex, "Error inside page setup set print area active sheet button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' This handler is wired to the button whose name ends in All, yet it calls
    ''' Print_Area_Add_Selected, and its log message also speaks of selected sheets.
    ''' </summary>
    Private Sub AdxRBtnPageSetupPrintAreaAll_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnPageSetupPrintAreaAll.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.PAGE_SETUP.Print_Area_Add_Selected()

            Catch ex As Exception
                Log.Error(ex, "Error inside page setup set print area selected sheets button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Clears the print area through PAGE_SETUP.Remove_Print_Area. Which sheets are affected is
    ''' decided inside that routine.
    ''' </summary>
    Private Sub AdxRBtnPageSetupPrintAreaDelete_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnPageSetupPrintAreaDelete.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.PAGE_SETUP.Remove_Print_Area()

            Catch ex As Exception
                Log.Error(ex, "Error inside page setup remove print area button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Each click calls Hide_Show_Page_Breaks_Cycle once. The routine decides which page break
    ''' state follows the current one; this handler keeps no state of its own.
    ''' </summary>
    Private Sub AdxRBtnPageSetupPageBreaksCycle_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnPageSetupPageBreaksCycle.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                VELBENO_Productivity.PAGE_SETUP.Hide_Show_Page_Breaks_Cycle()

            Catch ex As Exception
                Log.Error(ex, "Error inside page setup page break cycle button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Opens the column chart wizard modally. ShowDialog blocks this handler until the form closes,
    ''' so END is logged only after the user leaves the wizard.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineColumn_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineColumn.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                ' A new form object is created on every click, so nothing held by a previous
                ' wizard session is reused from this side.
                Dim frmColumn As New FrmChtCreatorColumnWIZ
                frmColumn.ShowDialog()
            Catch ex As Exception
                ' Covers failures from the form constructor as well as anything raised while the
                ' dialog is running.
                Log.Error(ex, "Error while showing column chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Line chart wizard, opened modally with no mode argument, like the column wizard.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineLine_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineLine.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmLine As New FrmChtCreatorLineWIZ
                frmLine.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing line chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Step chart wizard, opened modally with no mode argument.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineStep_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineStep.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmStep As New FrmChtCreatorStepWIZ
                frmStep.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing step chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Waterfall wizard in HORIZONTAL mode. The structure waterfall button opens the same form
    ''' class with VERTICAL, so only the constructor string tells the two buttons apart.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineWaterfall_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineWaterfall.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmWaterfall As New FrmChtCreatorWaterfallWIZ("HORIZONTAL")
                frmWaterfall.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing waterfall horizontal chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Variance wizard with VARHORABS. The same form class serves four buttons in this file:
    ''' VARHORABS and VARHORREL from the timeline group, and VARVERABS and VARVERREL from the
    ''' structure group.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineVarAbs_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineVarAbs.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmVariance As New FrmChtCreatorVarianceWIZ("VARHORABS")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance horizontal absolute chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Timeline relative variant of the variance wizard; only the mode string VARHORREL and the log
    ''' text differ from the absolute handler.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineVarRel_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineVarRel.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmVariance As New FrmChtCreatorVarianceWIZ("VARHORREL")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance horizontal relative chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Variance waterfall form in HORIZONTAL mode. Its structure-group counterpart passes VERTICAL
    ''' to the same class.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineVarWat_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineVarWat.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmVariance As New FrmChtCreatorVarianceWaterfallWIZ("HORIZONTAL")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing waterfall variance horizontal chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Variance area wizard in ZERO mode. The next handler opens the same form with STANDARD; these
    ''' are the only two modes this file passes to it.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineVarAreaZero_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineVarAreaZero.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmArea As New FrmChtCreatorVarianceAreaWIZ("ZERO")
                frmArea.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance area zero based chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Same variance area form as the handler above, opened in STANDARD mode.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineVarAreaNonZero_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineVarAreaNonZero.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmArea As New FrmChtCreatorVarianceAreaWIZ("STANDARD")
                frmArea.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance area NON-zero chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Football wizard in HORIZONTAL mode. The structure group opens the same class with VERTICAL.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineFootball_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineFootball.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmFootball As New FrmChtCreatorFootballWIZ("HORIZONTAL")
                frmFootball.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing football horizontal chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Stacked wizard with HORIZONTAL. Across this file the class receives four mode strings:
    ''' HORIZONTAL and HORIZONTAL100 here, and VERTICAL and VERTICAL100 in the structure group.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineStacked_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineStacked.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmStacked As New FrmChtCreatorStackedWiz("HORIZONTAL")
                frmStacked.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked horizontal chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Same stacked wizard as above; the handler differs only in the HORIZONTAL100 mode string.
    ''' </summary>
    Private Sub AdxRBtnChartsTimelineStacked100_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsTimelineStacked100.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmStacked As New FrmChtCreatorStackedWiz("HORIZONTAL100")
                frmStacked.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked horizontal 100 chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Bar chart wizard, opened modally with no mode argument. It is reachable only from the
    ''' structure group in this file.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureBar_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureBar.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmBar As New FrmChtCreatorBarWIZ
                frmBar.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing bar chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Structure-group counterpart of the timeline waterfall button. The same form class is built
    ''' with VERTICAL.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureWaterfall_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureWaterfall.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmWaterfall As New FrmChtCreatorWaterfallWIZ("VERTICAL")
                frmWaterfall.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing waterfall vertical chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Structure-group absolute variance, using the VARVERABS mode string.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureVarAbs_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureVarAbs.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmVariance As New FrmChtCreatorVarianceWIZ("VARVERABS")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance vertical absolute chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Structure-group relative variance, using the VARVERREL mode string.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureVarRel_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureVarRel.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmVariance As New FrmChtCreatorVarianceWIZ("VARVERREL")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance vertical relative chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Variance waterfall form in VERTICAL mode, pairing with the HORIZONTAL call in the timeline
    ''' group.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureVarWat_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureVarWat.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmVariance As New FrmChtCreatorVarianceWaterfallWIZ("VERTICAL")
                frmVariance.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing variance waterfall vertical chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Football wizard in VERTICAL mode, pairing with the timeline HORIZONTAL handler.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureFootball_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureFootball.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmFootball As New FrmChtCreatorFootballWIZ("VERTICAL")
                frmFootball.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing football vertical chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Tornado wizard, opened modally with no mode argument. It has no timeline counterpart in this
    ''' file.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureTornado_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureTornado.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmTornado As New FrmChtCreatorTornadoWIZ
                frmTornado.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing tornado chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Stacked wizard with VERTICAL, the structure-group counterpart of the timeline stacked
    ''' button.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureStacked_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureStacked.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmStacked As New FrmChtCreatorStackedWiz("VERTICAL")
                frmStacked.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked vertical chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Stacked wizard with VERTICAL100, the structure-group counterpart of the timeline
    ''' HORIZONTAL100 button.
    ''' </summary>
    Private Sub AdxRBtnChartsStructureStacked100_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnChartsStructureStacked100.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                Dim frmStacked As New FrmChtCreatorStackedWiz("VERTICAL100")
                frmStacked.ShowDialog()
            Catch ex As Exception
                Log.Error(ex, "Error while showing stacked vertical 100 chart userform")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub


    ''' <summary>
    ''' Unlike the chart wizards, the table creator is modeless and kept as a single instance. The
    ''' form lives in FrmTableCreatorInstance, so later clicks can reuse it instead of creating
    ''' another one.
    ''' </summary>
    Private Sub AdxRBtnTable_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnTable.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                ' Excel's Hwnd is an integer window handle. Converting it to IntPtr and wrapping
                ' it gives Show an owner window, which ties the modeless form to the Excel window
                ' instead of leaving it independent.
                Dim excelWindowHandle As IntPtr = CType(ExcelApp.Hwnd, IntPtr)
                Dim excelWindow = New WindowWrapper(excelWindowHandle)

                ' A modeless form opened with Show is disposed when the user closes it, but the
                ' field still holds the object. The IsDisposed check catches that case. For
                ' example, open then close then click again creates a new form, while open then
                ' switch back to Excel then click again reuses the existing one.
                If FrmTableCreatorInstance Is Nothing OrElse FrmTableCreatorInstance.IsDisposed Then
                    FrmTableCreatorInstance = New FrmTableCreatorWIZ
                    ' StartPosition is set before Show so that it applies to the first display.
                    FrmTableCreatorInstance.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                    ' Show returns at once, so END is logged while the form stays open and Excel
                    ' remains usable alongside it.
                    FrmTableCreatorInstance.Show(excelWindow)
                Else
                    ' A live form is raised and focused rather than duplicated, so this button
                    ' never opens a second table creator while one exists.
                    FrmTableCreatorInstance.BringToFront()
                    FrmTableCreatorInstance.Focus()
                End If

            Catch ex As Exception
                ' Covers failures in reading the Excel handle, building the form, and showing or
                ' focusing it.
                Log.Error(ex, "Error inside AdxRBtnTable_OnClick button event.")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Each scale button first calls CheckChart. Only a True result lets it act; any other result
    ''' ends the click quietly, with just the BEG and END entries logged.
    ''' </summary>
    Private Sub AdxRBtnScaleChange_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnScaleChange.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                If CheckChart() = True Then
                    ' Using disposes the modal scale form when ShowDialog returns or throws, so
                    ' each click starts from a new form.
                    Using frmScaleChange As New FrmScaleChange
                        frmScaleChange.ShowDialog()
                    End Using
                End If

            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale change button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    Private Sub AdxRBtnScaleReset_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnScaleReset.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                ' Reset runs only after the CheckChart gate passes. What the False argument
                ' selects is decided inside VELBENO_Scale.
                If CheckChart() = True Then
                    VELBENO_ChartsMisc.VELBENO_Scale.Reset(False)
                    VELBENO_ChartsMisc.VELBENO_Scale.Reset(False)
                End If

            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale reset button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Applies the unify operation to the chart under the same CheckChart gate as the other scale
    ''' buttons.
    ''' </summary>
    Private Sub AdxRBtnScaleUnify_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnScaleUnify.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                If CheckChart() = True Then
                    ' Unify is passed True, unlike the False given to Reset above; how the flag is
                    ' interpreted is up to VELBENO_Scale.
                    VELBENO_ChartsMisc.VELBENO_Scale.Unify(True)
                End If

            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale unify button")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' R1 and R2 are the two group keys that this file passes to ChangeScaleGroup. The two handlers
    ''' differ only in that key and in their log message.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative1_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnScaleRelative1.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                If CheckChart() = True Then
                    VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R1")
                End If

            Catch ex As Exception
                Log.Error(ex, "Error in AdxRBtnScaleRelative1_OnClick")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

    ''' <summary>
    ''' Same as the R1 handler, but passes the R2 group key to ChangeScaleGroup.
    ''' </summary>
    Private Sub AdxRBtnScaleRelative2_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As Boolean) Handles AdxRBtnScaleRelative2.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG")

            Try
                If CheckChart() = True Then
                    VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R2")
                End If

            Catch ex As Exception
                Log.Error(ex, "Error in AdxRBtnScaleRelative2_OnClick")
            End Try

            Log.InfoExtended("END")
        End If
    End Sub

End Class
