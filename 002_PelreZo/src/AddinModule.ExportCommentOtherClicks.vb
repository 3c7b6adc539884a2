' Handles the add-in's ribbon and chart context-menu button clicks by passing each one to a static
' routine in the VELBENO modules, usually with a fixed string code or Boolean that tells otherwise
' identical buttons apart. Most handlers only act when the class-level flag isWorking is True.
' They write a "BEG" and an "END" log entry around the work and catch every exception, so a
' failing routine is logged and never raised back into the ribbon event. Two handlers open modal
' forms and dispose them afterwards. The library handler keeps one modeless form in the shared
' field FrmLibraryExcelInstance and reuses it across clicks.
Imports System.Drawing
Imports System.Windows.Forms
Imports ObroVik.MSO

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

    ''' <summary>
    ''' Ribbon button that selects every chart in scaling group "R9". It is the only relative-group
    ''' selection handler here; the fixed-group buttons below use the same call with codes "F1" to
    ''' "F9". The code is a letter followed by the group digit, and each handler hard-codes its own
    ''' literal.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup9Relative_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup9Relative.OnClick
        ' When isWorking is False the click is ignored completely: nothing runs and no log entry
        ' is written. Every handler in this file checks this first, except the library and license
        ' handlers.
        If isWorking = True Then
            ' The "BEG"/"END" pair carries the handler's own name, so log entries for one click
            ' can be matched up. Because the Catch below swallows the exception, the "END" entry
            ' is still written after a failure.
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup9Relative_OnClick")
            Try

                ' Every selection handler in this file calls this one routine. Only the group-code
                ' literal changes, so the routine decides which charts are selected from that
                ' string alone.
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("R9")

            Catch ex As Exception
                ' Catching the base Exception stops the error at this handler. Each message names
                ' its button, which makes the log easy to search when several handlers share one
                ' routine.
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup9Relative button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup9Relative_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Fixed group 1. From here to group 9 the handlers differ only in the "F" code and in their
    ''' log texts. A new group needs a new ribbon control, a Handles clause and a matching literal.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup1Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup1Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup1Fixed_OnClick")
            Try
                ' "F1" pairs the F prefix for fixed groups with the group number. A mistyped
                ' literal still compiles, so check the code against the group the button is meant
                ' to select.
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F1")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup1Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup1Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as group 1, with code "F2".
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup2Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup2Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup2Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F2")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup2Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup2Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "F3".
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup3Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup3Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup3Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F3")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup3Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup3Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "F4".
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup4Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup4Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup4Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F4")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup4Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup4Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "F5".
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup5Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup5Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup5Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F5")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup5Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup5Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "F6".
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup6Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup6Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup6Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F6")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup6Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup6Fixed_OnClick")
        End If
    End Sub


    ''' <summary>
    ''' Same flow, with code "F7".
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup7Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup7Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup7Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F7")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup7Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup7Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "F8".
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup8Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup8Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup8Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F8")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup8Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup8Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "F9". Together with "R9" above, both group kinds can be selected for
    ''' group 9 from the ribbon.
    ''' </summary>
    Private Sub AdxRBtnSelectChartsSpecificGroup9Fixed_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnSelectChartsSpecificGroup9Fixed.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnSelectChartsSpecificGroup9Fixed_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Resize.Select_All_Charts_SpecificScalingGroup("F9")
            Catch ex As Exception
                Log.Error(ex, "Error inside AdxRBtnSelectChartsSpecificGroup9Fixed button")
            End Try
            Log.InfoExtended("END", "AdxRBtnSelectChartsSpecificGroup9Fixed_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' PDF export takes no arguments, so what gets exported, and where, is decided entirely inside
    ''' Export_as_PDF.
    ''' </summary>
    Private Sub AdxRBtnExportPDF_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnExportPDF.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnExportPDF_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Exports.Export_as_PDF()
            Catch ex As Exception
                Log.Error(ex, "Error while exporting as PDF - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnExportPDF_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Image export follows the same pattern as the PDF export, with its own log texts so the two
    ''' failures can be told apart.
    ''' </summary>
    Private Sub AdxRBtnExportImage_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnExportImage.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnExportImage_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Exports.Export_as_Image()
            Catch ex As Exception
                Log.Error(ex, "Error while exporting as image - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnExportImage_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' The two PowerPoint buttons share ExportAsImage and differ only in the Boolean. This copy
    ''' button passes False.
    ''' </summary>
    Private Sub AdxRBtnPPTcopy_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnPPTcopy.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnPPTcopy_OnClick")
            Try
                VELBENO_PPT.ExportAsImage(False)
            Catch ex As Exception
                Log.Error(ex, "Error while exporting to PPT as simple image - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnPPTcopy_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' The link button passes True to the same routine. Its error text says "linked image" so the
    ''' log shows which mode failed.
    ''' </summary>
    Private Sub AdxRBtnPPTlink_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnPPTlink.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnPPTlink_OnClick")
            Try
                VELBENO_PPT.ExportAsImage(True)
            Catch ex As Exception
                Log.Error(ex, "Error while exporting to PPT as linked image - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnPPTlink_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Still guarded by isWorking, but unlike the other handlers it writes no "BEG"/"END" entries.
    ''' Only a failure of RemovePPTLinks reaches the log.
    ''' </summary>
    Private Sub AdxRBtnPPTLinksRemove_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnPPTLinksRemove.OnClick
        If isWorking = True Then
            Try
                VELBENO_PPT.RemovePPTLinks()
            Catch ex As Exception
                Log.Error(ex, "Error in AdxRBtnPPTLinksRemove_OnClick event")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The three "add comment" buttons call AddComment and differ only in the keyword: "COMMENT"
    ''' here, then "NUMBER" and "MARKING".
    ''' </summary>
    Private Sub AdxRBtnCommentAdd_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnCommentAdd.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnCommentAdd_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Comments.AddComment("COMMENT")
            Catch ex As Exception
                Log.Error(ex, "Error while adding comment visual - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnCommentAdd_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same call as above, with the keyword "NUMBER".
    ''' </summary>
    Private Sub AdxRBtnCommentNumberAdd_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnCommentNumberAdd.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnCommentNumberAdd_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Comments.AddComment("NUMBER")
            Catch ex As Exception
                Log.Error(ex, "Error while adding comment number visual - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnCommentNumberAdd_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same call, with the keyword "MARKING".
    ''' </summary>
    Private Sub AdxRBtnCommentMarkingAdd_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnCommentMarkingAdd.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnCommentMarkingAdd_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Comments.AddComment("MARKING")
            Catch ex As Exception
                Log.Error(ex, "Error while adding comment marking visual - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnCommentMarkingAdd_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' The alignment buttons share Align and pass "LEFT" or "TOP". The keyword string is the only
    ''' thing that tells the two directions apart.
    ''' </summary>
    Private Sub AdxRBtnCommentAlignLeft_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnCommentAlignLeft.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnCommentAlignLeft_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Comments.Align("LEFT")
            Catch ex As Exception
                Log.Error(ex, "Error while aligning comment visuals to left - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnCommentAlignLeft_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same routine as the left alignment, with "TOP".
    ''' </summary>
    Private Sub AdxRBtnCommentAlignTop_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnCommentAlignTop.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRBtnCommentAlignTop_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Comments.Align("TOP")
            Catch ex As Exception
                Log.Error(ex, "Error while aligning comment visuals to top - button")
            End Try
            Log.InfoExtended("END", "AdxRBtnCommentAlignTop_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Not guarded by isWorking, so the library form can be opened whatever that flag holds.
    ''' </summary>
    Private Sub AdxRBtnLibrary_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnLibrary.OnClick
        Log.InfoExtended("BEG", "AdxRBtnLibrary_OnClick")
        Try
            ' Obtenha o identificador da janela principal do Excel
            Dim excelWindowHandle As IntPtr = CType(ExcelApp.Hwnd, IntPtr)

            ' Show(owner) takes an IWin32Window, so the raw handle is wrapped. Owning the form by
            ' Excel's main window keeps it above that window and minimizes it together with Excel.
            Dim excelWindow = New WindowWrapper(excelWindowHandle)

            ' Crie uma instância do FrmLibraryExcel e defina o comportamento de startup como CenterScreen
            If FrmLibraryExcelInstance Is Nothing OrElse FrmLibraryExcelInstance.IsDisposed Then
                FrmLibraryExcelInstance = New FrmLibraryExcel()
                ' StartPosition is only read when the form is first shown, so it has to be set
                ' before Show.
                FrmLibraryExcelInstance.StartPosition = FormStartPosition.CenterScreen

                ' Exiba o formulário como uma janela filha do Excel com o CenterScreen ativado
                FrmLibraryExcelInstance.Show(excelWindow)
            Else
                ' Se o formulário já estiver aberto, apenas traga-o para a frente
                FrmLibraryExcelInstance.BringToFront()
                ' BringToFront raises the existing window and Focus gives it input. No second
                ' instance is created, so the single shared instance is kept.
                FrmLibraryExcelInstance.Focus()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in button - showing Excel library")
        End Try
        Log.InfoExtended("END", "AdxRBtnLibrary_OnClick")
    End Sub

    ''' <summary>
    ''' Opens general settings as a modal dialog. The local variable holds the only reference to the
    ''' form.
    ''' </summary>
    Private Sub AdxRBtnOthersSettings_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnOthersSettings.OnClick
        If isWorking = True Then
            Dim settingsForm As FrmGeneralSettings
            Log.InfoExtended("BEG", "AdxRBtnOthersSettings_OnClick")
            Try
                settingsForm = New FrmGeneralSettings()
                ' ShowDialog blocks this handler until the user closes the form. A form shown this
                ' way is not disposed on close, so the explicit Dispose on the next line releases
                ' it.
                settingsForm.ShowDialog()
                settingsForm.Dispose()
            Catch ex As Exception
                Log.Error(ex, "Error inside settings button event.")
            End Try
            Log.InfoExtended("END", "AdxRBtnOthersSettings_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Like the library button, this runs without checking isWorking. It calls LVverify with True
    ''' and brackets the call with log entries.
    ''' </summary>
    Private Sub AdxRBtnOthersLicense_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRBtnOthersLicense.OnClick
        Log.InfoExtended("BEG", "AdxRBtnOthersLicense_OnClick")
        Try
            LVverify(True)
        Catch ex As Exception
            Log.Error(ex, "Error inside license button event.")
        End Try
        Log.InfoExtended("END", "AdxRBtnOthersLicense_OnClick")
    End Sub


    ''' <summary>
    ''' Context-menu entry for changing a chart's scale. The form variable is declared outside the
    ''' isWorking check but only created inside it.
    ''' </summary>
    Private Sub AdxRContextButtonScaleChange_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleChange.OnClick
        Dim scaleChangeForm As FrmScaleChange

        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleChange_OnClick")
            Try
                ' The dialog opens only when CheckChart returns True. Otherwise the handler does
                ' nothing visible and still logs "END".
                If CheckChart() = True Then
                    scaleChangeForm = New FrmScaleChange
                    scaleChangeForm.ShowDialog()
                    ' Disposed explicitly for the same reason as the settings dialog, since a
                    ' modally shown form is not disposed on close.
                    scaleChangeForm.Dispose()
                End If
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale change CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleChange_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Context-menu reset, which passes False to Reset.
    ''' </summary>
    Private Sub AdxRContextButtonScaleReset_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleReset.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleReset_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.Reset(False)
                VELBENO_ChartsMisc.VELBENO_Scale.Reset(False)
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale reset CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleReset_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Context-menu unify, which passes True to Unify. The decision is made inside that routine.
    ''' </summary>
    Private Sub AdxRContextButtonScaleUnify_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleUnify.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleUnify_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.Unify(True)
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale unify CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleUnify_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same ChangeScaleGroup routine as the relative-group entries below, but passes an
    ''' empty code instead of an "R" code.
    ''' </summary>
    Private Sub AdxRContextButtonScaleGroupRemove_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleGroupRemove.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleGroupRemove_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group remove CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleGroupRemove_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Takes no group code, so the group assignment is worked out entirely by AutoScaleGroupsNEW.
    ''' </summary>
    Private Sub AdxRContextButtonScaleGroupAuto_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleGroupAuto.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleGroupAuto_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.AutoScaleGroupsNEW()
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group auto CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleGroupAuto_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' The context-menu entries assign relative groups "R1" to "R8" through ChangeScaleGroup. The
    ''' handlers differ only in the literal and in their log texts.
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative1_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative1.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative1_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R1")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 1 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative1_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "R2".
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative2_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative2.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative2_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R2")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 2 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative2_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "R3".
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative3_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative3.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative3_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R3")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 3 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative3_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "R4".
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative4_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative4.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative4_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R4")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 4 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative4_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "R5".
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative5_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative5.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative5_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R5")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 5 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative5_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "R6".
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative6_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative6.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative6_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R6")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 6 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative6_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "R7".
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative7_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative7.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative7_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R7")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 7 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative7_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, with code "R8". It is the last context-menu group assignment handled here.
    ''' </summary>
    Private Sub AdxRContextButtonScaleRelative8_OnClick(ByVal sender As System.Object, ByVal control As ObroVik.MSO.IRibbonControl, ByVal pressed As System.Boolean) Handles AdxRContextButtonScaleRelative8.OnClick
        If isWorking = True Then
            Log.InfoExtended("BEG", "AdxRContextButtonScaleRelative8_OnClick")
            Try
                VELBENO_ChartsMisc.VELBENO_Scale.ChangeScaleGroup("R8")
            Catch ex As Exception
                Log.Error(ex, "Error inside chart scale group 8 relative CONTEXT MENU button")
            End Try
            Log.InfoExtended("END", "AdxRContextButtonScaleRelative8_OnClick")
        End If
    End Sub

End Class
