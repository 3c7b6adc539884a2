' Opens, shows or removes the links between PowerPoint shapes and their source Excel workbooks,
' where each linked shape is recognised by its tags (Verification, LOCATION, SHEET, ORIGIN, ID).
' OpenSourceFile gets its paths from either the checked rows of a list view or the tags of the one
' selected shape. It then lets the user open the containing folder, or open the workbook in a
' running or new Excel instance and select the source range or chart. The two ribbon handlers act
' on the current shape selection: one shows the connection-info task pane, the other deletes the
' shape's tags so it is no longer linked. All three routines do nothing unless isWorking is True,
' and each releases its COM references in a Finally block.
Imports System.ComponentModel
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.PowerPoint
Imports NLog
Imports NLog.Config
Imports NLog.Targets
Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

    ''' <summary>
    ''' Shared, so it reaches PowerPoint through CurrentInstance rather than Me. With isMulti True,
    ''' LvListView must be supplied; without it, reading its items throws, and the outer Catch only
    ''' logs the error.
    ''' </summary>
    Shared Sub OpenSourceFile(isMulti As Boolean, Optional ByVal LvListView As ListView = Nothing)
        ' Nothing runs, and no message appears, unless isWorking is True.
        If isWorking = True Then
            ' Every interop reference is declared up front as Nothing, so the Finally block can
            ' release them whichever branch was taken.
            Dim xApp As Microsoft.Office.Interop.Excel.Application = Nothing
            Dim xAppNew As Microsoft.Office.Interop.Excel.Application = Nothing
            Dim xBooks As Microsoft.Office.Interop.Excel.Workbooks = Nothing
            Dim xBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim pptWindow As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim pptSelection As Microsoft.Office.Interop.PowerPoint.Selection = Nothing
            Dim pptShapeRange As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
            Dim pptShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim pptTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing
            Dim xSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            Dim xRange As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim xCharts As Microsoft.Office.Interop.Excel.ChartObjects = Nothing
            Dim xChart As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            Dim xChart_ As Microsoft.Office.Interop.Excel.Chart = Nothing
            Dim xShapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
            Dim xShape As Microsoft.Office.Interop.Excel.Shape = Nothing
            Dim xArea As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            Try
                ' Despite its name, continueExcel True means the user chose to open the folder,
                ' and False means the workbook is opened in Excel.
                Dim continueExcel As Boolean = False
                Dim decision As MsgBoxResult
                If isMulti = True Then
                    Dim uniquePaths = New List(Of String)()

                    'Read all file path
                    For Each item As ListViewItem In LvListView.Items
                        If item.Checked = True Then
                            ' Sub-item 4 of each checked row holds the workbook path; unchecked
                            ' rows are ignored.
                            uniquePaths.Add(item.SubItems(4).Text)
                        End If
                    Next

                    'Remove duplicates
                    Dim Items As List(Of String) = uniquePaths.Distinct().ToList()

                    'Return if no paths in the list
                    If Items.Count = 0 Then
                        ' No checked rows means there is nothing to open, so the method leaves
                        ' before any prompt.
                        Return
                    End If

                    'Check if the file path(s) exists
                    Dim apptPathExist = New List(Of String)()
                    ' Collects every missing path, one per line, so the warning lists all of them
                    ' at once rather than stopping at the first.
                    Dim messageFilePaths As String = ""
                    For Each file As String In Items
                        If Not System.IO.File.Exists(file) Then
                            apptPathExist.Add(file)
                            messageFilePaths = messageFilePaths & System.Environment.NewLine & file
                        End If
                    Next

                    'Stop execution if one of the file path does nto exist
                    If apptPathExist.Count > 0 Then
                        ' A single missing file aborts the whole batch; no workbook or folder is
                        ' opened.
                        MsgBox(VELBENO_Language.MsgPowerPointExcelDoesNotExist & System.Environment.NewLine & messageFilePaths, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                        Return
                    End If

                    'Ask user if he wants to open the excel file or simply open the file in Explorer.
                    decision = MsgBox(VELBENO_Language.MsgPowerPointOpenFolderOrFile, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore, VELBENO_Language.MsgBoxTITLE)
                    ' The style ORs OkCancel (1), AbortRetryIgnore (2) and Question; 1 Or 2 gives
                    ' 3, the Yes/No/Cancel button set. Cancel stops here, No sets continueExcel to
                    ' open the folders, and Yes leaves it False so the workbooks are opened.
                    If decision = MsgBoxResult.Cancel Then
                        Return
                    ElseIf decision = MsgBoxResult.No Then
                        continueExcel = True
                    End If
                    ' The wait cursor stays until the Finally block resets it, including after the
                    ' Returns below.
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                    If continueExcel = True Then
                        ' Folders are compared case-insensitively, so workbooks in C:\Data and
                        ' c:\data open only one file-manager window.
                        Dim extractedFolderPath = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                        For Each filePath As String In Items
                            Dim folder = System.IO.Path.GetDirectoryName(filePath)
                            If Not extractedFolderPath.Contains(folder) Then
                                Process.Start(New ProcessStartInfo(folder) With {.UseShellExecute = True}) ' the shell's file manager on the folder (Explorer on Windows, xdg-open elsewhere)
                                extractedFolderPath.Add(folder)
                            End If
                        Next
                        ' The folder option never touches Excel.
                        Return
                    ElseIf continueExcel = False Then
                        ' Excel is looked up again for every path, so each path is matched against
                        ' whatever is open at that moment, including workbooks opened by earlier
                        ' iterations.
                        For Each filePath As String In uniquePaths
                            Try
                                ' GetActiveObject attaches to an Excel instance that is already
                                ' running; if that fails, or any later step in this Try throws,
                                ' the Catch starts a new Excel instance instead.
                                xApp = VELBENO_COM.GetActiveObject("Excel.Application")
                                xBooks = xApp.Workbooks
                                ' Workbooks are scanned from last to first. On a match, Exit For
                                ' leaves xBook pointing at it; each non-match resets xBook, so it
                                ' ends as Nothing when no open workbook has this path.
                                For i = xBooks.Count To 1 Step -1
                                    xBook = xBooks.Item(i)
                                    ' Both sides are made absolute, and FullName goes through
                                    ' VELBENO_PPT.GetLocalExcelPath, before a case-insensitive
                                    ' comparison.
                                    Dim path1 = System.IO.Path.GetFullPath(VELBENO_PPT.GetLocalExcelPath(xBook.FullName))
                                    Dim path2 = System.IO.Path.GetFullPath(filePath)
                                    ' Lower-casing both absolute paths makes C:\Reports\Q1.xlsx
                                    ' and c:\reports\q1.XLSX compare equal.
                                    If path1.ToLowerInvariant() = path2.ToLowerInvariant() Then
                                        Exit For
                                    Else
                                        xBook = Nothing
                                    End If
                                Next
                                If xBook Is Nothing Then
                                    ' Opening only when nothing matched means an already open
                                    ' workbook is reused rather than opened again.
                                    xBook = xBooks.Open(filePath)
                                    xApp.Visible = True
                                End If
                            Catch ex As Exception
                                ' Fallback: a separate Excel instance is created and the same
                                ' search and open steps run against it. An exception thrown in
                                ' here is not caught locally; it ends in the outer Catch, which
                                ' logs it and stops the rest of the batch.
                                xAppNew = New Microsoft.Office.Interop.Excel.ApplicationClass()
                                ' The workbook reference from the failed attempt is released
                                ' before the variable is reused.
                                VELBENO_COM.Release(xBook)
                                xBook = Nothing
                                xBooks = xAppNew.Workbooks
                                For i = xBooks.Count To 1 Step -1
                                    xBook = xBooks.Item(i)
                                    Dim path1 = System.IO.Path.GetFullPath(VELBENO_PPT.GetLocalExcelPath(xBook.FullName))
                                    Dim path2 = System.IO.Path.GetFullPath(filePath)
                                    If path1.ToLowerInvariant() = path2.ToLowerInvariant() Then
                                        Exit For
                                    Else
                                        xBook = Nothing
                                    End If
                                Next
                                If xBook Is Nothing Then
                                    xBook = xBooks.Open(filePath)
                                    xAppNew.Visible = True
                                    '//Release the application object
                                    VELBENO_COM.Release(xAppNew)
                                    VELBENO_COM.Clean()
                                End If
                            End Try

                            ' A path that still has no workbook is reported on its own, and the
                            ' loop moves on to the next path.
                            If xBook Is Nothing Then
                                MsgBox(VELBENO_Language.MsgPowerPointCouldNotLaunchExcel & System.Environment.NewLine & System.Environment.NewLine & filePath, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                            End If
                        Next

                    End If
                    Return
                End If

                ' Single mode: the source comes from the one shape selected in the active
                ' PowerPoint window.
                pptWindow = CurrentInstance.PowerPointApp.ActiveWindow
                pptSelection = pptWindow.Selection

                ' Any selection other than shapes falls through with no message.
                If pptSelection.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes Then
                    pptShapeRange = pptSelection.ShapeRange

                    ' More than one selected shape is refused, because only one source can be
                    ' opened.
                    If pptShapeRange.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgPowerPointSelectOnlyOneImage, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        Return
                    End If

                    pptShape = pptShapeRange.Item(1)
                    pptTags = pptShape.Tags
                    ' Only shapes whose Verification tag equals VELBENO_Language.TagName count as
                    ' linked. Their other tags give the workbook path, the sheet, the source
                    ' object's name and its kind.
                    If pptTags("Verification") = VELBENO_Language.TagName Then
                        Dim filePath As String = ""
                        filePath = pptTags("LOCATION")
                        Dim sheetName As String = pptTags("SHEET")
                        Dim originName As String = pptTags("ORIGIN")
                        ' The first three characters of the ID tag choose the source kind: RNG for
                        ' a range, CHT for a chart. An ID shorter than three characters makes
                        ' Substring throw, which the outer Catch logs.
                        Dim objectType As String = pptTags("ID").Substring(0, 3)

                        'Check if the file path exists
                        If Not System.IO.File.Exists(filePath) Then
                            MsgBox(VELBENO_Language.MsgPowerPointExcelDoesNotExist & System.Environment.NewLine & System.Environment.NewLine & filePath, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                            Return
                        End If

                        'Ask user if he wants to open the appt or simply open the file in Explorer.
                        decision = MsgBox(VELBENO_Language.MsgPowerPointOpenFolderOrFile, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore, VELBENO_Language.MsgBoxTITLE)
                        ' Same Yes/No/Cancel prompt as the batch mode: No opens the folder, Yes
                        ' opens the workbook.
                        If decision = MsgBoxResult.Cancel Then
                            Return
                        ElseIf decision = MsgBoxResult.No Then
                            continueExcel = True
                        End If
                        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                        If continueExcel = True Then
                            Dim folder As String = System.IO.Path.GetDirectoryName(filePath)
                            ' Only the folder is opened; the workbook itself is left alone.
                            Process.Start(New ProcessStartInfo(folder) With {.UseShellExecute = True}) ' the shell's file manager on the folder (Explorer on Windows, xdg-open elsewhere)
                        ElseIf continueExcel = False Then
                            Try
                                ' Same attach, search and open sequence as the batch mode, but for
                                ' one path.
                                xApp = VELBENO_COM.GetActiveObject("Excel.Application")
                                xBooks = xApp.Workbooks
                                For i = xBooks.Count To 1 Step -1
                                    xBook = xBooks.Item(i)
                                    Dim path1 = System.IO.Path.GetFullPath(VELBENO_PPT.GetLocalExcelPath(xBook.FullName))
                                    Dim path2 = System.IO.Path.GetFullPath(filePath)
                                    If path1.ToLowerInvariant() = path2.ToLowerInvariant() Then
                                        Exit For
                                    Else
                                        xBook = Nothing
                                    End If
                                Next
                                If xBook Is Nothing Then
                                    xBook = xBooks.Open(filePath)
                                    xApp.Visible = True
                                End If
                            Catch ex As Exception
                                ' A new Excel instance is used when attaching to a running one, or
                                ' anything after it in this Try, fails.
                                xAppNew = New Microsoft.Office.Interop.Excel.ApplicationClass()
                                xBooks = xAppNew.Workbooks
                                For i = xBooks.Count To 1 Step -1
                                    xBook = xBooks.Item(i)
                                    Dim path1 = System.IO.Path.GetFullPath(VELBENO_PPT.GetLocalExcelPath(xBook.FullName))
                                    Dim path2 = System.IO.Path.GetFullPath(filePath)
                                    If path1.ToLowerInvariant() = path2.ToLowerInvariant() Then
                                        Exit For
                                    Else
                                        xBook = Nothing
                                    End If
                                Next
                                If xBook Is Nothing Then
                                    xBook = xBooks.Open(filePath)
                                    xAppNew.Visible = True
                                    '//Release the application object
                                    VELBENO_COM.Release(xAppNew)
                                    VELBENO_COM.Clean()
                                End If
                            End Try

                            ' Selection runs only when a workbook was found or opened.
                            If xBook IsNot Nothing Then
                                '//Select the chart or range
                                Try
                                    ' The sheet is looked up by the SHEET tag. Any failure in this
                                    ' block, such as a renamed sheet or range, is swallowed by the
                                    ' empty Catch, leaving the workbook open but not selected or
                                    ' activated.
                                    xSheet = xBook.Sheets(sheetName)

                                    If objectType = "RNG" Then
                                        'Select the range
                                        xRange = xSheet.Range(originName)
                                        ' Excel only selects a range on the active sheet, so the
                                        ' sheet is selected before the range.
                                        xSheet.Select()
                                        xRange.Select()
                                    ElseIf objectType = "CHT" Then
                                        xCharts = xSheet.ChartObjects()
                                        ' Each chart object's chart is identified by the name of
                                        ' the first shape inside it, compared with the ORIGIN tag.
                                        ' The first match found from the end has its chart area
                                        ' selected, and the loop stops.
                                        For i = xCharts.Count To 1 Step -1
                                            xChart = xCharts.Item(i)
                                            xChart_ = xChart.Chart
                                            xShapes = xChart_.Shapes
                                            'Select the chart
                                            xShape = xShapes.Item(1)
                                            If xShape.Name = originName Then
                                                xArea = xChart_.ChartArea
                                                xSheet.Select()
                                                xArea.Select()
                                                Exit For
                                            End If
                                            ' References for a non-matching chart are cleared, so
                                            ' only the matched chart's objects are left for the
                                            ' Finally block to release.
                                            xShape = Nothing
                                            xShapes = Nothing
                                            xChart_ = Nothing
                                            xChart = Nothing
                                        Next
                                    End If

                                    ' Whichever Excel instance was used is set to a normal window
                                    ' state, so a minimised window is shown before the workbook is
                                    ' activated.
                                    If Not xAppNew Is Nothing Then
                                        xAppNew.WindowState = Excel.XlWindowState.xlNormal
                                    End If
                                    If Not xApp Is Nothing Then
                                        xApp.WindowState = Excel.XlWindowState.xlNormal
                                    End If

                                    ' Activate brings the source workbook forward; for a kind
                                    ' other than RNG or CHT, nothing is selected and only this
                                    ' step takes effect.
                                    xBook.Activate()

                                Catch ex As Exception
                                End Try
                            Else
                                MsgBox(VELBENO_Language.MsgPowerPointCouldNotLaunchExcel & System.Environment.NewLine & System.Environment.NewLine & filePath, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                            End If

                        End If
                    Else
                        ' Shown when the single selected shape does not carry the add-in's
                        ' verification tag.
                        MsgBox(VELBENO_Language.MsgPowerPointNotCreatedWith, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

                    End If
                End If

            Catch ex As Exception
                ' Errors not handled above end here and are only logged; the user sees no message.
                Log.Error(ex,"Error while opening the source excel file for ppt")
            Finally
                ' Restores the cursor on every path, including the early Returns inside the Try.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                '// ----------------------------------------------------------------------------
                '// Release any interop object.
                '// ----------------------------------------------------------------------------
                VELBENO_COM.Release(xArea)
                ' Released roughly from the innermost objects outward, so children go before the
                ' collections and applications that own them.
                VELBENO_COM.Release(xShape)
                VELBENO_COM.Release(xShapes)
                VELBENO_COM.Release(xChart_)
                VELBENO_COM.Release(xChart)
                VELBENO_COM.Release(xCharts)
                VELBENO_COM.Release(xRange)
                VELBENO_COM.Release(xSheet)
                VELBENO_COM.Release(pptTags)
                VELBENO_COM.Release(pptShape)
                VELBENO_COM.Release(pptShapeRange)
                VELBENO_COM.Release(pptSelection)
                VELBENO_COM.Release(pptWindow)
                VELBENO_COM.Release(xBook)
                VELBENO_COM.Release(xBooks)
                VELBENO_COM.Release(xAppNew)
                VELBENO_COM.Release(xApp)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ribbon handler that shows the connection-info task pane when exactly one linked shape is
    ''' selected.
    ''' </summary>
    Private Sub AdxRBtnSourceInfo_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRBtnSourceInfo.OnClick
        ' The BEG entry is logged even when isWorking is False, but the END entry only inside the
        ' guard.
        Log.InfoExtended("BEG", "AdxRBtnSourceInfo_OnClick")

        If isWorking = True Then
            Dim pptWindow As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim pptSelection As Microsoft.Office.Interop.PowerPoint.Selection = Nothing
            Dim pptShapeRange As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
            Dim pptShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim pptTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing
            Try
                ' The pane is hidden first, so it stays hidden whenever the selection is not a
                ' single linked shape.
                HidePptTP(False)

                pptWindow = PowerPointApp.ActiveWindow
                pptSelection = pptWindow.Selection

                If pptSelection.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes Then
                    pptShapeRange = pptSelection.ShapeRange

                    If pptShapeRange.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgPowerPointSelectOnlyOneImage, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        ' Exit Try jumps to the Finally block, which releases the references taken
                        ' so far.
                        Exit Try
                    End If

                    pptShape = pptShapeRange.Item(1)
                    pptTags = pptShape.Tags
                    If pptTags("Verification") = VELBENO_Language.TagName Then
                        ' The visibility flag is set as well as showing the pane, so code that
                        ' reads TaskPaneVisibilityPPT sees the pane as visible.
                        VELBENO_Language.TaskPaneVisibilityPPT = True
                        Me.TaskPanePptConnectionInfo.TaskPaneInstance.Show()
                    Else
                        MsgBox(VELBENO_Language.MsgPowerPointNotCreatedWith, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    End If
                    ' Releasing and then setting to Nothing keeps the Finally block from releasing
                    ' these two objects a second time.
                    VELBENO_COM.Release(pptTags)
                    VELBENO_COM.Release(pptShape)
                    pptTags = Nothing
                    pptShape = Nothing
                End If

            Catch ex As Exception
                Log.Error(ex,"Error while showing the connection info")

            Finally
                VELBENO_COM.Release(pptTags)
                VELBENO_COM.Release(pptShape)
                VELBENO_COM.Release(pptShapeRange)
                VELBENO_COM.Release(pptSelection)
                VELBENO_COM.Release(pptWindow)
            End Try

            Log.InfoExtended("END", "AdxRBtnSourceInfo_OnClick")
        End If
    End Sub

    ''' <summary>
    ''' Ribbon handler that unlinks the selected shapes by deleting their tags, then hides the task
    ''' pane and reports the result.
    ''' </summary>
    Private Sub AdxRBtnSourceDelete_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRBtnSourceDelete.OnClick
        Log.InfoExtended("BEG", "AdxRBtnSourceDelete_OnClick")

        If isWorking = True Then

            Dim pptWindow As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim pptSelection As Microsoft.Office.Interop.PowerPoint.Selection = Nothing
            Dim pptShapeRange As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
            Dim pptShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim pptTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing
            Try
                pptWindow = PowerPointApp.ActiveWindow
                pptSelection = pptWindow.Selection

                If pptSelection.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes Then
                    pptShapeRange = pptSelection.ShapeRange

                    ' Several shapes: each is checked, and only linked ones are unlinked. A single
                    ' shape takes the Else branch, which reports a different message when it is
                    ' not linked.
                    If pptShapeRange.Count > 1 Then
                        Dim NbImagesUnlinked As Long = 0
                        ' Each shape's references are released at the end of its iteration, so
                        ' only one shape's Tags object is held at a time.
                        For i As Integer = pptShapeRange.Count To 1 Step -1
                            pptShape = pptShapeRange.Item(i)
                            pptTags = pptShape.Tags
                            If pptTags("Verification") = VELBENO_Language.TagName Then
                                ' Tags are deleted by name from the last index down, because
                                ' removing one shifts the indexes after it. Every tag on the shape
                                ' is removed, not only the ones read by OpenSourceFile.
                                For j As Integer = pptTags.Count To 1 Step -1
                                    pptTags.Delete(pptTags.Name(j))
                                Next
                                ' The count picks the message: selecting three shapes of which
                                ' none is linked leaves it at 0 and gives the no-connections
                                ' message.
                                NbImagesUnlinked += 1
                            End If
                            VELBENO_COM.Release(pptTags)
                            VELBENO_COM.Release(pptShape)
                            pptTags = Nothing
                            pptShape = Nothing
                        Next

                        If NbImagesUnlinked > 0 Then
                            HidePptTP(False)
                            MsgBox(VELBENO_Language.MsgPowerPointConnectionRemoved, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        Else
                            HidePptTP(False)
                            MsgBox(VELBENO_Language.MsgPowerPointNoConnections, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        End If
                    Else
                        ' Single shape: the same deletion, but a shape without the verification
                        ' tag gets the singular no-connection message.
                        pptShape = pptShapeRange.Item(1)
                        pptTags = pptShape.Tags
                        If pptTags("Verification") = VELBENO_Language.TagName Then
                            For j As Integer = pptTags.Count To 1 Step -1
                                pptTags.Delete(pptTags.Name(j))
                            Next
                            HidePptTP(False)
                            MsgBox(VELBENO_Language.MsgPowerPointConnectionRemoved, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                        Else
                            HidePptTP(False)
                            MsgBox(VELBENO_Language.MsgPowerPointNoConnection, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                            ' Exit Try leaves pptTags and pptShape set, so the Finally block
                            ' releases them.
                            Exit Try
                        End If
                        VELBENO_COM.Release(pptTags)
                        VELBENO_COM.Release(pptShape)
                        pptTags = Nothing
                        pptShape = Nothing
                    End If
                End If

            Catch ex As Exception
                ' Failures are only logged; tags deleted before the error stay deleted.
                Log.Error(ex,"Error while deleting link to the image")

            Finally
                VELBENO_COM.Release(pptTags)
                VELBENO_COM.Release(pptShape)
                VELBENO_COM.Release(pptShapeRange)
                VELBENO_COM.Release(pptSelection)
                VELBENO_COM.Release(pptWindow)
            End Try

            ' As in the info handler, END is logged only inside the isWorking guard.
            Log.InfoExtended("END", "AdxRBtnSourceDelete_OnClick")
        End If
    End Sub
End Class
