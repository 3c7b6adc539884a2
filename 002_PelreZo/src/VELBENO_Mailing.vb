' Builds Outlook mails from the active Excel workbook. The content can be a range split by the
' values of one column, the current cell selection, a selected chart, the selected sheets or the
' whole workbook, sent as a picture in the body or as a JPG, PDF or XLSX attachment. Before
' writing any file, each public method asks GetAddinObject for the object exposed by the connected
' Outlook COM add-in and stops when it gets Nothing. It then writes the content to a path chosen
' from PathToFile, Save and FileNameBool and calls OutlookCreateMail late-bound on that object.
' Every mailing method logs its own errors, turns screen updating back on in Finally and hands its
' COM references to Release.
Imports System.IO
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Outlook

''' <summary>
''' The class holds no instance state. Its only field is the shared logger, and its nested classes
''' group the mailing methods by what is sent.
''' </summary>
Public Class VELBENO_Mailing

    ''' <summary>
    ''' Shared NLog logger. The mailing methods write both the inner failure of the mail call and
    ''' the outer failure of the whole procedure here instead of showing them to the user.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Returns the Object property of the COM add-in looked up by the name PelreZo.AddinModule in
    ''' the running Outlook instance, or Nothing. Each failure point shows an information box and
    ''' falls through to the final Return Nothing, so callers only need to test for Nothing and
    ''' leave: Outlook not reachable, add-in lookup failing, or add-in not connected. The nested
    ''' Finally blocks release the add-in, the add-ins collection and the Outlook object on every
    ''' path, including the Return of the add-in object, so the caller holds only the returned
    ''' object.
    ''' </summary>
    Private Shared Function GetAddinObject() As Object
        Dim oOL As Microsoft.Office.Interop.Outlook._Application = Nothing
        Dim oAddIns As Microsoft.Office.Core.COMAddIns = Nothing
        Dim oAddIn As Microsoft.Office.Core.COMAddIn = Nothing
        Try
            ' An error here leaves oOL as Nothing, so every later step is skipped and the function
            ' returns Nothing after the message.
            oOL = VELBENO_COM.GetActiveObject("Outlook.Application")
        Catch
            ' Style 64 is the information icon with a single OK button. The message text and title
            ' come from the language resources.
            MsgBox(VELBENO_Language.MsgMailOutlookNotRunning, 64, VELBENO_Language.MsgBoxTITLE)
        End Try
        If oOL IsNot Nothing Then
            Try
                oAddIns = oOL.COMAddIns
                If oAddIns IsNot Nothing Then
                    Try
                        Dim strAddIn As Object = "PelreZo.AddinModule"
                        Try
                            ' Item takes an Object index, which is why the name is held in an
                            ' Object variable. If the lookup raises an error, oAddIn stays Nothing
                            ' and the not-registered message is shown instead.
                            oAddIn = oAddIns.Item(strAddIn)
                        Catch
                            MsgBox(VELBENO_Language.MsgMailOutlookNotRegistered, 64, VELBENO_Language.MsgBoxTITLE)
                        End Try
                        If oAddIn IsNot Nothing Then
                            Try
                                ' Only a connected add-in hands back its Object. A registered but
                                ' disabled add-in produces the not-enabled message and a Nothing
                                ' result.
                                If oAddIn.Connect = True Then
                                    ' Returning from inside the Try still runs the three Finally
                                    ' blocks, which release the add-in and the Outlook wrappers
                                    ' but not the object being returned.
                                    Return oAddIn.Object
                                Else
                                    MsgBox(VELBENO_Language.MsgMailOutlookNotEnabled, 64, VELBENO_Language.MsgBoxTITLE)
                                End If
                            Finally
                                VELBENO_COM.Release(oAddIn)
                            End Try
                        End If
                    Finally
                        VELBENO_COM.Release(oAddIns)
                    End Try
                End If
            Finally
                VELBENO_COM.Release(oOL)
            End Try
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends one mail per distinct value found in column rCol of the range rMails on the active
    ''' sheet. For each value it builds a new one-sheet workbook holding the rHeader range, every
    ''' row of rMails whose rCol cell equals the value, and the rFooter range, each pasted as
    ''' widths, values and formats. It then turns the used area of that sheet into an XLSX, PDF, JPG
    ''' or clipboard picture according to SendingType, and adds the value to mTO as an extra
    ''' recipient.
    ''' </summary>
    Public Shared Sub Mail_Separate_Rows(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, ShowVals As Boolean, PathToFile As String, rMails As String, rHeader As String, rFooter As String, rCol As Integer, SendingType As String)
        ' The Excel application comes from the add-in's current instance. It is never passed to
        ' Release here; only objects obtained from it are.
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
        Dim xlBO As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlBS As Microsoft.Office.Interop.Excel.Worksheet = Nothing

        Dim xlBKs As Microsoft.Office.Interop.Excel.Workbooks = Nothing
        Dim xlBK As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlShs As Microsoft.Office.Interop.Excel.Sheets = Nothing
        Dim xlShD As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim xlR As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRN As Microsoft.Office.Interop.Excel.Range = Nothing

        Dim outlookObj = Nothing
        Dim outlookRng As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim rCopyH As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim rCopyF As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim rCopyRow As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim usedRan As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim usedRanF As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim outlookRow As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim outlookCells As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim outlookCell As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim outlookRngH As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim lastCell As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim closeRange As Microsoft.Office.Interop.Excel.Range = Nothing

        Dim chartArea As Microsoft.Office.Interop.Excel.ChartObjects = Nothing
        Dim chartAreaX As Microsoft.Office.Interop.Excel.ChartObject = Nothing
        Dim chartX As Microsoft.Office.Interop.Excel.Chart = Nothing

        Try
            outlookObj = GetAddinObject()
            ' Exit Sub inside the Try still runs the Finally block, so screen updating and the
            ' releases happen on this path too.
            If outlookObj Is Nothing Then Exit Sub
            ' The source workbook and sheet are captured once at the start. The workbooks added in
            ' the loop become active, but xlBS keeps pointing at the source sheet, so header and
            ' footer are always read from it.
            xlBO = xlApp.ActiveWorkbook
            xlBS = xlApp.ActiveSheet

            xlBKs = xlApp.Workbooks

            ' rMails, rHeader and rFooter are addresses resolved on the source sheet. rCol counts
            ' columns from the left edge of rMails, not of the sheet. Example: rMails B2:E10 with
            ' rCol 2 uses C2:C10 as the key cells.
            outlookRng = xlBS.Range(rMails)
            outlookRow = outlookRng.Rows
            outlookCells = outlookRng.Cells

            Dim myList As New List(Of String)
            ' First pass: read the key cell of every row. An empty key cell gives Nothing, which
            ' If() turns into an empty string so it can be stored in the list.
            For i As Integer = 1 To outlookRow.Count
                'loop through records
                outlookCell = outlookCells.Item(i, rCol)
                myList.Add(If(outlookCell.Value, ""))
                Release(outlookCell)
            Next
            ' Duplicates are removed with the default string comparison, so keys differing only in
            ' case stay separate, and all empty key cells collapse into one empty-string entry.
            myList = myList.Distinct.ToList

            ' Second pass, one iteration per key. Each iteration builds, sends and closes its own
            ' workbook, so keys share only the source ranges and the clipboard.
            For i As Integer = 1 To myList.Count

                Dim currVal As String = myList(i - 1).ToString

                ' The xlWBATWorksheet template creates a workbook with exactly one worksheet,
                ' which receives all pasted blocks for this key.
                xlBK = xlBKs.Add(XlWBATemplate.xlWBATWorksheet)
                xlShs = xlBK.Sheets
                xlShD = CType(xlShs.Item(1), Microsoft.Office.Interop.Excel.Worksheet)
                ' xlR is the write cursor. It starts at A1 and moves down after the header and
                ' after every pasted row.
                xlR = xlShD.Range("A1")

                ' An empty rHeader leaves the cursor at A1, so the first matching row lands at the
                ' top of the new sheet.
                If rHeader <> "" Then
                    rCopyH = xlBS.Range(rHeader)
                    ' Only visible cells are copied, so hidden header rows or columns are left
                    ' out. If no header cell is visible, SpecialCells raises an error that ends
                    ' the whole run in the outer Catch.
                    usedRan = rCopyH.SpecialCells(XlCellType.xlCellTypeVisible)
                    usedRan.Copy()

                    ' Three pastes in this order: column widths so the new sheet keeps the source
                    ' layout, then values so formulas arrive as their results, then formats.
                    xlR.PasteSpecial(XlPasteType.xlPasteColumnWidths, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    xlR.PasteSpecial(XlPasteType.xlPasteValues, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    xlR.PasteSpecial(XlPasteType.xlPasteFormats, XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                    xlR.Select()
                    xlRN = rCopyH.Rows
                    Dim cellAddress As String
                    ' xlR is the single cell A1 here and xlRN holds the header rows. Whichever
                    ' branch runs, the next paste starts one row below cellAddress.
                    If xlRN.Count > 1 Then
                        cellAddress = xlR.Offset(xlRN.Count - 1, 0).Address()
                    Else
                        cellAddress = xlR.Address()
                    End If
                    xlRN = Nothing
                    xlR = Nothing
                    ' The cursor is rebuilt from the address string rather than kept as a range.
                    ' With three header rows, cellAddress is $A$3 and the cursor moves to A4. With
                    ' one header row, it is $A$1 and the cursor moves to A2.
                    xlR = xlShD.Range(cellAddress)
                    xlR = xlR.Offset(1, 0)
                End If

                ' The rows are scanned again for every key, so the work grows with rows times
                ' keys. Matching rows are appended in their source order.
                For j As Integer = 1 To outlookRow.Count
                    'loop through records
                    outlookCell = outlookCells.Item(j, rCol)

                    ' The comparison is late-bound between the cell value and the stored key
                    ' string.
                    If outlookCell.Value = currVal Then
                        ' Rows.Item(j) is the j-th row of rMails limited to its columns, not the
                        ' whole sheet row. A matching row with no visible cell makes SpecialCells
                        ' raise an error that reaches the outer Catch.
                        outlookRngH = outlookRow.Item(j)
                        rCopyRow = outlookRngH.SpecialCells(XlCellType.xlCellTypeVisible)
                        rCopyRow.Copy()
                        xlR.PasteSpecial(XlPasteType.xlPasteColumnWidths, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                        xlR.PasteSpecial(XlPasteType.xlPasteValues, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                        xlR.PasteSpecial(XlPasteType.xlPasteFormats, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                        xlR.Select()
                        ' Moves one row down per matched row, so the next match or the footer
                        ' lands directly beneath.
                        xlR = xlR.Offset(1, 0)
                        Release(rCopyRow)
                        Release(outlookRngH)
                    End If
                Next

                ' The footer goes at the cursor: directly below the last matched row, or below the
                ' header when no row matched.
                If rFooter <> "" Then
                    rCopyF = xlBS.Range(rFooter)
                    usedRanF = rCopyF.SpecialCells(XlCellType.xlCellTypeVisible)
                    usedRanF.Copy()
                    xlR.PasteSpecial(XlPasteType.xlPasteColumnWidths, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    xlR.PasteSpecial(XlPasteType.xlPasteValues, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    xlR.PasteSpecial(XlPasteType.xlPasteFormats, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    xlR.Select()
                End If

                ' Clears copy mode before the output is made, so the marquee and the pending paste
                ' are no longer tied to the source ranges.
                xlApp.CutCopyMode = False

                Dim FullFileName As String = ""

                Dim myRange As String = ""
                ' The last used cell of the new sheet bounds everything pasted, so closeRange from
                ' A1 to it covers header, rows and footer. Example: a 2-row header, 3 matching
                ' rows in columns A:D and a 1-row footer give A1:D6.
                lastCell = xlShD.Range("A1").SpecialCells(XlCellType.xlCellTypeLastCell)
                myRange = lastCell.Address()
                closeRange = xlShD.Range("A1:" & myRange)

                ' SendingType picks the output. XLSX saves the whole new workbook, PDF exports
                ' closeRange, BODY puts a picture of closeRange on the clipboard, and ATTACHMENT
                ' renders it to a JPG. Any other value leaves FullFileName empty for the mail
                ' call.
                If SendingType = "XLSX" Then

                    ' PathToFile EXIT PROCEDURE always writes into the temp folder, whatever Save
                    ' says. An empty PathToFile matches no branch, so nothing is saved and the
                    ' path stays empty.
                    If PathToFile = "EXIT PROCEDURE" Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".xlsx"
                        Else
                            ' Without a user file name, the name combines the source workbook's
                            ' name with a timestamp formatted from Now.
                            FileName = "Copy of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                        End If
                        FullFileName = xPath & FileName
                        xlBK.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)


                    ElseIf PathToFile <> "" Then
                        ' For any other non-empty PathToFile, Save False ignores the given path
                        ' and uses the temp folder. Save True writes next to PathToFile: either as
                        ' PathToFile plus the extension, or as a generated name in PathToFile's
                        ' folder.
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".xlsx"
                            Else
                                FileName = "Copy of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                ' Example: PathToFile D:\Out\Report gives D:\Out\Report.xlsx.
                                FullFileName = PathToFile & ".xlsx"
                            Else
                                FileName = "Copy of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                                ' GetDirectoryName drops the last path segment, so PathToFile is
                                ' treated as a file path whose folder is reused for the generated
                                ' name.
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                        xlBK.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                    End If

                ElseIf SendingType = "PDF" Then

                    If PathToFile = "EXIT PROCEDURE" Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".pdf"
                        Else
                            FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                        End If
                        FullFileName = xPath & FileName

                    ElseIf PathToFile <> "" Then

                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".pdf"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                FullFileName = PathToFile & ".pdf"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    End If
                    ' Only closeRange is written to the PDF, so the rest of the new sheet plays no
                    ' part. The file name comes from the same PathToFile and Save rules as the
                    ' XLSX branch.
                    closeRange.ExportAsFixedFormat(Type:=XlFixedFormatType.xlTypePDF, Filename:=FullFileName, Quality:=XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True,
                                                IgnorePrintAreas:=False, OpenAfterPublish:=False)


                ElseIf SendingType = "BODY" Then

                    ' BODY writes no file. The picture of closeRange stays on the clipboard, and
                    ' the mail call further down gets an empty path with the mode CONTENT.
                    closeRange.CopyPicture(Appearance:=XlPictureAppearance.xlScreen, Format:=XlCopyPictureFormat.xlPicture)
                    Dim xPath As String = Path.GetTempPath()

                    FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".html"
                    FullFileName = xPath & FileName
                ElseIf SendingType = "ATTACHMENT" Then

                    If PathToFile = "EXIT PROCEDURE" Then

                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".jpg"
                        Else
                            FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                        End If
                        FullFileName = xPath & FileName

                    ElseIf PathToFile <> "" Then
                        If Save = False Then

                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".jpg"
                            Else
                                FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                FullFileName = PathToFile & ".jpg"
                            Else
                                FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    End If

                    'copy and paste onto imagine object
                    closeRange.CopyPicture(Appearance:=XlPictureAppearance.xlScreen, Format:=XlCopyPictureFormat.xlPicture)

                    ' Excel cannot save a range as an image. The clipboard picture is therefore
                    ' pasted into a temporary chart object with closeRange's position and size,
                    ' that chart is exported as JPG, and the chart object is deleted.
                    chartArea = xlShD.ChartObjects
                    chartAreaX = chartArea.Add(Left:=closeRange.Left, Top:=closeRange.Top, Width:=closeRange.Width, Height:=closeRange.Height)
                    With chartAreaX
                        .Activate()
                        chartX = .Chart
                    End With
                    chartX.Paste()

                    ' The chart now holds only the pasted picture, so the JPG shows the range as
                    ' it looked on screen.
                    chartX.Export(Filename:=FullFileName, FilterName:="JPG")
                    ' Deleting the chart object leaves the temporary sheet as it was, while the
                    ' exported JPG stays on disk.
                    chartAreaX.Delete()
                End If


                Dim mTOZ As String
                ' The key value becomes an extra recipient after the fixed To list. Example: mTO X
                ' and key Y give X,Y, while an empty mTO gives just Y.
                If mTO.ToString = "" Then
                    mTOZ = currVal
                Else
                    mTOZ = mTO & "," & currVal
                End If

                ' A failing mail call is logged by the inner Catch, and the loop goes on with the
                ' next key. The Finally only clears the per-key recipient string.
                If outlookObj IsNot Nothing Then
                    Try
                        Try
                            If SendingType = "BODY" Then
                                outlookObj.OutlookCreateMail(mTOZ, mCC, mBCC, mSubject, mMessage, "", "CONTENT", Sig)
                            Else
                                outlookObj.OutlookCreateMail(mTOZ, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                            End If
                        Catch ex As Exception
                            Log.Error(ex, "Error during creating mail object as " & SendingType.ToString())
                        End Try
                    Finally
                        mTOZ = ""
                    End Try
                End If

                ' BODY created no file, so only the file-based types delete their output, and only
                ' when Save is False.
                If SendingType = "BODY" Then
                Else
                    If Save = False Then
                        Kill(FullFileName)
                    End If
                End If

                ' Close(False) discards the temporary workbook without a prompt, and any saved
                ' file stays unless it was deleted above. The locals are set to Nothing so the
                ' next key starts with fresh objects.
                xlBK.Close(False)
                xlR = Nothing
                xlShD = Nothing
                xlShs = Nothing
                xlBK = Nothing
                xlApp.CutCopyMode = False

            Next

        Catch ex As Exception
            ' An error that escapes the loop stops the remaining keys. Mails already created for
            ' earlier keys stay as they are.
            Log.Error(ex, "Error during procedure to create mail as " & SendingType.ToString())
        Finally
            ' Runs on every exit, including the Exit Sub taken when no add-in object is returned.
            xlApp.ScreenUpdating = True
            Release(outlookObj)
            Release(chartX)
            Release(chartAreaX)
            Release(chartArea)
            Release(lastCell)
            Release(closeRange)
            Release(outlookRngH)
            Release(outlookCell)
            Release(outlookCells)
            Release(outlookRow)
            Release(rCopyRow)
            Release(usedRan)
            Release(usedRanF)
            Release(outlookRng)
            Release(rCopyH)
            Release(rCopyF)

            Release(xlRN)
            Release(xlR)
            Release(xlShD)
            Release(xlShs)
            Release(xlBK)
            Release(xlBKs)

            Release(xlBS)
            Release(xlBO)
        End Try
    End Sub


    ''' <summary>
    ''' Mailing methods that act on the current cell selection. Each of them does nothing unless
    ''' Excel reports the selection as a Range, and each works on its visible cells only.
    ''' </summary>
    Public Class Mail_Selection
        ''' <summary>
        ''' Copies a picture of the visible cells of the selected range to the clipboard. It then
        ''' asks the add-in object for a mail with the mode CONTENT and an empty attachment path, so
        ''' the mail content comes from what CopyPicture left on the clipboard.
        ''' </summary>
        Public Shared Sub Mail_Body(SendAll As Boolean, SendSep As Boolean, mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim selection As Object = Nothing
            Dim selectionX As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim selectionX2 As Microsoft.Office.Interop.Excel.Range = Nothing


            Dim xlBO As Microsoft.Office.Interop.Excel.Workbook = Nothing

            Dim outlookObj = Nothing

            Try
                xlApp.ScreenUpdating = False


                selection = xlApp.Selection

                ' TypeName is Range only for cell selections. A selected shape or chart skips the
                ' whole block, and the method ends without any message.
                If TypeName(selection) = "Range" Then

                    outlookObj = GetAddinObject()
                    If outlookObj Is Nothing Then Exit Sub
                    xlApp.ScreenUpdating = False

                    selectionX = CType(selection, Microsoft.Office.Interop.Excel.Range)

                    ' Rows and columns hidden by filtering or grouping are left out. A selection
                    ' with no visible cells makes SpecialCells raise an error that the outer Catch
                    ' logs.
                    selectionX2 = selectionX.SpecialCells(XlCellType.xlCellTypeVisible)

                    xlBO = xlApp.ActiveWorkbook

                    ' xlScreen copies the range as it appears on screen, and xlPicture places it
                    ' on the clipboard as a picture. Nothing is written to disk for this mail.
                    selectionX2.CopyPicture(Appearance:=XlPictureAppearance.xlScreen, Format:=XlCopyPictureFormat.xlPicture)

                    Dim xPath As String = Path.GetTempPath()

                    FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".html"
                    Dim FullFileName As String = xPath & FileName

                    If outlookObj IsNot Nothing Then
                        Try
                            Try
                                outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, "", "CONTENT", Sig)
                            Catch ex As Exception
                                Log.Error(ex, "Error during creating mail object for selection in body")
                            End Try
                        Finally
                            Release(outlookObj)
                        End Try
                    End If

                    xlApp.CutCopyMode = False


                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with selection in body")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(xlBO)
                Release(selectionX2)
                Release(selectionX)
                Release(selection)
            End Try
        End Sub

        ''' <summary>
        ''' Renders the visible cells of the selected range to a JPG through a temporary chart
        ''' object on the active sheet, and attaches the JPG to a new mail. A cancelled save dialog
        ''' ends the method before any image is made. With Save False, the JPG is deleted after the
        ''' mail call.
        ''' </summary>
        Public Shared Sub Mail_Attachment(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim selection As Object = Nothing
            Dim selectionX As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim selectionX2 As Microsoft.Office.Interop.Excel.Range = Nothing


            Dim xlBO As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xlBS As Microsoft.Office.Interop.Excel.Worksheet = Nothing

            Dim outlookObj = Nothing

            Dim chartArea As Microsoft.Office.Interop.Excel.ChartObjects = Nothing
            Dim chartAreaX As Microsoft.Office.Interop.Excel.ChartObject = Nothing
            Dim chartX As Microsoft.Office.Interop.Excel.Chart = Nothing

            Try
                xlApp.ScreenUpdating = False

                selection = xlApp.Selection

                If TypeName(selection) = "Range" Then

                    outlookObj = GetAddinObject()
                    If outlookObj Is Nothing Then Exit Sub
                    xlApp.ScreenUpdating = False

                    xlBO = xlApp.ActiveWorkbook
                    xlBS = xlApp.ActiveSheet

                    selectionX = CType(selection, Microsoft.Office.Interop.Excel.Range)

                    selectionX2 = selectionX.SpecialCells(XlCellType.xlCellTypeVisible)

                    Dim FullFileName As String = ""
                    Dim myFiltEx As String

                    ' With PathToFile sss, Save chooses the target: False gives a generated or
                    ' user-named file in the temp folder without asking, and True lets the user
                    ' pick the path in Excel's Save As dialog.
                    If PathToFile = "sss" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".jpg"
                            Else
                                FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            myFiltEx = "Images (*.jpg), *.jpg"
                            If FileNameBool = True Then
                                ' GetSaveAsFilename only asks for a path and writes nothing. It
                                ' suggests FileName when the user supplied one and limits the
                                ' dialog to JPG files.
                                FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                            Else
                                FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                            End If
                            ' A cancelled dialog returns False, which arrives here as the string
                            ' False, so the method stops before creating the picture.
                            If FullFileName = "False" Then Exit Sub
                        End If
                    ElseIf PathToFile = "EXIT PROCEDURE" Then
                        ' EXIT PROCEDURE always targets the temp folder, whatever Save says. Save
                        ' still decides later whether the JPG is deleted.
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".jpg"
                        Else
                            FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                        End If
                        FullFileName = xPath & FileName
                    ElseIf PathToFile <> "" Then
                        ' Any other non-empty PathToFile is treated as a file path. Save False
                        ' still uses the temp folder. Save True writes PathToFile plus .jpg, or a
                        ' generated name in PathToFile's folder when no user name is set.
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".jpg"
                            Else
                                FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                FullFileName = PathToFile & ".jpg"
                            Else
                                FileName = xlBO.Name & "_selection_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If

                    End If

                    selectionX2.CopyPicture(Appearance:=XlPictureAppearance.xlScreen, Format:=XlCopyPictureFormat.xlPicture)

                    ' The temporary chart object sits on the active sheet at the selection's
                    ' position and size, so the pasted picture and the chart share the same
                    ' dimensions.
                    chartArea = xlBS.ChartObjects
                    chartAreaX = chartArea.Add(Left:=selectionX2.Left, Top:=selectionX2.Top, Width:=selectionX2.Width, Height:=selectionX2.Height)
                    With chartAreaX
                        .Activate()
                        chartX = .Chart
                    End With
                    chartX.Paste()

                    ' The JPG filter writes the chart, now holding only the pasted picture. The
                    ' chart object is deleted right after, leaving the sheet as before.
                    chartX.Export(Filename:=FullFileName, FilterName:="JPG")
                    chartAreaX.Delete()

                    If outlookObj IsNot Nothing Then
                        Try
                            Try
                                outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                            Catch ex As Exception
                                Log.Error(ex, "Error during creating mail object for selection with attachment as picture")
                            End Try
                        Finally
                            Release(outlookObj)
                        End Try
                    End If

                    xlApp.CutCopyMode = False

                    ' With Save False the JPG was needed only for the attachment and is removed
                    ' after the mail call. With Save True it stays where it was written.
                    If Save = False Then
                        Kill(FullFileName)
                    End If

                    xlApp.CutCopyMode = False

                End If
            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with selection in body as picture")
            Finally
                xlApp.ScreenUpdating = True
                Release(chartX)
                Release(chartAreaX)
                Release(chartArea)
                Release(xlBO)
                Release(outlookObj)
                Release(selectionX2)
                Release(selectionX)
                Release(xlBS)
                Release(selection)
            End Try
        End Sub


        ''' <summary>
        ''' Copies the visible cells of the selected range into a new one-sheet workbook as widths,
        ''' values and formats, saves it as XLSX and attaches it to a new mail. Formulas arrive as
        ''' their results, so the file does not depend on the source workbook. Afterwards, Save
        ''' False closes the workbook and deletes the file, while Save True closes it saving its
        ''' changes.
        ''' </summary>
        Public Shared Sub Mail_XLSX(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim selection As Object = Nothing
            Dim selectionX As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim selectionX2 As Microsoft.Office.Interop.Excel.Range = Nothing

            Dim xlBO As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xlBKs As Microsoft.Office.Interop.Excel.Workbooks = Nothing
            Dim xlBK As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xlShs As Microsoft.Office.Interop.Excel.Sheets = Nothing
            Dim xlShD As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            Dim xlR As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim outlookObj = Nothing

            Try

                selection = xlApp.Selection

                If TypeName(selection) = "Range" Then


                    outlookObj = GetAddinObject()
                    If outlookObj Is Nothing Then Exit Sub
                    xlApp.ScreenUpdating = False

                    selectionX = CType(selection, Microsoft.Office.Interop.Excel.Range)

                    selectionX2 = selectionX.SpecialCells(XlCellType.xlCellTypeVisible)

                    xlBO = xlApp.ActiveWorkbook
                    xlBKs = xlApp.Workbooks

                    xlBK = xlBKs.Add(XlWBATemplate.xlWBATWorksheet)
                    xlShs = xlBK.Sheets
                    xlShD = CType(xlShs.Item(1), Microsoft.Office.Interop.Excel.Worksheet)
                    xlR = xlShD.Range("A1")

                    ' The visible cells are pasted at A1 of the new sheet in three steps: widths,
                    ' then values, then formats.
                    selectionX2.Copy()
                    xlR.PasteSpecial(XlPasteType.xlPasteColumnWidths, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    xlR.PasteSpecial(XlPasteType.xlPasteValues, XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                    xlR.PasteSpecial(XlPasteType.xlPasteFormats, XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                    xlR.Select()
                    xlApp.CutCopyMode = False
                    ' theBool records that the new workbook has already been closed after a failed
                    ' save or a cancelled dialog, so the method must leave at once instead of
                    ' using the workbook.
                    Dim theBool As Boolean = False

                    Dim myFiltEx As String

                    Dim FullFileName As String = ""

                    ' With sss, a failed SaveAs or a cancelled dialog closes the new workbook
                    ' without saving and ends the method. This way no unsaved temporary workbook
                    ' is left open in Excel.
                    If PathToFile = "sss" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".xlsx"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                            End If
                            FullFileName = xPath & FileName
                            Try
                                xlBK.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook,
                                                AccessMode:=XlSaveAsAccessMode.xlNoChange)
                            Catch ex As Exception
                                ' Setting Saved to True before Close keeps Excel from asking
                                ' whether to save the throw-away workbook.
                                xlBK.Saved = True
                                xlBK.Close(XlSaveAction.xlDoNotSaveChanges)
                                theBool = True
                            End Try
                            If theBool = True Then Exit Sub
                        Else
                            myFiltEx = "Excel files (*.xlsx), *.xlsx"
                            If FileNameBool = True Then
                                FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                            Else
                                FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                            End If
                            ' A cancelled dialog is handled like a failed save: the new workbook
                            ' is closed unsaved before the exit.
                            If FullFileName = "False" Then
                                xlBK.Saved = True
                                xlBK.Close(XlSaveAction.xlDoNotSaveChanges)
                                theBool = True
                            End If
                            If theBool = True Then Exit Sub
                            Try
                                xlBK.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                            Catch ex As Exception
                                xlBK.Saved = True
                                xlBK.Close(XlSaveAction.xlDoNotSaveChanges)
                                theBool = True
                            End Try
                            If theBool = True Then Exit Sub
                        End If

                    ElseIf PathToFile = "EXIT PROCEDURE" Then

                        Dim xPath As String = Path.GetTempPath()

                        If FileNameBool = True Then
                            FileName = FileName & ".xlsx"
                        Else
                            FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".xlsx"
                        End If
                        FullFileName = xPath & FileName
                        ' EXIT PROCEDURE saves into the temp folder under the user's name or a
                        ' generated one. Save decides only afterwards whether the file is kept.
                        xlBK.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                    ElseIf PathToFile <> "" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".xlsx"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".xlsx"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                FullFileName = PathToFile & ".xlsx"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".xlsx"
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                        ' Reached for any other non-empty PathToFile. An empty PathToFile matches
                        ' none of the branches, so the workbook stays unsaved and the path stays
                        ' empty.
                        xlBK.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                    End If

                    If outlookObj IsNot Nothing Then
                        Try
                            Try
                                outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                            Catch ex As Exception
                                Log.Error(ex, "Error during creating mail object for selection as xlsx")
                            End Try
                        Finally
                            Release(outlookObj)
                        End Try
                    End If

                    ' After SaveAs the workbook is bound to FullFileName. With Save False it is
                    ' closed first, and only then is its file deleted. With Save True it is closed
                    ' saving into the same file.
                    If Save = False Then
                        xlBK.Close(XlSaveAction.xlDoNotSaveChanges)
                        Kill(FullFileName)
                    Else
                        xlBK.Close(XlSaveAction.xlSaveChanges)

                    End If

                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with selection as xlsx")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(xlR)
                Release(xlShD)
                Release(xlShs)
                Release(xlBK)
                Release(xlBKs)
                Release(xlBO)
                Release(selectionX2)
                Release(selectionX)
                Release(selection)
            End Try
        End Sub

        ''' <summary>
        ''' Exports the visible cells of the selected range to PDF and attaches the file to a new
        ''' mail. The path follows the same PathToFile, Save and FileNameBool choices as the JPG and
        ''' XLSX methods, and Save False deletes the PDF after the mail call.
        ''' </summary>
        Public Shared Sub Mail_PDF(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim selection As Object = Nothing
            Dim selectionX As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim selectionX2 As Microsoft.Office.Interop.Excel.Range = Nothing

            Dim xlBO As Microsoft.Office.Interop.Excel.Workbook = Nothing

            Dim outlookObj = Nothing

            Try

                selection = xlApp.Selection

                If TypeName(selection) = "Range" Then

                    outlookObj = GetAddinObject()
                    If outlookObj Is Nothing Then Exit Sub
                    xlApp.ScreenUpdating = False

                    selectionX = CType(selection, Microsoft.Office.Interop.Excel.Range)

                    selectionX2 = selectionX.SpecialCells(XlCellType.xlCellTypeVisible)

                    xlBO = xlApp.ActiveWorkbook

                    Dim FullFileName As String = ""
                    Dim myFiltEx As String

                    ' With sss, Save False writes a temp-folder PDF without asking, while Save
                    ' True lets the user pick the path. A cancelled dialog ends the method before
                    ' anything is exported.
                    If PathToFile = "sss" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".pdf"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            myFiltEx = "PDF files (*.pdf), *.pdf"
                            If FileNameBool = True Then
                                FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                            Else
                                FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    ElseIf PathToFile = "EXIT PROCEDURE" Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".pdf"
                        Else
                            FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                        End If
                        FullFileName = xPath & FileName
                    ElseIf PathToFile <> "" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".pdf"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                FullFileName = PathToFile & ".pdf"
                            Else
                                FileName = "Selection of " & xlBO.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    End If
                    ' Only the visible cells are written. IncludeDocProperties copies the workbook
                    ' properties into the PDF, and OpenAfterPublish False keeps the file from
                    ' being opened once written.
                    selectionX2.ExportAsFixedFormat(Type:=XlFixedFormatType.xlTypePDF, Filename:=FullFileName, Quality:=XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True,
                                                IgnorePrintAreas:=False, OpenAfterPublish:=False)

                    If outlookObj IsNot Nothing Then
                        Try
                            Try
                                outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                            Catch ex As Exception
                                Log.Error(ex, "Error during creating mail object for selection as PDF")
                            End Try
                        Finally
                            Release(outlookObj)
                        End Try
                    End If

                    If Save = False Then
                        Kill(FullFileName)
                    End If

                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with selection as pdf")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(xlBO)
                Release(selectionX2)
                Release(selectionX)
                Release(selection)
            End Try
        End Sub
    End Class


    ' ###################
    ' ### MAIL: CHART ###
    ' ###################
    Public Class Mail_Chart
        ''' <summary>
        ''' Exports the chart whose chart area is selected to a temp-folder JPG named after the
        ''' chart. It then sends a mail whose message has an HTML img tag pointing at that local
        ''' file appended. No attachment path and no mode are passed. Nothing happens unless the
        ''' selection is a chart area.
        ''' </summary>
        Public Shared Sub Mail_Body(SendAll As Boolean, SendSep As Boolean, mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim selection As Object = Nothing

            Dim outlookObj = Nothing


            Dim objChartA As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            Dim objChartO As Microsoft.Office.Interop.Excel.Chart = Nothing

            Try
                xlApp.ScreenUpdating = False


                selection = xlApp.Selection

                ' Clicking a chart makes its ChartArea the selection. Its Parent is the Chart that
                ' can be exported.
                If TypeName(selection) = "ChartArea" Then

                    outlookObj = GetAddinObject()
                    If outlookObj Is Nothing Then Exit Sub
                    xlApp.ScreenUpdating = False

                    objChartA = CType(selection, Microsoft.Office.Interop.Excel.ChartArea)
                    ' Parent of a chart area is its Chart, which has Export and
                    ' ExportAsFixedFormat, while the selected ChartArea has neither.
                    objChartO = DirectCast(objChartA.Parent, Microsoft.Office.Interop.Excel.Chart)
                    Dim xPath As String = Path.GetTempPath()
                    ' The name is only the chart's name plus .jpg, so exports of charts sharing a
                    ' name use the same temp path.
                    FileName = objChartO.Name & ".jpg"
                    Dim FullFileName As String = xPath & FileName

                    objChartO.Export(FullFileName, "JPG")

                    ' Example: mMessage Hello and FullFileName T\Chart 1.jpg give
                    ' Hello<br><html><img src='T\Chart 1.jpg'></html>. The picture is referenced
                    ' from the message text, not placed on the clipboard.
                    Dim mMessageX As String = mMessage & "<br><html><img src='" & FullFileName & "'></html>"


                    If outlookObj IsNot Nothing Then
                        Try
                            Try
                                ' Both the attachment path and the mode are empty here, because
                                ' the image reference already sits in mMessageX.
                                outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessageX, "", "", Sig)
                            Catch ex As Exception
                                Log.Error(ex, "Error during creating mail object for chart in body as picture")
                            End Try
                        Finally
                            Release(outlookObj)
                        End Try
                    End If

                    xlApp.CutCopyMode = False


                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with chart in body as picture")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(objChartO)
                Release(objChartA)
                Release(selection)
            End Try
        End Sub

        ''' <summary>
        ''' Exports the selected chart as a JPG to a path chosen by PathToFile, Save and
        ''' FileNameBool, attaches it to a new mail, and deletes it afterwards when Save is False.
        ''' No temporary chart object is needed, since the chart exports itself.
        ''' </summary>
        Public Shared Sub Mail_Attachment(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim selection As Object = Nothing

            Dim outlookObj = Nothing


            Dim objChartA As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            Dim objChartO As Microsoft.Office.Interop.Excel.Chart = Nothing

            Try
                xlApp.ScreenUpdating = False


                selection = xlApp.Selection

                If TypeName(selection) = "ChartArea" Then

                    outlookObj = GetAddinObject()
                    If outlookObj Is Nothing Then Exit Sub
                    xlApp.ScreenUpdating = False

                    objChartA = CType(selection, Microsoft.Office.Interop.Excel.ChartArea)
                    objChartO = DirectCast(objChartA.Parent, Microsoft.Office.Interop.Excel.Chart)

                    Dim myFiltEx As String = ""
                    Dim FullFileName As String = ""

                    ' With sss, Save False writes a temp-folder JPG, while Save True asks for the
                    ' path in Excel's dialog and stops on cancel.
                    If PathToFile = "sss" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".jpg"
                            Else
                                ' Generated chart names start with Selected_chart_ plus a
                                ' timestamp, so they depend on neither the workbook nor the chart
                                ' name.
                                FileName = "Selected_chart_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            myFiltEx = "Images (*.jpg), *.jpg"
                            If FileNameBool = True Then
                                FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)

                            Else
                                FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)

                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    ElseIf PathToFile = "EXIT PROCEDURE" Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".jpg"
                        Else
                            FileName = "Selected_chart_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                        End If
                        FullFileName = xPath & FileName
                    ElseIf PathToFile <> "" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".jpg"
                            Else
                                FileName = "Selected_chart_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                FullFileName = PathToFile & ".jpg"
                            Else
                                FileName = "Selected_chart_" & Format(Now, "dd-mmm-yyyy hh-mm-ss") & ".jpg"
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    End If
                    ' Export with the JPG filter writes the chart image at the computed path. A
                    ' cancelled dialog has already left the method before this point.
                    objChartO.Export(FullFileName, "JPG")

                    If outlookObj IsNot Nothing Then
                        Try
                            Try
                                outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                            Catch ex As Exception
                                Log.Error(ex, "Error during creating mail object for chart as picture attachment")
                            End Try
                        Finally
                            Release(outlookObj)
                        End Try
                    End If

                    ' Save False means the JPG existed only for the attachment and is removed
                    ' after the mail call.
                    If Save = False Then
                        Kill(FullFileName)
                    End If

                    xlApp.CutCopyMode = False


                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with chart as picture attachment")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(objChartO)
                Release(objChartA)
                Release(selection)
            End Try
        End Sub

        ''' <summary>
        ''' Writes the selected chart as a PDF through ExportAsFixedFormat and attaches it. The path
        ''' choices match the chart JPG method, and Save False deletes the PDF after the mail call.
        ''' </summary>
        Public Shared Sub Mail_PDF(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim selection As Object = Nothing

            Dim outlookObj = Nothing


            Dim objChartA As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            Dim objChartO As Microsoft.Office.Interop.Excel.Chart = Nothing

            Try
                xlApp.ScreenUpdating = False


                selection = xlApp.Selection

                If TypeName(selection) = "ChartArea" Then

                    outlookObj = GetAddinObject()
                    If outlookObj Is Nothing Then Exit Sub
                    xlApp.ScreenUpdating = False

                    objChartA = CType(selection, Microsoft.Office.Interop.Excel.ChartArea)
                    objChartO = DirectCast(objChartA.Parent, Microsoft.Office.Interop.Excel.Chart)

                    Dim myFiltEx As String = ""
                    Dim FullFileName As String = ""

                    ' With sss, Save False writes to the temp folder without asking, while Save
                    ' True shows Excel's dialog filtered to PDF and stops on cancel.
                    If PathToFile = "sss" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".pdf"
                            Else
                                FileName = "Selected_chart_ " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            myFiltEx = "PDF files (*.pdf), *.pdf"
                            If FileNameBool = True Then
                                FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                            Else
                                FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    ElseIf PathToFile = "EXIT PROCEDURE" Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".pdf"
                        Else
                            FileName = "Selected_chart_ " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                        End If
                        FullFileName = xPath & FileName
                    ElseIf PathToFile <> "" Then
                        If Save = False Then
                            Dim xPath As String = Path.GetTempPath()
                            If FileNameBool = True Then
                                FileName = FileName & ".pdf"
                            Else
                                FileName = "Selected_chart_ " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                            End If
                            FullFileName = xPath & FileName
                        Else
                            If FileNameBool = True Then
                                FullFileName = PathToFile & ".pdf"
                            Else
                                FileName = "Selected_chart_ " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                                FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                            End If
                            If FullFileName = "False" Then Exit Sub
                        End If
                    End If
                    ' ExportAsFixedFormat on the Chart writes only this chart into the PDF.
                    objChartO.ExportAsFixedFormat(Type:=XlFixedFormatType.xlTypePDF, Filename:=FullFileName, Quality:=XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True,
                                                IgnorePrintAreas:=False, OpenAfterPublish:=False)

                    If outlookObj IsNot Nothing Then
                        Try
                            Try
                                outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                            Catch ex As Exception
                                Log.Error(ex, "Error during creating mail object for chart as PDF attachment")
                            End Try
                        Finally
                            Release(outlookObj)
                        End Try
                    End If

                    If Save = False Then
                        Kill(FullFileName)
                    End If

                    xlApp.CutCopyMode = False


                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with chart as PDF attachment")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(objChartO)
                Release(objChartA)
                Release(selection)
            End Try
        End Sub

    End Class

    ' ###################
    ' ### MAIL: SHEET ###
    ' ###################
    Public Class Mail_Sheet

        ''' <summary>
        ''' Sends the sheets selected in the active window as a new XLSX workbook. It copies every
        ''' sheet of the active workbook into a new workbook, optionally freezes worksheet contents
        ''' to values, then deletes every copied sheet whose name is not among the selected ones.
        ''' The selected sheets thus keep their names and order. The result is saved under the same
        ''' PathToFile rules as the other XLSX methods, then closed after the mail call, and deleted
        ''' when Save is False.
        ''' </summary>
        Public Shared Sub Mail_XLSX(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, ShowVals As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)

            Dim xlWinS As Microsoft.Office.Interop.Excel.Window = Nothing
            Dim xlBK As Microsoft.Office.Interop.Excel.Workbook = Nothing

            Dim xlShsSel As Microsoft.Office.Interop.Excel.Sheets = Nothing
            Dim xlShsBk As Microsoft.Office.Interop.Excel.Sheets = Nothing
            Dim xlShsBk2 As Microsoft.Office.Interop.Excel.Sheets = Nothing

            Dim xlSh As Microsoft.Office.Interop.Excel.Worksheet = Nothing

            Dim xlRan As Microsoft.Office.Interop.Excel.Range = Nothing

            Dim xlBKs As Microsoft.Office.Interop.Excel.Workbooks = Nothing
            Dim xlBk2 As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xlSh2 As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            Dim xlShsScreen As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim xlShsScreen2 As Microsoft.Office.Interop.Excel.Range = Nothing

            Dim outlookObj = Nothing

            Try
                xlWinS = xlApp.ActiveWindow
                ' The selected sheets are read first, because adding a workbook below makes the
                ' new workbook's window the active one.
                xlShsSel = xlWinS.SelectedSheets

                outlookObj = GetAddinObject()
                If outlookObj Is Nothing Then Exit Sub

                xlApp.ScreenUpdating = False

                xlBK = xlApp.ActiveWorkbook

                xlShsBk = xlBK.Sheets

                xlBKs = xlApp.Workbooks
                ' The new workbook starts with one worksheet, which is both the last item and the
                ' only item of its Sheets.
                xlBk2 = xlBKs.Add(XlWBATemplate.xlWBATWorksheet)
                xlShsBk2 = xlBk2.Sheets
                xlSh2 = CType(xlShsBk2.Item(xlShsBk2.Count), Microsoft.Office.Interop.Excel.Worksheet)
                ' The default sheet is renamed before the copy. If a source sheet has the default
                ' name, Excel would otherwise rename the copy (for example "Sheet1 (2)"), and it
                ' would no longer match the selected-sheet names. No source sheet may itself be
                ' named VELBENOTempName.
                xlSh2.Name = "VELBENOTempName"
                ' Copying all sheets with After places copies of every source sheet, in source
                ' order, behind the renamed placeholder.
                xlShsBk.Copy(After:=xlSh2)
                ' Alerts are switched off only around the delete, so Excel does not ask to confirm
                ' removing the placeholder sheet.
                xlApp.DisplayAlerts = False
                xlSh2.Delete()
                xlApp.DisplayAlerts = True

                ' ShowVals overwrites each copied worksheet's contents with their values and
                ' number formats, so no formulas remain in the copy. Chart sheets are skipped by
                ' the TypeOf test.
                If ShowVals Then
                    For i As Integer = 1 To xlShsBk2.Count
                        If Not TypeOf xlShsBk2.Item(i) Is Microsoft.Office.Interop.Excel.Worksheet Then Continue For
                        xlSh = CType(xlShsBk2.Item(i), Microsoft.Office.Interop.Excel.Worksheet)
                        ' The used range is copied and pasted onto itself, which replaces each
                        ' formula with its current result in place.
                        xlShsScreen2 = xlSh.UsedRange
                        xlShsScreen2.Copy()
                        xlShsScreen2.PasteSpecial(XlPasteType.xlPasteValuesAndNumberFormats)
                        xlRan = xlSh.Range("A1")
                        ' Goto with Scroll True selects A1 and scrolls it to the top left,
                        ' replacing the pasted block as the selection.
                        xlApp.Goto(xlRan, True)
                        xlRan = Nothing
                        xlShsScreen2 = Nothing
                        xlSh = Nothing
                    Next
                    xlApp.CutCopyMode = False
                End If

                Dim itemsX As New List(Of String)

                ' Names are taken from the source selection. The copies carry the same names,
                ' which the placeholder renaming above protects.
                For i As Integer = 1 To xlShsSel.Count
                    ' This cast assumes worksheets. A
                    ' selected chart sheet makes the cast fail, and that failure ends in the outer
                    ' Catch.
                    xlSh = CType(xlShsSel.Item(i), Microsoft.Office.Interop.Excel.Worksheet)
                    itemsX.Add(xlSh.Name)
                    xlSh = Nothing
                Next

                xlApp.DisplayAlerts = False

                ' Walks from the last sheet to the first because each Delete shifts later indexes
                ' down. Example: with four sheets and only sheet 2 selected, the loop deletes 4,
                ' then 3, keeps 2 and deletes 1.
                For i As Integer = xlShsBk2.Count To 1 Step -1
                    Dim shX As Object = xlShsBk2.Item(i)
                    ' shX is late-bound, so worksheets and chart sheets both expose Name here.
                    ' Matching is by exact name.
                    If itemsX.Contains(shX.Name) Then
                    Else
                        shX.Delete()
                    End If
                    shX = Nothing
                Next

                xlApp.DisplayAlerts = True

                Dim theBool As Boolean = False

                Dim myFiltEx As String
                Dim FullFileName As String = ""

                ' With sss, Save False saves straight to the temp folder, while Save True asks for
                ' the path in Excel's dialog. A failed save or a cancelled dialog closes the new
                ' workbook unsaved and ends the method.
                If PathToFile = "sss" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".xlsx"
                        Else
                            FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                        End If
                        FullFileName = xPath & FileName
                        Try
                            xlBk2.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook,
                                                AccessMode:=XlSaveAsAccessMode.xlNoChange)
                        Catch ex As Exception
                            xlBk2.Saved = True
                            xlBk2.Close(XlSaveAction.xlDoNotSaveChanges)
                            theBool = True
                        End Try
                        If theBool = True Then Exit Sub
                    Else
                        myFiltEx = "Excel files (*.xlsx), *.xlsx"
                        If FileNameBool = True Then
                            FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                        Else
                            FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                        End If
                        If FullFileName = "False" Then
                            xlBk2.Saved = True
                            xlBk2.Close(XlSaveAction.xlDoNotSaveChanges)
                            theBool = True
                        End If
                        If theBool = True Then Exit Sub
                        Try
                            xlBk2.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                        Catch ex As Exception
                            xlBk2.Saved = True
                            xlBk2.Close(XlSaveAction.xlDoNotSaveChanges)
                            theBool = True
                        End Try
                        If theBool = True Then Exit Sub
                    End If

                ElseIf PathToFile = "EXIT PROCEDURE" Then
                    Dim xPath As String = Path.GetTempPath()
                    If FileNameBool = True Then
                        FileName = FileName & ".xlsx"
                    Else
                        FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                    End If
                    FullFileName = xPath & FileName
                    ' EXIT PROCEDURE saves into the temp folder. Save True still keeps that file
                    ' after the mail call.
                    xlBk2.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                ElseIf PathToFile <> "" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".xlsx"
                        Else
                            FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                        End If
                        FullFileName = xPath & FileName
                    Else
                        If FileNameBool = True Then
                            FullFileName = PathToFile & ".xlsx"
                        Else
                            FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                            FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                        End If
                        If FullFileName = "False" Then Exit Sub
                    End If
                    xlBk2.SaveAs(FullFileName, FileFormat:=XlFileFormat.xlOpenXMLWorkbook, AccessMode:=XlSaveAsAccessMode.xlNoChange)
                End If

                If outlookObj IsNot Nothing Then
                    Try
                        Try
                            outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                        Catch ex As Exception
                            Log.Error(ex, "Error during creating mail object for selected sheets as xlsx")
                        End Try
                    Finally
                        Release(outlookObj)
                    End Try
                End If

                ' Save False closes the new workbook before deleting the file it is bound to,
                ' while Save True closes it saving into the same file.
                If Save = False Then
                    xlBk2.Close(XlSaveAction.xlDoNotSaveChanges)
                    Kill(FullFileName)
                Else
                    xlBk2.Close(XlSaveAction.xlSaveChanges)
                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with selected sheets as xlsx")
            Finally
                xlApp.ScreenUpdating = True
                ' DisplayAlerts is restored here as well, so an error while it was off does not
                ' leave Excel without prompts.
                xlApp.DisplayAlerts = True
                Release(outlookObj)
                Release(xlRan)
                Release(xlShsScreen2)
                Release(xlSh2)
                Release(xlShsBk2)
                Release(xlBk2)
                Release(xlBKs)
                Release(xlShsBk)
                Release(xlBK)
                Release(xlShsScreen)
                Release(xlSh)
                Release(xlShsSel)
                Release(xlWinS)
            End Try
        End Sub


        ''' <summary>
        ''' Exports the active sheet of the active workbook as PDF, with the shared PathToFile, Save
        ''' and FileNameBool rules, and attaches it to a new mail. Save False deletes the PDF
        ''' afterwards.
        ''' </summary>
        Public Shared Sub Mail_PDF(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)

            Dim xlBK As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xlSh As Microsoft.Office.Interop.Excel.Worksheet = Nothing

            Dim outlookObj = Nothing

            Try

                outlookObj = GetAddinObject()
                If outlookObj Is Nothing Then Exit Sub

                xlApp.ScreenUpdating = False

                ' Both the sheet and the workbook are read after GetAddinObject, so a missing
                ' add-in ends the method before either is touched.
                xlSh = xlApp.ActiveSheet

                xlBK = xlApp.ActiveWorkbook

                Dim myFiltEx As String
                Dim FullFileName As String = ""

                If PathToFile = "sss" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".pdf"
                        Else
                            FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                        End If
                        FullFileName = xPath & FileName
                    Else
                        myFiltEx = "PDF files (*.pdf), *.pdf"
                        If FileNameBool = True Then
                            FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                        Else
                            FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                        End If
                        If FullFileName = "False" Then Exit Sub
                    End If
                ElseIf PathToFile = "EXIT PROCEDURE" Then
                    Dim xPath As String = Path.GetTempPath()
                    If FileNameBool = True Then
                        FileName = FileName & ".pdf"
                    Else
                        FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                    End If
                    FullFileName = xPath & FileName
                ElseIf PathToFile <> "" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".pdf"
                        Else
                            FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                        End If
                        FullFileName = xPath & FileName
                    Else
                        If FileNameBool = True Then
                            FullFileName = PathToFile & ".pdf"
                        Else
                            FileName = "Selected sheets of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                            FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                        End If
                        If FullFileName = "False" Then Exit Sub
                    End If
                End If

                ' ExportAsFixedFormat is called on the active sheet. Because IgnorePrintAreas is
                ' False, a print area set on that sheet limits what is written.
                xlSh.ExportAsFixedFormat(Type:=XlFixedFormatType.xlTypePDF, Filename:=FullFileName, Quality:=XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True,
                                            IgnorePrintAreas:=False, OpenAfterPublish:=False)

                If outlookObj IsNot Nothing Then
                    Try
                        Try
                            outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                        Catch ex As Exception
                            Log.Error(ex, "Error during creating mail object for selected sheets as pdf")
                        End Try
                    Finally
                        Release(outlookObj)
                    End Try
                End If

                If Save = False Then
                    Kill(FullFileName)
                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with selected sheets as pdf")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(xlBK)
                Release(xlSh)
            End Try
        End Sub

    End Class

    ' ########################
    ' ### MAIL: Workbook   ###
    ' ########################

    Public Class Mail_Workbook
        ''' <summary>
        ''' Saves a copy of the active workbook and attaches it to a new mail, while the open
        ''' workbook keeps its name, path and saved state. The target path follows the shared
        ''' PathToFile, Save and FileNameBool branches, and Save False deletes the copy after the
        ''' mail call.
        ''' </summary>
        Public Shared Sub Mail_XLSX(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, ShowVals As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim xlBK As Microsoft.Office.Interop.Excel.Workbook = Nothing

            Dim outlookObj = Nothing

            Try
                outlookObj = GetAddinObject()
                If outlookObj Is Nothing Then Exit Sub
                xlApp.ScreenUpdating = False

                xlBK = xlApp.ActiveWorkbook

                Dim myFiltEx As String
                Dim FullFileName As String = ""

                ' With sss, Save False names the copy in the temp folder without asking, while
                ' Save True lets the user pick the path and stops on cancel.
                If PathToFile = "sss" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".xlsx"
                        Else
                            ' Generated names put Copy of in front of the workbook's own name, so
                            ' its extension stays inside the new name: Book.xlsx gives Copy of
                            ' Book.xlsx plus a timestamp and .xlsx.
                            FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                        End If
                        FullFileName = xPath & FileName
                    Else
                        myFiltEx = "Excel files (*.xlsx), *.xlsx"
                        If FileNameBool = True Then
                            FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                        Else
                            FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                        End If
                        If FullFileName = "False" Then Exit Sub
                    End If
                ElseIf PathToFile = "EXIT PROCEDURE" Then
                    Dim xPath As String = Path.GetTempPath()
                    If FileNameBool = True Then
                        FileName = FileName & ".xlsx"
                    Else
                        FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                    End If
                    FullFileName = xPath & FileName
                ElseIf PathToFile <> "" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".xlsx"
                        Else
                            FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                        End If
                        FullFileName = xPath & FileName
                    Else
                        If FileNameBool = True Then
                            FullFileName = PathToFile & ".xlsx"
                        Else
                            FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".xlsx"
                            FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                        End If
                        If FullFileName = "False" Then Exit Sub
                    End If
                End If

                ' SaveCopyAs writes the file without changing the open workbook's path, name or
                ' saved state. It keeps the workbook's own file format whatever extension
                ' FullFileName has, so a saved workbook's own extension is used for the copy.
                If Path.GetExtension(xlBK.Name) <> "" Then FullFileName = Path.ChangeExtension(FullFileName, Path.GetExtension(xlBK.Name))
                ' Example: a source named Book.xlsm with a target ending in .xlsx gives a copy
                ' ending in .xlsm. A never-saved workbook named Book1 has no extension, so the
                ' copy keeps .xlsx.
                xlBK.SaveCopyAs(FullFileName)

                If outlookObj IsNot Nothing Then
                    Try
                        Try
                            outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                        Catch ex As Exception
                            Log.Error(ex, "Error during creating mail object for workbook copy as xlsx")
                        End Try
                    Finally
                        Release(outlookObj)
                    End Try
                End If

                ' Only the copy is deleted. The open workbook's own file is never touched.
                If Save = False Then
                    Kill(FullFileName)
                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with workbook copy as xlsx")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(xlBK)
            End Try
        End Sub

        ''' <summary>
        ''' Exports the active workbook to a single PDF using the shared path rules, attaches it to
        ''' a new mail, and deletes the PDF afterwards when Save is False.
        ''' </summary>
        Public Shared Sub Mail_PDF(mTO As Object, mCC As Object, mBCC As Object, mSubject As Object, mMessage As Object, Sig As Boolean, FileName As String, FileNameBool As Boolean, Save As Boolean, PathToFile As String)
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
            Dim xlBK As Microsoft.Office.Interop.Excel.Workbook = Nothing

            Dim outlookObj = Nothing

            Try
                outlookObj = GetAddinObject()
                If outlookObj Is Nothing Then Exit Sub
                xlApp.ScreenUpdating = False

                xlBK = xlApp.ActiveWorkbook

                Dim myFiltEx As String
                Dim FullFileName As String = ""

                If PathToFile = "sss" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".pdf"
                        Else
                            FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                        End If
                        FullFileName = xPath & FileName
                    Else
                        myFiltEx = "PDF files (*.pdf), *.pdf"
                        If FileNameBool = True Then
                            FullFileName = xlApp.GetSaveAsFilename(FileName, myFiltEx)
                        Else
                            FullFileName = xlApp.GetSaveAsFilename("", myFiltEx)
                        End If
                        If FullFileName = "False" Then Exit Sub
                    End If
                ElseIf PathToFile = "EXIT PROCEDURE" Then
                    Dim xPath As String = Path.GetTempPath()
                    If FileNameBool = True Then
                        FileName = FileName & ".pdf"
                    Else
                        FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                    End If
                    FullFileName = xPath & FileName
                ElseIf PathToFile <> "" Then
                    If Save = False Then
                        Dim xPath As String = Path.GetTempPath()
                        If FileNameBool = True Then
                            FileName = FileName & ".pdf"
                        Else
                            FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                        End If
                        FullFileName = xPath & FileName
                    Else
                        If FileNameBool = True Then
                            FullFileName = PathToFile & ".pdf"
                        Else
                            FileName = "Copy of " & xlBK.Name & " " & Format(Now, "dd-mmm-yyyy h-mm-ss") & ".pdf"
                            FullFileName = Path.GetDirectoryName(PathToFile) & "\" & FileName
                        End If
                        If FullFileName = "False" Then Exit Sub
                    End If
                End If

                ' ExportAsFixedFormat on the Workbook writes it into one PDF file. Because
                ' IgnorePrintAreas is False, the sheets' print areas are honoured.
                xlBK.ExportAsFixedFormat(Type:=XlFixedFormatType.xlTypePDF, Filename:=FullFileName, Quality:=XlFixedFormatQuality.xlQualityStandard, IncludeDocProperties:=True,
                                            IgnorePrintAreas:=False, OpenAfterPublish:=False)

                If outlookObj IsNot Nothing Then
                    Try
                        Try
                            outlookObj.OutlookCreateMail(mTO, mCC, mBCC, mSubject, mMessage, FullFileName, "", Sig)
                        Catch ex As Exception
                            Log.Error(ex, "Error during creating mail object for workbook copy as pdf")
                        End Try
                    Finally
                        Release(outlookObj)
                    End Try
                End If

                ' The PDF existed only for the attachment when Save is False, so it is removed
                ' after the mail call.
                If Save = False Then
                    Kill(FullFileName)
                End If

            Catch ex As Exception
                Log.Error(ex, "Error during procedure to create mail with workbook copy as pdf")
            Finally
                xlApp.ScreenUpdating = True
                Release(outlookObj)
                Release(xlBK)
            End Try
        End Sub
    End Class
End Class
