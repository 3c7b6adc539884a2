Imports System.Text.RegularExpressions
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports NLog

''' <summary>
''' Pastes an Excel range or chart as a picture into the active PowerPoint slide. A linked picture
''' carries shape tags naming a workbook-scoped defined name, which is used later to find the source
''' again, refresh the picture in place, or report why it cannot. This class also removes those
''' names.
''' </summary>
Public Class VELBENO_PPT
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    Private Shared Sub MarkFileAsHavingUnsavedLinks(wb As Excel.Workbook)
        ' Add creates the property; if it already exists, its value is set instead.
        '    LinkToContent = False (Value is scalar, not a formula link)
        Try
            DirectCast(DirectCast(wb, Excel._Workbook).CustomDocumentProperties, DocumentProperties). _
            Add(Name:="UnsavedLinksPending", _
                LinkToContent:=False, _
                Type:=MsoDocProperties.msoPropertyTypeBoolean, _
                Value:=True)
        Catch
            ' This runs when Add throws, for example because the property already exists. If the
            ' indexed lookup fails too, the exception reaches ExportAsImage's handler after the
            ' picture has already been pasted.
            DirectCast(wb, Excel._Workbook).CustomDocumentProperties("UnsavedLinksPending").Value = True
        End Try
    End Sub
    ' Export Excel Range as Image to Powerpoint
    Public Shared Sub ExportAsImage(ByVal Link As Boolean)
        ' A single-area range or a chart whose first inner shape carries the chart prefix is
        ' exported. With Link set, a defined name is added (for charts, a hidden marker shape
        ' too), and the picture gets tags pointing back to them.
        Dim ExcelApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim PPTApp As PowerPoint._Application = Nothing
        Dim Wb As Excel.Workbook = Nothing
        Dim WS As Excel.Worksheet = Nothing
        Dim CurrentSelection = Nothing
        Dim PlotArea As Excel.PlotArea = Nothing
        Dim ChartArea As Excel.ChartArea = Nothing
        Dim ChtShapes As Excel.Shapes = Nothing
        Dim ChtShape As Excel.Shape = Nothing
        Dim Cht As Excel.Chart = Nothing
        Dim Pres As PowerPoint.Presentation = Nothing
        Dim DocumentWindows As PowerPoint.DocumentWindow = Nothing
        Dim PPTView As PowerPoint.View = Nothing
        Dim CurrentSlide As PowerPoint.Slide = Nothing
        Dim Slides As PowerPoint.Slides = Nothing
        Dim NewSlide As PowerPoint.Slide = Nothing
        Dim pptShapes As PowerPoint.Shapes = Nothing
        Dim pptShape As PowerPoint.Shape = Nothing
        Dim Names As Excel.Names = Nothing
        Dim Name As Excel.Name = Nothing
        Dim Rng As Excel.Range = Nothing
        Dim AreasCount As Excel.Areas = Nothing
        Try
            Dim XLSheetNamesVisible As Boolean = VELBENO_Language.CalcSheetNamesVisible
            Dim mustReturn As Boolean = False
            ' 0. Set up PowerPoint Application
            Try
                ' This only attaches to a PowerPoint that is already running; it never starts one
                ' and throws when none is found.
                PPTApp = VELBENO_COM.GetActiveObject("PowerPoint.Application")
            Catch
                MsgBox(VELBENO_Language.MsgPowerPointNotRunning, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                mustReturn = True
            End Try

            ' Returning inside the Try still runs the Finally block, as do the other early exits
            ' below.
            If mustReturn Then
                Return
            End If

            ' 1. Set up Excel object
            ExcelApp.ScreenUpdating = True


            ' With no workbook open this is Nothing, and the following line fails into the outer
            ' handler, which shows the export error.
            Wb = ExcelApp.ActiveWorkbook
            WS = Wb.ActiveSheet
            CurrentSelection = ExcelApp.Selection
            Names = Wb.Names

            'The workbook path must be checked
            ' 1.0 The workbook must not be read-only
            If Wb.ReadOnly Then
                MsgBox(VELBENO_Language.MsgPowerPointWorkbookReadOnly, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Return
            End If

            ' 1.1 The workbook must be saved
            If Not String.IsNullOrEmpty(Wb.Path) Then
                Dim WBFullName As String = Wb.FullName
            Else
                ' Check if linking
                If Link Then
                    ' An unsaved workbook has an empty Path and no file to point a link at, so
                    ' only linked exports stop here. Plain picture exports of new workbooks
                    ' continue.
                    MsgBox(VELBENO_Language.MsgPowerPointWorkbookUnsaved, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                    Return
                End If
            End If

            ' The "N" format gives 32 hex digits with no hyphens, which Excel does not accept in
            ' defined names. The final name is "RNG_" or "CHT_", the prefix, "_", and the 32
            ' digits. It also becomes the marker shape's name and the ID tag.
            Dim LinkId As String = Guid.NewGuid.ToString("N") ' Remove hyphens with "N".

            ' 2. Set up Powerpoint object

            ' 2.0 The presentation must not be read-only
            Pres = PPTApp.ActivePresentation
            ' ReadOnly is a tri-state, so it is compared with msoTrue rather than tested as a
            ' Boolean.
            If Pres.ReadOnly = MsoTriState.msoTrue Then
                MsgBox(VELBENO_Language.MsgPowerPointPresentationReadOnly, vbExclamation, VELBENO_Language.MsgBoxTITLE)
                Return
            End If

            DocumentWindows = PPTApp.ActiveWindow
            PPTView = DocumentWindows.View
            CurrentSlide = PPTView.Slide
            Slides = Pres.Slides

            Dim ExportName As String

            Try
                ' The picture goes onto the slide shown in PowerPoint's active view.
                NewSlide = PPTView.Slide
            Catch ex As Exception
                NewSlide = Slides.Add(Index:=CurrentSlide.SlideIndex + 1, Layout:=PowerPoint.PpSlideLayout.ppLayoutBlank)
            End Try


            pptShapes = NewSlide.Shapes
            Dim SourceName As String = ""

            ' 3. Paste Picture in Powerpoint
            '   3.1 Exported as range
            If TypeName(CurrentSelection) = "Range" Then
                Rng = DirectCast(CurrentSelection, Excel.Range)
                AreasCount = Rng.Areas
                ' A picture is taken of one contiguous block only, so selections with more than
                ' one area are rejected before anything is copied or named.
                If AreasCount.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgPowerPointWrongSelection, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If


                ' The clipboard holds this picture until pptShapes.Paste below. Anything placed on
                ' the clipboard in between would be pasted instead.
                Rng.CopyPicture(Excel.XlPictureAppearance.xlScreen)
                ExportName = "RNG_" & VELBENO_Language.Prefix & "_" & LinkId
                ' The address has no sheet or workbook part, for example "$B$2:$D$10", and is
                ' stored as the Source tag.
                SourceName = Rng.Address(ReferenceStyle:=Excel.XlReferenceStyle.xlA1)

                If Link Then
                    ' The name refers to the range itself, so it follows the cells when rows or
                    ' columns are inserted. It lives in the workbook's Names, not the sheet's.
                    Name = Names.Add(Name:=ExportName, RefersTo:=Rng, Visible:=XLSheetNamesVisible)
                End If
            Else
                ' 3.2 Exported as chart
                If (TypeName(CurrentSelection) = "ChartArea") Or (TypeName(CurrentSelection) = "PlotArea") Then
                    ' A selected chart area or plot area both have the chart as Parent.
                    If TypeName(CurrentSelection) = "ChartArea" Then
                        ChartArea = DirectCast(CurrentSelection, Excel.ChartArea)
                        Cht = DirectCast(ChartArea.Parent, Excel.Chart)
                    Else
                        PlotArea = DirectCast(CurrentSelection, Excel.PlotArea)
                        Cht = DirectCast(PlotArea.Parent, Excel.Chart)
                    End If
                    ChtShapes = Cht.Shapes

                    Dim mustExit As Boolean = False
                    Try
                        ' A chart with no inner shapes throws here and gets the same message as
                        ' one whose first shape lacks the prefix.
                        ChtShape = ChtShapes.Item(1)

                        If Not ChtShape.Name.Contains(VELBENO_Language.PrefixCht) Then
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            mustExit = True
                        End If
                    Catch ex As Exception
                        MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        mustExit = True
                    End Try

                    If mustExit Then
                        Return
                    End If

                    Cht.CopyPicture(Excel.XlPictureAppearance.xlScreen, Excel.XlCopyPictureFormat.xlPicture, Excel.XlPictureAppearance.xlScreen)
                    ExportName = "CHT_" & VELBENO_Language.Prefix & "_" & LinkId
                    ' Every occurrence of the sheet name is removed from the chart's name. A chart
                    ' named "Sales Chart 1" on sheet "Sales" yields " Chart 1", leading space
                    ' included.
                    SourceName = Replace(Cht.Name, WS.Name, "")

                    If Link Then
                        ' This invisible 1x1 rectangle, named with the link name, is the marker
                        ' HasInternalShape looks up inside each chart. It lets the chart be found
                        ' again after the chart or sheet is renamed. Fill and line are hidden so
                        ' it never shows in the chart.
                        Dim targetShape As Excel.Shape = ChtShapes.AddShape(Type:=Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, Left:=1, Top:=1, Width:=1, Height:=1)
                        targetShape.Fill.Visible = False
                        targetShape.Line.Visible = False
                        targetShape.Name = ExportName

                        ' The name refers to every cell of the sheet, so it pins only the sheet,
                        ' not the chart; ResolveTargetSheet reads the sheet back from it. The
                        ' chart name goes into the name's Comment, which CheckChartLink compares
                        ' against to pick one chart when several carry the marker.
                        Name = Names.Add(Name:=ExportName, RefersTo:=WS.Cells, Visible:=XLSheetNamesVisible)
                        Name.Comment = SourceName
                    End If
                Else
                    MsgBox(VELBENO_Language.MsgPowerPointWrongSelection, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If
            End If


            ' Paste Picture
            pptShapes.Paste()
            ' A pasted shape is added on top, so it is the last item in the collection.
            pptShape = pptShapes(pptShapes.Count)

            ' The aspect ratio is locked before the picture is repositioned.
            pptShape.LockAspectRatio = MsoTriState.msoTrue
            ' Left and Top to 30 coords
            pptShape.Left = 30
            pptShape.Top = 30

            ' 5. Add custom properties
            If Link Then
                ' The Location tag holds a local path. A OneDrive URL is mapped to its synced
                ' folder when the file exists there; otherwise FullName is stored as is.
                Dim customLocation As String = GetLocalExcelPath(Wb.FullName)
                ' ID and Origin both hold the defined name the link is resolved by. The timestamp
                ' is day-month-year with a 24-hour time.
                With pptShape.Tags
                    .Add("Verification", VELBENO_Language.TagName)
                    .Add("ID", ExportName)
                    .Add("Location", customLocation)
                    .Add("File name", Wb.Name)
                    .Add("Sheet", WS.Name)
                    .Add("Source", SourceName)
                    .Add("User", ExcelApp.UserName)
                    .Add("Last update", Now.ToString("dd-MM-yyyy HH:mm:ss"))
                    .Add("Origin", ExportName)
                End With
                ' The defined name and marker shape just added exist only in memory until the
                ' workbook is saved.
                MarkFileAsHavingUnsavedLinks(Wb)
            End If

            ' Swich to the image created slide
            NewSlide.Select()

            ' Reset clipboard's copied ranges
            ExcelApp.CutCopyMode = 0

            MsgBox(VELBENO_Language.MsgPowerPointExportSuccessful, vbInformation, VELBENO_Language.MsgBoxTITLE)
            Return
        Catch ex As Exception
            Log.Error(ex, "Error while exporting image to PPT")
            MsgBox(VELBENO_Language.MsgPowerPointExportError, vbCritical, VELBENO_Language.MsgBoxTITLE)
            Return
        Finally

            ' Objects are released child-first, ending with the sheet and workbook.
            VELBENO_COM.Release(AreasCount)
            VELBENO_COM.Release(Rng)
            VELBENO_COM.Release(Name)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(pptShape)
            VELBENO_COM.Release(pptShapes)
            VELBENO_COM.Release(NewSlide)
            VELBENO_COM.Release(Slides)
            VELBENO_COM.Release(CurrentSlide)
            VELBENO_COM.Release(PPTView)
            VELBENO_COM.Release(DocumentWindows)
            VELBENO_COM.Release(Pres)
            VELBENO_COM.Release(Cht)
            VELBENO_COM.Release(ChtShape)
            VELBENO_COM.Release(ChtShapes)
            VELBENO_COM.Release(ChartArea)
            VELBENO_COM.Release(PlotArea)
            VELBENO_COM.Release(CurrentSelection)
            VELBENO_COM.Release(WS)
            VELBENO_COM.Release(Wb)

        End Try
    End Sub



    ''' <summary>
    ''' Update Exported Image (TYPE RANGE) from Excel to PPT
    ''' </summary>
    ''' <param name="ExcelApp"></param>
    ''' <param name="Wb">Workbook Object where is located the link (Exported Range)</param>
    ''' <param name="pptShape">Shape in PPT to be updated</param>
    ''' <param name="pptSlide">Shape's PPT Slide</param>
    ''' <param name="GUID">Name (guid) of the link in the Excel Workbook</param>
    ''' <param name="TagList">Output list: Add updated info (Tags)</param>
    Public Shared Sub UpdateRange(ExcelApp As Excel.Application,
                                          Wb As Excel.Workbook,
                                          pptShape As PowerPoint.Shape,
                                          pptSlide As PowerPoint.Slide,
                                          GUID As String,
                                          Optional TagList As List(Of String) = Nothing
                                         )

        Dim WS As Excel.Worksheet = Nothing
        Dim Names As Excel.Names = Nothing
        Dim Name As Excel.Name = Nothing
        Dim Rng As Excel.Range = Nothing
        Dim newShape As PowerPoint.Shape = Nothing
        Dim pptShapes As PowerPoint.Shapes = Nothing

        Try

            Names = Wb.Names
            pptShapes = pptSlide.Shapes
            ' Names.Item throws when the link name no longer exists. The error is caught before
            ' anything is pasted, and the old shape is deleted only as the last step, so any
            ' failure leaves it on the slide.
            Name = Names.Item(GUID)
            Rng = Name.RefersToRange

            ' Copy range
            Rng.CopyPicture(Excel.XlPictureAppearance.xlScreen)
            Dim RngAddress As String = Rng.Address(ReferenceStyle:=Excel.XlReferenceStyle.xlA1)
            WS = Rng.Worksheet

            ' paste new shape on slide
            pptShapes.Paste()
            ' The paste lands on top of the z-order, which the loop further down relies on.
            newShape = pptShapes(pptShapes.Count) ' New shape will be last on Z-Order


            ' In the new shape:
            '   - adjust properties
            '   - adjust z-order

            ' Save shape properties before deleting
            Dim oldZOrder As Integer = pptShape.ZOrderPosition
            ' Geometry is read from the old shape while it is still on the slide. It stays there
            ' until the end, so its z-order position remains a valid target for the new shape.
            Dim oldLeft As Single = pptShape.Left
            Dim oldTop As Single = pptShape.Top
            Dim oldWidth As Single = pptShape.Width
            Dim oldHeight As Single = pptShape.Height
            Dim oldRotation As Single = pptShape.Rotation
            Dim oldName As String = pptShape.Name
            Dim oldAspectRatio As MsoTriState = pptShape.LockAspectRatio
            Dim oldHFlip As MsoTriState = pptShape.HorizontalFlip
            Dim oldVFlip As MsoTriState = pptShape.VerticalFlip
            Dim oldVisible As MsoTriState = pptShape.Visible

            ' PickUp also formatting just in case (without coords, rotations and flips)
            pptShape.PickUp()

            ' Formatting is applied first and geometry after, so the stored position, size,
            ' rotation and visibility are the values that remain.
            With newShape
                ' Restore and fix new image properties
                .Apply()    ' Apply formatting
                .Left = oldLeft  ' Adjust position and size or shape
                .Top = oldTop
                .Width = oldWidth
                .Height = oldHeight
                .Rotation = oldRotation  ' Adjust rotation and flip
                .LockAspectRatio = oldAspectRatio
                .Visible = oldVisible
                .Name = oldName ' And name (ID)

                ' Flip: Check current state and flip if needeed
                If .HorizontalFlip <> oldHFlip Then .Flip(MsoFlipCmd.msoFlipHorizontal)
                ' Flip toggles instead of setting a state, which is why each axis is compared
                ' before flipping.
                If .VerticalFlip <> oldVFlip Then .Flip(MsoFlipCmd.msoFlipVertical)

                ' Now after the new shape has its settings, process the Z-Order
                Try
                    ' Aggressively move the new shape BACKWARD until it matches
                    Do While .ZOrderPosition > oldZOrder
                        ' Each send-backward lowers the new shape by one position until it reaches
                        ' the old shape's slot. With five shapes and the old one at 2, the pasted
                        ' shape starts at 6 and takes four steps; the old shape moves up to 3 and,
                        ' once it is deleted, the new shape keeps position 2. If ZOrder throws,
                        ' the loop stops where it is and the error is only logged.
                        .ZOrder(MsoZOrderCmd.msoSendBackward)
                    Loop
                Catch ex As Exception
                    Log.Error(ex, "Error adjusting Z-Order: " & ex.Message)
                End Try
            End With

            ' Add custom fields, including the refreshing date and time
            Dim customLocation As String = GetLocalExcelPath(Wb.FullName)
            Dim CurrentDate As Date = Now()
            Dim customDate As String = CurrentDate.ToString("dd-MM-yyyy HH:mm:ss")

            With newShape.Tags
                ' Overwrite other fields to update them
                ' Before, delete all userdef data, cannot overwrite -> adjusting the order
                For i = .Count To 1 Step -1
                    ' Deleting from the highest index down keeps the remaining indices valid while
                    ' the collection shrinks.
                    .Delete(.Name(i))
                Next i

                .Add("VERIFICATION", VELBENO_Language.TagName)
                .Add("ID", GUID)
                .Add("LOCATION", customLocation)
                .Add("FILE NAME", Wb.Name)
                .Add("SHEET", WS.Name)
                ' The address is read afresh on every refresh. If rows were inserted above,
                ' "$B$2:$D$10" is stored as "$B$5:$D$13".
                .Add("SOURCE", RngAddress)
                .Add("USER", ExcelApp.UserName)
                .Add("LAST UPDATE", customDate)
                .Add("ORIGIN", GUID)
            End With

            ' Used to update log
            If TagList IsNot Nothing Then
                ' This always adds exactly three entries, in this order: location, user,
                ' timestamp.
                TagList.Add(customLocation)
                TagList.Add(ExcelApp.UserName)
                TagList.Add(customDate)
            End If


            ' ... and delete the original shape
            pptShape.Delete()

        Catch ex As Exception
            ' On failure only a log entry is written; no message box is shown.
            Log.Error(ex, "Error while refreshing chart from Excel to PPT")
        Finally

            VELBENO_COM.Release(pptShapes)
            VELBENO_COM.Release(newShape)
            VELBENO_COM.Release(Rng)
            VELBENO_COM.Release(Name)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(WS)
        End Try
    End Sub



    ''' <summary>
    ''' Update Exported Image (TYPE CHART) from Excel to PPT
    ''' </summary>
    ''' <param name="ExcelApp"></param>
    ''' <param name="cht"></param>
    ''' <param name="pptShape">Shape in PPT to be updated</param>
    ''' <param name="pptSlide">Shape's PPT Slide</param>
    ''' <param name="GUID">Name (guid) of the link in the Excel Workbook</param>
    ''' <param name="TagList">Output list: Add updated info (Tags)</param>
    Public Shared Sub UpdateChart(ExcelApp As Excel.Application,
                                          cht As Excel.Chart,
                                          pptShape As PowerPoint.Shape,
                                          pptSlide As PowerPoint.Slide,
                                          GUID As String,
                                          Optional TagList As List(Of String) = Nothing
                                         )

        Dim Wb As Excel.Workbook = Nothing
        Dim WS As Excel.Worksheet = Nothing
        Dim Names As Excel.Names = Nothing
        Dim Name As Excel.Name = Nothing
        Dim ChartObject As Excel.ChartObject = Nothing
        Dim newShape As PowerPoint.Shape = Nothing
        Dim pptShapes As PowerPoint.Shapes = Nothing

        Try
            Dim shChart As String = ""

            ' Get Name and Worksheet from the excel chart
            ChartObject = cht.Parent
            ' The chart must be embedded: its Parent is used as a ChartObject whose Parent is the
            ' worksheet.
            WS = ChartObject.Parent
            Wb = WS.Parent
            Names = Wb.Names
            ' If the name is missing, this throws before anything is pasted, so the slide is not
            ' changed.
            Name = Names.Item(GUID)
            pptShapes = pptSlide.Shapes

            cht.CopyPicture(Excel.XlPictureAppearance.xlScreen, Excel.XlCopyPictureFormat.xlPicture, Excel.XlPictureAppearance.xlScreen)
            shChart = Replace(cht.Name, WS.Name, "")
            ' paste new shape on slide
            pptShapes.Paste()
            newShape = pptShapes(pptShapes.Count) ' New shape will be last on Z-Order


            ' In the new shape:
            '   - adjust properties
            '   - adjust z-order

            ' Save shape properties before deleting
            Dim oldZOrder As Integer = pptShape.ZOrderPosition
            Dim oldLeft As Single = pptShape.Left
            Dim oldTop As Single = pptShape.Top
            Dim oldWidth As Single = pptShape.Width
            Dim oldHeight As Single = pptShape.Height
            Dim oldRotation As Single = pptShape.Rotation
            Dim oldName As String = pptShape.Name
            Dim oldAspectRatio As MsoTriState = pptShape.LockAspectRatio
            Dim oldHFlip As MsoTriState = pptShape.HorizontalFlip
            Dim oldVFlip As MsoTriState = pptShape.VerticalFlip
            Dim oldVisible As MsoTriState = pptShape.Visible

            ' PickUp also formatting just in case (without coords, rotations and flips)
            pptShape.PickUp()

            With newShape
                ' Restore and fix new image properties
                .Apply()    ' Apply formatting
                .Left = oldLeft  ' Adjust position and size or shape
                .Top = oldTop
                .Width = oldWidth
                .Height = oldHeight
                .Rotation = oldRotation  ' Adjust rotation and flip
                .LockAspectRatio = oldAspectRatio
                .Visible = oldVisible
                .Name = oldName ' And name (ID)

                ' Flip: Check current state and flip if needeed
                If .HorizontalFlip <> oldHFlip Then .Flip(MsoFlipCmd.msoFlipHorizontal)
                If .VerticalFlip <> oldVFlip Then .Flip(MsoFlipCmd.msoFlipVertical)

                ' Now after the new shape has its settings, process the Z-Order
                Try
                    ' Aggressively move the new shape BACKWARD until it matches
                    Do While .ZOrderPosition > oldZOrder
                        .ZOrder(MsoZOrderCmd.msoSendBackward)
                    Loop
                Catch ex As Exception
                    Log.Error(ex, "Error adjusting Z-Order: " & ex.Message)
                End Try
            End With


            ' Add custom fields, including the refreshing date and time
            Dim customLocation As String = GetLocalExcelPath(Wb.FullName)
            Dim CurrentDate As Date = Now()
            Dim customDate As String = CurrentDate.ToString("dd-MM-yyyy HH:mm:ss")

            With newShape.Tags
                ' Overwrite other fields to update them
                ' Before, delete all userdef data, cannot overwrite -> adjusting the order
                For i = .Count To 1 Step -1
                    .Delete(.Name(i))
                Next i


                .Add("VERIFICATION", VELBENO_Language.TagName)
                .Add("ID", GUID)
                .Add("LOCATION", customLocation)
                .Add("FILE NAME", Wb.Name)
                .Add("SHEET", WS.Name)
                .Add("SOURCE", shChart)
                .Add("USER", ExcelApp.UserName)
                .Add("LAST UPDATE", customDate)
                .Add("ORIGIN", GUID)
            End With

            ' Add Comment to the chart's defined name
            Name.Comment = shChart

            ' Used to update log
            If TagList IsNot Nothing Then
                TagList.Add(customLocation)
                TagList.Add(ExcelApp.UserName)
                TagList.Add(customDate)
            End If

            ' ... and delete the original shape
            pptShape.Delete()

        Catch ex As Exception
            Log.Error(ex, "Error while refreshing chart from Excel to PPT")
        Finally

            VELBENO_COM.Release(pptShapes)
            VELBENO_COM.Release(newShape)
            VELBENO_COM.Release(ChartObject)
            VELBENO_COM.Release(Name)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(WS)
            VELBENO_COM.Release(Wb)

        End Try
    End Sub

    ''' <summary>
    ''' Refresh Exported Image from Excel to PPT
    ''' </summary>
    ''' <param name="RefreshType">"RNG" if the refresh type is a cell range, "CHT" If it is a chart object</param>
    ''' <param name="FullFilePathName">Complete file name and path</param>
    ''' <param name="FileName">File Name</param>
    ''' <param name="SheetName">Sheet Name</param>
    ''' <param name="RefreshRngName">Complete file name and path</param>
    ''' <param name="pptShape">PowerPoint Shape to be refreshed</param>
    ''' <param name="pptSlide">PowerPoint slide containing the shape to be refreshed</param>
    ''' <returns></returns>
    Public Shared Function RefreshImage(ByVal RefreshType As String,
                                        ByVal FullFilePathName As String,
                                        ByVal FileName As String,
                                        ByVal SheetName As String,
                                        ByVal RefreshRngName As String,
                                        ByVal pptShape As PowerPoint.Shape,
                                        ByVal pptSlide As PowerPoint.Slide,
                                        ByVal LinkList As List(Of LinkTagInfo)
                                      ) As Object

        ' Returns a scenario string, or Nothing. Range scenario 1 and chart scenarios 1 to 3
        ' refresh the picture. Every other scenario changes nothing and appends entries to
        ' LinkList for the caller: either a Message, or candidate file, sheet and object details.
        Dim ExcelApp As Excel.Application = Nothing
        Dim Wb As Excel.Workbook = Nothing
        Dim ChartObjects As Excel.ChartObjects = Nothing
        Dim ChartObject As Excel.ChartObject = Nothing
        Dim Names As Excel.Names = Nothing
        Dim nm As Excel.Name = Nothing

        Dim SourceWb As Excel.Workbook = Nothing

        ' Objects for chart analysis (tran based on Excel link worker)
        Dim WS As Excel.Worksheet = Nothing
        Dim TargetChart As Excel.Chart = Nothing


        Try

            'See if excel is running; Otherwise, exit the sub
            Dim ExcelNotRunning = False
            Try
                ExcelApp = VELBENO_COM.GetActiveObject("Excel.Application")
            Catch
                MsgBox(VELBENO_Language.MsgExcelNotRunning, vbInformation, VELBENO_Language.MsgBoxTITLE)
                ExcelNotRunning = True
            End Try

            If ExcelNotRunning Then
                Return Nothing
            End If

            'This will handle the images first
            If RefreshType = "RNG" Then

                ' The stored path is converted to a local path first, because the tag may hold a
                ' OneDrive URL while the open workbook reports a local one, or the reverse.
                Dim RngAnalysis As LinkAnalysisResult = CheckLinkStatus(ExcelApp, GetLocalExcelPath(FullFilePathName), FileName, RefreshRngName)
                ' --- SWITCH START ---: Different control sheets depending if cases, easier to maintain than deeply nested if else
                Select Case RngAnalysis.Status

                    '1. PERFECT MATCH
                    Case LinkCheckStatus.PerfectMatch, LinkCheckStatus.PathChanged_Silent
                        ' 1. Perfect match: Proceed
                        Wb = RngAnalysis.FoundWorkbook
                        UpdateRange(ExcelApp, Wb, pptShape, pptSlide, RefreshRngName)
                        Return "RNG_SCENARIO_1"


                    Case LinkCheckStatus.FileNameChanged


                        ' Nothing is updated. The found workbook object is handed back so the
                        ' caller can confirm before relinking.
                        Dim LinkTagInfo As New LinkTagInfo
                        LinkTagInfo.FilePath = RngAnalysis.FoundDetails.WorkbookFullPath
                        LinkTagInfo.SheetName = RngAnalysis.FoundDetails.WorksheetName
                        LinkTagInfo.ObjectName = RngAnalysis.FoundDetails.RangeAddress
                        LinkTagInfo.ObjectWB = RngAnalysis.FoundDetails.LinkedWorkbook

                        LinkList.Add(LinkTagInfo)
                        Return "RNG_SCENARIO_2"

                    Case LinkCheckStatus.RangeBroken
                        Dim LinkTagInfo As New LinkTagInfo
                        LinkTagInfo.Message = VELBENO_Language.MsgPowerPointTagMessageRangeBroken
                        LinkList.Add(LinkTagInfo)
                        Return "RNG_SCENARIO_3"

                    Case LinkCheckStatus.RangeMissing
                        Dim LinkTagInfo As New LinkTagInfo
                        LinkTagInfo.Message = VELBENO_Language.MsgPowerPointTagMessageRangeMissing
                        LinkList.Add(LinkTagInfo)
                        Return "RNG_SCENARIO_4"

                    Case LinkCheckStatus.DuplicateGUIDs
                        ' One entry is added for each open workbook that holds the same link name.
                        For i = 0 To RngAnalysis.DuplicateDetails.Count - 1
                            Dim LinkTagInfo As New LinkTagInfo
                            LinkTagInfo.FilePath = RngAnalysis.DuplicateDetails(i).WorkbookFullPath
                            LinkTagInfo.SheetName = RngAnalysis.DuplicateDetails(i).WorksheetName
                            LinkTagInfo.ObjectName = RngAnalysis.DuplicateDetails(i).RangeAddress
                            LinkTagInfo.ObjectWB = RngAnalysis.DuplicateDetails(i).LinkedWorkbook
                            LinkList.Add(LinkTagInfo)
                        Next
                        Return "RNG_SCENARIO_5"

                    Case Else
                        ' ExternalError ends up here, as does any status not listed.
                        Return Nothing

                End Select

            End If

            'This will handle the charts second
            If RefreshType = "CHT" Then

                Dim ChtAnalysis As ChartAnalysisResult = CheckChartLink(ExcelApp, GetLocalExcelPath(FullFilePathName), FileName, RefreshRngName)

                Select Case ChtAnalysis.Status

                    '1. PERFECT MATCH (Name OK, Location OK)
                    Case ChartStatus.PerfectMatch
                        UpdateChart(ExcelApp, ChtAnalysis.FoundChart, pptShape, pptSlide, RefreshRngName)
                        Return "CHT_SCENARIO_1"

                    '2. MOVED SILENTLY (Name OK, Path Different . Workbook Name OK)
                    Case ChartStatus.PathChanged_Silent
                        UpdateChart(ExcelApp, ChtAnalysis.FoundChart, pptShape, pptSlide, RefreshRngName)
                        Return "CHT_SCENARIO_2"


                    '3. NAME FIXED (Comment Mismatch vs Real Sheet (Renames and Moves)(Doesnt follow to update))
                    Case ChartStatus.NameMismatch_Fixed
                        ' We fixed it silently. Proceed to Update.
                        SourceWb = ChtAnalysis.FoundWorkbook
                        Names = SourceWb.Names
                        nm = Names.Item(RefreshRngName)
                        nm.Comment = ChtAnalysis.FoundChart.Name
                        UpdateChart(ExcelApp, ChtAnalysis.FoundChart, pptShape, pptSlide, RefreshRngName)
                        Return "CHT_SCENARIO_3"

                    '4. FILE NAME CHANGED (Path OK, BUT Source found in another workbook but same path)
                    Case ChartStatus.FileNameChanged
                        ' We found the chart, but in a file with a different Name.
                        ' STOP AND ASK USER.
                        Dim LinkTagInfo As New LinkTagInfo
                        LinkTagInfo.FilePath = ChtAnalysis.FoundDetails.WorkbookFullPath
                        LinkTagInfo.SheetName = ChtAnalysis.FoundDetails.WorksheetName
                        LinkTagInfo.ObjectName = ChtAnalysis.FoundDetails.ChartName
                        LinkTagInfo.ObjectWB = ChtAnalysis.FoundDetails.LinkedWorkbook
                        LinkTagInfo.ObjectCHT = ChtAnalysis.FoundDetails.LinkedChart

                        LinkList.Add(LinkTagInfo)
                        Return "CHT_SCENARIO_4"



                    '5. MULTIPLE FILES (Two files with same location and name  a try with another workbook in same path)
                    Case ChartStatus.DuplicateFiles
                        ' DUPLICATE WORKBOOKS FOUND (Same Name, different Path maybe)
                        For i = 0 To ChtAnalysis.DuplicateDetails.Count - 1
                            Dim LinkTagInfo As New LinkTagInfo
                            LinkTagInfo.FilePath = ChtAnalysis.DuplicateDetails(i).WorkbookFullPath
                            LinkTagInfo.SheetName = ChtAnalysis.DuplicateDetails(i).WorksheetName
                            LinkTagInfo.ObjectName = ChtAnalysis.DuplicateDetails(i).ChartName
                            LinkTagInfo.ObjectWB = ChtAnalysis.DuplicateDetails(i).LinkedWorkbook
                            LinkTagInfo.ObjectCHT = ChtAnalysis.DuplicateDetails(i).LinkedChart
                            LinkList.Add(LinkTagInfo)
                        Next
                        Return "CHT_SCENARIO_5"

                    '6. MULTIPLE CHARTS IN WORKBOOK (2 charts with same link ID in sheet and try with another workbook in same path)
                    Case ChartStatus.MultipleMatchesOnSheet
                        ' Multiple charts found on the same sheet with same ID
                        For i = 0 To ChtAnalysis.DuplicateDetails.Count - 1
                            Dim LinkTagInfo As New LinkTagInfo
                            LinkTagInfo.FilePath = ChtAnalysis.DuplicateDetails(i).WorkbookFullPath
                            LinkTagInfo.SheetName = ChtAnalysis.DuplicateDetails(i).WorksheetName
                            LinkTagInfo.ObjectName = ChtAnalysis.DuplicateDetails(i).ChartName
                            LinkTagInfo.ObjectWB = ChtAnalysis.DuplicateDetails(i).LinkedWorkbook
                            LinkTagInfo.ObjectCHT = ChtAnalysis.DuplicateDetails(i).LinkedChart
                            LinkList.Add(LinkTagInfo)
                        Next
                        Return "CHT_SCENARIO_6"

                    '7. NO NAME (NO CHART IN FILE)
                    Case ChartStatus.RangeMissing
                        Dim LinkTagInfo As New LinkTagInfo
                        LinkTagInfo.Message = VELBENO_Language.MsgPowerPointTagMessageChartRangeMissing
                        LinkList.Add(LinkTagInfo)
                        Return "CHT_SCENARIO_7"

                    '8. (SCHEET DELETED) (Workbook in same path but sheet broken)
                    Case ChartStatus.SheetBroken

                        Dim LinkTagInfo As New LinkTagInfo
                        LinkTagInfo.Message = VELBENO_Language.MsgPowerPointTagMessageChartSheetBroken
                        LinkList.Add(LinkTagInfo)
                        Return "CHT_SCENARIO_8"

                    '9. (CHART MISSING/DELETED) File present and sheet OK but not the chart
                    Case ChartStatus.ChartMissing
                        Dim LinkTagInfo As New LinkTagInfo
                        LinkTagInfo.Message = VELBENO_Language.MsgPowerPointTagMessageChartMissing
                        LinkList.Add(LinkTagInfo)
                        Return "CHT_SCENARIO_9"


                End Select
            End If


            Return Nothing

        Catch ex As Exception
            Log.Error(ex, "Error while refreshing image PPT")
            Return Nothing
        Finally


            VELBENO_COM.Release(SourceWb)


            VELBENO_COM.Release(WS)
            VELBENO_COM.Release(TargetChart)

            VELBENO_COM.Release(SourceWb)
            VELBENO_COM.Release(nm)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(ChartObject)
            VELBENO_COM.Release(ChartObjects)
            VELBENO_COM.Release(Wb)
            VELBENO_COM.Release(ExcelApp)
        End Try
    End Function


    'Check if a workbook has a linked range


#Region "LinkStatus Logic"

    ' =========================================================================
    '  EXCEL IMAGE LINK CHECK - SPECIFIC RANGES
    ' =========================================================================

    ''' <summary>
    ''' Analyzes the status of a link to a specific range (RNG_ / BTX_ INFO).
    ''' Uses Name Scope to resolve ambiguity.
    ''' </summary>
    Private Shared Function CheckLinkStatus(app As Microsoft.Office.Interop.Excel.Application,
                                       storedFilePath As String,
                                       storedFileName As String,
                                       linkGuidName As String) As LinkAnalysisResult
        ' Workbooks that hold the name are not released here. They are handed back through the
        ' result and stay referenced by it; all others are released in the loop.
        Dim Wbs As Microsoft.Office.Interop.Excel.Workbooks = Nothing
        Dim Wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim result As New LinkAnalysisResult()

        Try
            Wbs = app.Workbooks
            Dim foundCandidates As New List(Of Excel.Workbook)
            Dim foundDetails As New List(Of LinkTargetDetails)
            ' A path that already exists locally comes back unchanged, so converting twice does no
            ' harm.
            storedFilePath = GetLocalExcelPath(storedFilePath)

            ' --- PHASE 1: Locate Candidates ---
            For i As Integer = Wbs.Count To 1 Step -1
                ' Every open workbook is scanned, so a name present in two files is reported as
                ' ambiguous instead of taking the first hit.
                Wb = Wbs(i)
                Dim details As LinkTargetDetails = Nothing

                ' We use the NEW specific validation here
                Dim status As RangeStatus = ValidateNamedRange(Wb, linkGuidName, details)

                ' Collect candidates
                If status = RangeStatus.Valid Or status = RangeStatus.BrokenRef Then
                    ' BrokenRef candidates are kept so that a name whose reference is an error is
                    ' reported as broken rather than missing. Names that are missing or hold a
                    ' constant are not counted as candidates.
                    foundCandidates.Add(Wb)
                    foundDetails.Add(details)
                Else
                    VELBENO_COM.Release(Wb)
                End If
            Next

            ' --- PHASE 2: Analyze Results ---

            ' CASE A: Not Found
            If foundCandidates.Count = 0 Then
                result.Status = LinkCheckStatus.RangeMissing
                result.Message = "Link not found."
                Return result
            End If

            ' CASE B: Ambiguity (Two workbooks contain this GUID as valid)
            If foundCandidates.Count > 1 Then
                result.Status = LinkCheckStatus.DuplicateGUIDs
                result.Message = "Ambiguity detected."
                result.DuplicateWorkbooks = foundCandidates
                result.DuplicateDetails = foundDetails
                Return result
            End If

            ' CASE C: Singleton (One valid candidate found)
            Dim targetWb As Excel.Workbook = foundCandidates(0)
            Dim targetDetails As LinkTargetDetails = foundDetails(0)

            result.FoundWorkbook = targetWb
            result.FoundDetails = targetDetails ' Contains the Sheet Name and Address we just found

            ' Check for Broken Ref (Candidate exists, but formula is #REF!)
            ' Note: ValidateNamedRange returns BrokenRef if 'outDetails.RefersToFormula' has #REF! and no range
            If String.IsNullOrEmpty(targetDetails.WorksheetName) AndAlso targetDetails.RefersToFormula.Contains("#REF!") Then
                ' A BrokenRef candidate never gets a worksheet name, because ValidateNamedRange
                ' returns before resolving the range.
                result.Status = LinkCheckStatus.RangeBroken
                result.Message = "Link source found but reference is broken (#REF!)."
                Return result
            End If

            ' --- PHASE 3: Decision Matrix (Standard Logic) ---

            Dim wbName As String = targetWb.Name
            Dim wbPath As String = targetWb.FullName
            ' Paths and names are compared ignoring case, as Windows file names are
            ' case-insensitive.
            Dim isSameName As Boolean = String.Equals(wbName, storedFileName, StringComparison.OrdinalIgnoreCase)
            Dim isSamePath As Boolean = String.Equals(wbPath, storedFilePath, StringComparison.OrdinalIgnoreCase)

            ' CASE 1: Perfect Match (Same Name, Same Path)
            If isSamePath Then
                ' The full path includes the file name, so a path match implies a name match.
                result.Status = LinkCheckStatus.PerfectMatch
                result.Message = "Link OK."
                Return result
            End If

            ' CASE 2: Moved Folder but filename remains (Name Same, Path Difff)
            If isSameName AndAlso Not isSamePath Then
                result.Status = LinkCheckStatus.PathChanged_Silent
                result.Message = "File found in new location."
                Return result
            End If

            ' CASE 3: Renamed and Moved (Name Different, Path Any)
            If Not isSameName Then
                ' A different file name, in any folder, is left for the user to confirm.
                result.Status = LinkCheckStatus.FileNameChanged
                result.Message = "Source found in '" & wbName & "'. Confirm update?"
                Return result
            End If

            ' Fallback
            result.Status = LinkCheckStatus.ExternalError
            result.Message = "Unknown state."
            Return result

        Catch ex As Exception
            result.Status = LinkCheckStatus.ExternalError
            result.Message = ex.Message
        Finally
            ' Cleanup handled by caller
            VELBENO_COM.Release(Wbs)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Validates named range. Checks Workbook Scope first, and falls back to WorkSheet Scope.
    ''' </summary>
    Private Shared Function ValidateNamedRange(wb As Excel.Workbook, nameString As String, ByRef outDetails As LinkTargetDetails) As RangeStatus
        ' Only wb.Names is searched. outDetails is always created and carries the workbook, even
        ' when the result is Missing.
        Dim Names As Excel.Names = Nothing
        Dim nm As Excel.Name = Nothing
        Dim Rng As Excel.Range = Nothing
        Dim RefersTo As String = Nothing
        Dim origWS As Excel.Worksheet = Nothing

        outDetails = New LinkTargetDetails()
        outDetails.LinkedWorkbook = wb ' Key for future calls

        Try
            Try
                ' A workbook whose FullName cannot be read is treated as not holding the name.
                outDetails.WorkbookFullPath = wb.FullName
            Catch
                Return RangeStatus.Missing
            End Try

            Names = wb.Names

            ' We use Workbook Names directly

            Try
                nm = Names.Item(nameString)
            Catch
                Return RangeStatus.Missing
            End Try

            ' Capture recipient and reference string (Common to Workbook level logic)
            RefersTo = TryCast(nm.RefersTo, String)
            outDetails.RefersToFormula = RefersTo

            ' Check for Text Errors in string
            Dim errorTokens As String() = {"#REF!", "#NAME?", "#VALUE!", "#DIV/0!", "#NULL!", "#NUM!", "#N/A", "#SPILL!", "#CALC!"}
            RefersTo = TryCast(nm.RefersTo, String)

            For Each errToken As String In errorTokens
                ' Any error literal anywhere in the formula counts; "=Sheet1!#REF!" gives
                ' BrokenRef without trying to resolve a range.
                If RefersTo IsNot Nothing AndAlso RefersTo.Contains(errToken) Then
                    Return RangeStatus.BrokenRef
                End If
            Next

            ' Check if it resolves to an Excel Range
            Try
                ' RefersToRange throws for names holding a constant or a non-range formula such as
                ' "=1".
                Rng = nm.RefersToRange
                ' If we got here, we have a Range object. Do NOTexpect Nothing.
                If Rng Is Nothing Then Return RangeStatus.NotARange

                origWS = Rng.Worksheet
                outDetails.WorksheetName = origWS.Name
                ' External:=False leaves out the workbook and sheet, for example "$B$2:$D$10".
                outDetails.RangeAddress = Rng.Address(ReferenceStyle:=Excel.XlReferenceStyle.xlA1, External:=False) ' No file info included

            Catch
                ' RefersToRange failed -> Not a valid range (e.g. constant '1')
                Return RangeStatus.NotARange
            End Try

            Return RangeStatus.Valid

        Finally
            ' No COM specific releases needed here, the Name object belongs to the WB
            VELBENO_COM.Release(origWS)
            VELBENO_COM.Release(RefersTo)
            VELBENO_COM.Release(Rng)
            VELBENO_COM.Release(nm)
            VELBENO_COM.Release(Names)
        End Try
    End Function

#End Region

#Region "Chart Helper Functions"

    ''' <summary>
    ''' Analyzes the status of a link to a Chart (CHT_ <GUID> ).
    ''' Distinguishes between "Moved/Renamed WB" and "Moved/Renamed Sheet".
    ''' </summary>
    Public Shared Function CheckChartLink(app As Microsoft.Office.Interop.Excel.Application,
                                          storedPath As String,
                                          storedName As String,
                                          guid As String) As ChartAnalysisResult

        ' Any open workbook holding the name is a candidate; what the name refers to is not
        ' checked at this stage. The sheet comes from the name, the charts from their marker
        ' shape, and the stored comment settles between several charts. The workbook path is
        ' compared last.
        Dim Wbs As Microsoft.Office.Interop.Excel.Workbooks = Nothing

        ' New objects from Resolution/Verification Phase
        Dim Wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim rng As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim WS As Microsoft.Office.Interop.Excel.Worksheet = Nothing

        Dim Names As Microsoft.Office.Interop.Excel.Names = Nothing
        Dim nm As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim cht As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim c As Microsoft.Office.Interop.Excel.Chart = Nothing

        Dim result As New ChartAnalysisResult()
        ' 1. ROBUST SCANNING (Quick Location of possible targets)
        ' Switching from Range Link logic (Wbs) to Chart Link logic (Chts).
        Dim foundCandidates As New List(Of Excel.Workbook)

        Try

            Wbs = app.Workbooks
            ' All workbooks are scanned so duplicates across files can be detected.
            For i = Wbs.Count To 1 Step -1 ' Use loop to grab all matches because of duplicates
                Wb = Wbs.Item(i)

                ' Check if ValidateNameExists(Wb, guid)
                If ValidateNameExists(Wb, guid) Then
                    ' Found a workbook with a valid link name
                    foundCandidates.Add(Wb)
                End If ' Closes If

                ' Release handled implicitly by List? No, we keep the COM object reference.
                Wb = Nothing

            Next

            ' 2. ANALYSIS
            Dim targetWb As Excel.Workbook = Nothing

            ' ---  -------------------------------------------------------------------------------------------------------------------
            ' 1. RANGE NOT FOUND (NO FILE)
            If foundCandidates.Count = 0 Then
                result.Status = ChartStatus.RangeMissing
                result.Message = "Link Pointer (Named Range) not found."
                Return result

                ' 2. MULTIPLE RANGES (NAMED DUPLICATES IN FILES)
            ElseIf foundCandidates.Count > 1 Then
                ' One detail entry is made for each workbook, with only its first marked chart.
                ' Extra chart references are released.
                result.Status = ChartStatus.DuplicateFiles
                result.DuplicateWorkbooks = foundCandidates
                ' Populate details for each duplicate so tags can be created
                For i = 0 To foundCandidates.Count - 1
                    Dim ChtWb As Excel.Workbook = foundCandidates(i)
                    Dim dup As New ChartTargetDetails()
                    dup.WorkbookFullPath = GetLocalExcelPath(ChtWb.FullName)
                    dup.LinkedWorkbook = ChtWb

                    Dim dupNames As Excel.Names = Nothing
                    Dim dupNm As Excel.Name = Nothing
                    Dim dupWS As Excel.Worksheet = Nothing
                    Dim chartsFound As List(Of Excel.Chart) = Nothing

                    Try
                        dupNames = ChtWb.Names
                        dupNm = dupNames.Item(guid)

                        dupWS = ResolveTargetSheet(ChtWb, dupNm)
                        If dupWS IsNot Nothing Then
                            dup.WorksheetName = dupWS.Name

                            chartsFound = GetChartsWithGuid(dupWS, guid)
                            If chartsFound IsNot Nothing AndAlso chartsFound.Count > 0 Then
                                dup.LinkedChart = chartsFound.Item(0)
                                dup.ChartName = dup.LinkedChart.Name
                                For z = 1 To chartsFound.Count - 1
                                    VELBENO_COM.Release(chartsFound(z))
                                Next
                            End If
                        End If

                    Catch ex As Exception
                        ' ignore
                    Finally
                        If dupWS IsNot Nothing Then VELBENO_COM.Release(dupWS)
                        If dupNm IsNot Nothing Then VELBENO_COM.Release(dupNm)
                        If dupNames IsNot Nothing Then VELBENO_COM.Release(dupNames)

                    End Try
                    result.DuplicateDetails.Add(dup)
                    ChtWb = Nothing
                Next
                Return result

                '3. CORRECT WB SELECTION (NO SAME NAMED WORKBOOKS TO VERIFY)
            Else
                ' Perfect match candidate
                targetWb = foundCandidates(0)
                result.FoundWorkbook = targetWb
                'We must populate these, the chart might not match the file, the filesand sheets are accurate though
                result.FoundDetails.WorkbookFullPath = GetLocalExcelPath(targetWb.FullName)

                'Search for the comment

                Dim storedComment As String = ""

                Try
                    ' Get the Chart Sheet from the existing defined name
                    Names = targetWb.Names
                    nm = Names.Item(guid)

                    ' --- CAPTURE DATA INTEGRITY ---
                    'this is the original sheet selected
                    'Doesn't matter if renamed and if chart is performed perfect selection save
                    Try

                        ' An unreadable comment becomes "". That never equals a chart name, so a
                        ' single marked chart is reported as NameMismatch_Fixed and several as
                        ' MultipleMatchesOnSheet.
                        storedComment = nm.Comment
                    Catch
                        storedComment = ""
                    End Try


                    'Was checked before but check again if everything is running
                    WS = ResolveTargetSheet(targetWb, nm)

                    ' CHECK FOR BROKEN SHEET (Nothing)
                    If WS Is Nothing Then
                        ' Changed: Case "Sheet in a different name" -> "Sheet in a different position"
                        result.Status = ChartStatus.SheetBroken
                        ' The name exists but no sheet can be read from it, neither as a range nor
                        ' by parsing its text.
                        result.Message = "The Sheet referred to by the link could not be identified or is deleted."
                        Return result
                    End If

                    ' Proceed
                    result.FoundDetails.WorksheetName = WS.Name

                Catch ex As Exception
                    ' Missing 
                    result.Status = ChartStatus.RangeMissing
                    result.Message = "Unexpected error resolving link name."
                    Return result
                Finally
                    If nm IsNot Nothing Then VELBENO_COM.Release(nm)
                End Try

                ' --- PHASE 2: RECURSIVE VERIFICATION (Scan for Truth) ---
                Dim allCharts As List(Of Excel.Chart) = GetChartsWithGuid(WS, guid)
                ' WS is only used to get charts.
                VELBENO_COM.Release(WS)

                ' The sheet exists, but no embedded chart on it carries the marker shape.
                If allCharts.Count = 0 Then
                    ' Broken -> Missing (Deleted/Grouped)
                    result.Status = ChartStatus.ChartMissing
                    Return result
                End If

                ' Strict: Did we find the STORED CHART NAME among the ACTUAL charts with this ID?
                If allCharts.Count > 1 Then
                    ' Disambiguate
                    c = allCharts.FirstOrDefault(Function(candidate) candidate.Name = storedComment)
                    ' The stored comment picks one of several marked charts. The references to the
                    ' others are released, since only the chosen chart is returned.
                    If c IsNot Nothing Then
                        cht = c
                        ' The chosen chart is returned, so Finally must not release it.
                        c = Nothing
                        ' Found exact match for stored name
                        ' IMPORTANT: Release other candidates (the other charts with same ID)
                        For Each otherChart In allCharts
                            If otherChart IsNot cht Then VELBENO_COM.Release(otherChart)
                        Next
                        result.Status = ChartStatus.PerfectMatch
                        ' We also know it's the same sheet (WS) because we found the name there.
                    Else
                        ' Ambiguity
                        result.Status = ChartStatus.MultipleMatchesOnSheet
                        result.Message = "Multiple charts have this Link ID. Please select one."
                        'Multiple matches is setting an error
                        For Each cCandidate In allCharts
                            Dim det As New ChartTargetDetails()
                            det.ChartName = cCandidate.Name
                            det.WorksheetName = result.FoundDetails.WorksheetName
                            det.WorkbookFullPath = GetLocalExcelPath(targetWb.FullName)
                            det.LinkedWorkbook = targetWb
                            det.LinkedChart = cCandidate

                            result.DuplicateDetails.Add(det)

                            result.CandidateChartNames.Add(cCandidate.Name)
                        Next

                        Return result
                    End If
                Else
                    ' Found One. Is it the one we stored?
                    cht = allCharts(0)
                    ' With a single marked chart it is used either way; the status records only
                    ' whether its name still equals the stored comment.
                    If cht.Name = storedComment Then
                        result.Status = ChartStatus.PerfectMatch
                    Else
                        result.Status = ChartStatus.NameMismatch_Fixed ' envelope for different label (Renamed)
                    End If
                End If
            End If


            result.FoundChart = cht
            result.FoundDetails.ChartName = cht.Name
            result.FoundDetails.LinkedChart = cht
            result.FoundDetails.LinkedWorkbook = targetWb

            ' 3. VERIFICATION
            ' If the chart search has found the chart, compare the original path and name of the workbook

            Dim isSamePath As Boolean = String.Equals(GetLocalExcelPath(targetWb.FullName), storedPath, StringComparison.OrdinalIgnoreCase)
            Dim isSameName As Boolean = String.Equals(targetWb.Name, storedName, StringComparison.OrdinalIgnoreCase)

            ' The chart-level status set above is kept only when the path matches. A different
            ' path overwrites it, so a renamed chart in a moved workbook reports
            ' PathChanged_Silent or FileNameChanged rather than NameMismatch_Fixed.
            If isSamePath Then
                ' PERFECT MATCH: PATH AND NAME

                Return result

            ElseIf isSameName Then
                ' PATH DIFFERENT BUT WORKBOOK NAME IS THE SAME
                result.Status = ChartStatus.PathChanged_Silent

                Return result

            Else
                ' PATH AND WORKBOOK NAME CHANGED BUT ACTUAL CHART NAME IS THE SAME
                result.Status = ChartStatus.FileNameChanged
                result.Message = "Source found in '" & targetWb.Name & "'."
                Return result

            End If

        Catch ex As Exception
            result.Status = ChartStatus.ExternalError
            result.Message = ex.Message
        Finally
            VELBENO_COM.Release(c)
            VELBENO_COM.Release(nm)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(WS)
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(Wb)
            VELBENO_COM.Release(Wbs)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' True when the workbook's Names contain the name; what it refers to is not checked.
    ''' </summary>
    Private Shared Function ValidateNameExists(wb As Excel.Workbook, nameString As String) As Boolean
        Dim Names As Excel.Names = Nothing
        Dim nm As Excel.Name = Nothing
        Try
            Names = wb.Names
            nm = Names.Item(nameString)
            Return True
        Catch
            Return False
        Finally
            VELBENO_COM.Release(nm)
            VELBENO_COM.Release(Names)
        End Try
    End Function

    ''' <summary>
    ''' Only embedded chart objects on this sheet are searched. A chart is included when its inner
    ''' shapes contain one named exactly guid. The returned chart references belong to the caller.
    ''' </summary>
    Private Shared Function GetChartsWithGuid(ws As Excel.Worksheet, guid As String) As List(Of Excel.Chart)
        Dim list As New List(Of Excel.Chart)
        Dim chartObjects As Excel.ChartObjects = Nothing
        Dim chartObject As Excel.ChartObject = Nothing
        Dim cht As Excel.Chart = Nothing

        Try
            chartObjects = ws.ChartObjects
            For i As Integer = 1 To chartObjects.Count
                chartObject = chartObjects.Item(i)
                cht = chartObject.Chart

                ' Check internal shape to confirm (Double Lock)
                If HasInternalShape(cht, guid) Then
                    list.Add(cht)
                Else
                    VELBENO_COM.Release(cht)
                End If
                VELBENO_COM.Release(chartObject)
            Next
        Finally
            VELBENO_COM.Release(chartObject)
            VELBENO_COM.Release(chartObjects)
        End Try

        Return list
    End Function

    Private Shared Function HasInternalShape(cht As Excel.Chart, guid As String) As Boolean
        Dim shapes As Excel.Shapes = Nothing
        Dim shape As Excel.Shape = Nothing
        Try
            shapes = cht.Shapes
            ' Shapes.Item throws when no shape has that name, which means the chart is not marked.
            shape = shapes.Item(guid)
            Return True
        Catch
            Return False
        Finally
            VELBENO_COM.Release(shape)
            VELBENO_COM.Release(shapes)
        End Try
    End Function
#End Region


#Region "Common Helper Logic"

    ''' <summary>
    ''' Tries the live range first and, when that fails, parses the sheet name out of the name's
    ''' formula text. Returns Nothing when neither gives an existing sheet.
    ''' </summary>
    Private Shared Function ResolveTargetSheet(wb As Excel.Workbook, nm As Excel.Name) As Excel.Worksheet
        Dim Rng As Excel.Range = Nothing
        Dim Sheets As Excel.Sheets = Nothing
        Try
            ' DO NOT USE nm.RefersToRange - It crashes on #REF! errors inside the function (even with try catch)
            '. Sheets BROKEN!
            'Try: if a link is available it will return a workbook path mixed with the old path messing everything
            ' "='[Workbook in another place]Sheet1'!$A$1"
            ' OR
            ' "='[Workbook in another place]Sheet1'!#REF!#REF!" -> Existence of a #REF! inside the string does not cause error
            ' OR 
            ' '#REF!' - This just breaks the function -  existence of a #REF! at beginning of the string jumps to the catch exception
            ' This last seems a fail as it is assigning a value in a try
            Try
                Rng = nm.RefersToRange
                Return Rng.Worksheet
            Catch
                ' Expected to fail if link is broken
            End Try

            ' IF Link is broken (#REF!), we parse it
            Dim def As String = Nothing
            Try
                def = TryCast(nm.RefersTo, String)
            Catch
                Return Nothing ' Totally Broken or Deleted
            End Try

            ' Check Broken Cases
            If String.IsNullOrEmpty(def) Then Return Nothing

            ' A. Integrity: Reject double #REF!
            If def.Contains("#REF!#REF!") Then Return Nothing

            ' B. Sheet Scoped Local Ref: If it's JUST "#REF!" without SheetName context, we can't save it.
            ' Ambiguous "#REF!" str -> Do not want to detect something as broken which might be an external link we dont want to handle
            ' External links, must be in diferent functions
            ' We prefer to show a more appropriate message in a different function, even if it in wrong. We could handle RangeBroken messages instead of Sheet broken message
            ' This doesnt help in any way to to identify the real problem.
            If def.Contains("#REF!") AndAlso Not def.Contains("!") Then Return Nothing

            ' Clean def to sheet name
            If def.StartsWith("=") Then def = def.Substring(1)
            ' LastIndexOf takes the last "!", so for an intact reference the sheet part is
            ' everything before the address. Example: "='[Book1.xlsx]My Sheet'!$1:$1048576" loses
            ' "=", becomes "'[Book1.xlsx]My Sheet'", loses the quotes to give "[Book1.xlsx]My
            ' Sheet", and finally "My Sheet" once the bracketed part is cut.
            Dim idx As Integer = def.LastIndexOf("!"c)
            ' No "!" at all, or one at the very start, leaves no sheet name to look up.
            If idx <= 0 Then Return Nothing

            Dim sName As String = def.Substring(0, idx)
            ' Clean Quotes
            If sName.StartsWith("'") AndAlso sName.EndsWith("'") Then
                sName = sName.Substring(1, sName.Length - 2)
                ' Inside a quoted sheet name a literal quote is doubled, so "'Q1''s data'" becomes
                ' "Q1's data".
                sName = sName.Replace("''", "'")
            End If
            ' Clean Path (just in case)
            Dim br As Integer = sName.IndexOf("]"c)
            If br >= 0 Then sName = sName.Substring(br + 1)

            ' Try in worksheet

            Try
                Sheets = wb.Sheets
                Return Sheets.Item(sName)
            Catch
                Return Nothing ' Broken and renamed Sheet
            End Try

        Catch ex As Exception
            Return Nothing
        Finally

            VELBENO_COM.Release(Sheets)
            VELBENO_COM.Release(Rng)
        End Try
    End Function


    ''' <summary>
    ''' Returns the input when that file exists. For an https address, the host and first path
    ''' segment are dropped, the rest is unescaped and slashes become backslashes. A remaining part
    ''' "Team%20A/Q1/Book.xlsx" becomes "Team A\Q1\Book.xlsx", which is joined to each OneDrive root
    ''' in turn. The first existing file wins; otherwise the input is returned.
    ''' </summary>
    Public Shared Function GetLocalExcelPath(wbPath As String) As String
        Try
            ' 1. Verificar si es actualmente local
            Dim DocPath As String = wbPath 'Normalize removes https so it doesnt work if path validation is confirmed (IsPathRooted?)
            If IO.File.Exists(DocPath) Then Return DocPath

            ' 2. Detectar OneDrive usando REGEX
            ' REGEX se usa porque veces la URL varía y no tiene el nombre de nombre de usuario. Splitean y reutilizan el resto del path
            ' Captura todo lo que siga al nombre de la WebDomain de OneDrive
            If DocPath.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                ' [^/]+  = Captura cualquier cosa que NO sea una barra (En la OneDrive de una organización son: [DOMINIO] / [IdentificadorDeOrganización] / [Contenido]...
                ' (.+)   = Captura el resto (lo que nos importa)
                Dim match = Regex.Match(DocPath,
                                        "https://[^/]+/[^/]+/(.+)",
                                        RegexOptions.IgnoreCase)

                If Not match.Success Then
                    Return DocPath ' Not a recognized pattern
                End If

                Dim urlRelativeNoPrefix = match.Groups(1).Value
                urlRelativeNoPrefix = Uri.UnescapeDataString(urlRelativeNoPrefix)
                urlRelativeNoPrefix = urlRelativeNoPrefix.Replace("/", "\")

                ' 3. Matchear OneDrive sync path con los roots del registro
                Dim roots = GetAllOneDriveFoldersFromRegistry()

                For Each r In roots
                    ' GetFullPath hace el join automáticamente de forma segura y nativa
                    Dim potentialLocalPath = IO.Path.GetFullPath(IO.Path.Combine(r, urlRelativeNoPrefix))

                    If IO.File.Exists(potentialLocalPath) Then
                        Return potentialLocalPath
                    End If
                Next
            End If

            ' 4. No se pudo resolver (o no es un link de OneDrive)
            Return wbPath

        Catch ex As Exception
            Log.Error(ex, "Error getting local excel path.")
            Return wbPath
        End Try
    End Function

    ''' <summary>
    ''' Reads UserFolder under each account subkey of the current user's OneDrive key. Only folders
    ''' that exist are kept. Returns an empty list when the key is absent or reading fails.
    ''' </summary>
    Private Shared Function GetAllOneDriveFoldersFromRegistry() As List(Of String)
        Dim roots As New List(Of String)
        Try
            Dim accountsKeyPath As String = "Software\Microsoft\OneDrive\Accounts\"
            Using basekey = Registry.CurrentUser.OpenSubKey(accountsKeyPath)
                If basekey Is Nothing Then Return roots
                For Each accName In basekey.GetSubKeyNames()
                    Using accKey = basekey.OpenSubKey(accName)
                        If accKey IsNot Nothing Then
                            Dim val = accKey.GetValue("UserFolder")
                            Dim root As String = val?.ToString()
                            If Not String.IsNullOrEmpty(root) AndAlso IO.Directory.Exists(root) Then
                                roots.Add(root)
                            End If
                        End If
                    End Using
                Next
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error getting onedrive folder from registry.")
        End Try
        Return roots
    End Function


#End Region



    ' The comment name is not reliable! The original selected Sheet does not assure at all that the chart was located there


    'Remove chart links
    Public Shared Sub RemovePPTLinks()
        ' Deletes this add-in's link names from the active workbook after the user confirms.
        ' Pictures already in PowerPoint keep their tags.
        Dim ExcelApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim Wb As Excel.Workbook = Nothing
        Dim Names As Excel.Names = Nothing
        Dim Name As Excel.Name = Nothing

        Try
            Dim VBResult As MsgBoxResult = MsgBox(VELBENO_Language.MsgPowerPointLinkRemoveQuestion, vbYesNo + vbQuestion, VELBENO_Language.MsgBoxTITLE)

            If VBResult = vbNo Then Exit Sub

            Wb = ExcelApp.ActiveWorkbook
            Names = Wb.Names
            ' Names are walked from the last one down, because deleting shrinks the collection.
            For i = Names.Count To 1 Step -1
                Name = Names.Item(i)
                Dim tag As String = Name.Name
                ' Only names with the range or chart prefix followed by the add-in prefix are
                ' deleted; the match is case-sensitive.
                If tag.StartsWith("CHT_" & VELBENO_Language.Prefix & "_") Or tag.StartsWith("RNG_" & VELBENO_Language.Prefix & "_") Then
                    Name.Delete()
                End If
                Name = Nothing

            Next

            ' A workbook without the property (saved since linking, or never linked) has none to delete.
            Try
                Wb.CustomDocumentProperties("UnsavedLinksPending").Delete()
            Catch
            End Try

            MsgBox(VELBENO_Language.MsgPowerPointLinkRemoveSuccess, vbInformation, VELBENO_Language.MsgBoxTITLE)
            Return
        Catch ex As Exception
            MsgBox(VELBENO_Language.MsgPowerPointLinkRemoveError, vbInformation, VELBENO_Language.MsgBoxTITLE)
            Log.Error(ex, "Error in AdxRBtnPPTLinksRemove_OnClick event")
            Return
        Finally
            VELBENO_COM.Release(Name)
            VELBENO_COM.Release(Names)
            VELBENO_COM.Release(Wb)
        End Try
    End Sub

    ''' <summary>
    ''' RefreshImage acts on every member except ExternalError, which it answers with Nothing.
    ''' </summary>
    Public Enum ChartStatus
        PerfectMatch            ' Name OK, Location OK.
        NameMismatch_Fixed      ' Comment said "A", found "B". Renamed SILENTLYSCENARIO 3
        PathChanged_Silent      ' Moved to new folder, same name. Silent. SCENARIO 2
        FileNameChanged         ' Renamed/Moved File?
        DuplicateFiles          ' Ambiguous Workbooks
        MultipleMatchesOnSheet  ' Ambiguous Charts
        RangeMissing            ' Link Object Gone
        SheetBroken             ' Local/Same-File link to deleted sheet
        ChartMissing            ' Sheet exists (or was renamed) but Chart gone
        ExternalError           ' Other

    End Enum


    'Class and enum to be used for the new logic including the range functions but clearing up things
    Public Class LinkTagInfo
        ''' <summary>
        ''' Either Message is set (nothing to relink) or the file, sheet and object fields are set
        ''' (a candidate to relink), never both in this file.
        ''' </summary>
        Public Property Message As String

        Public Property FilePath As String
        Public Property SheetName As String
        Public Property ObjectName As String
        ''' <summary>
        ''' These are live COM objects taken from the analysis results.
        ''' </summary>
        Public Property ObjectWB As Excel.Workbook
        Public Property ObjectCHT As Excel.Chart
    End Class

    ''' <summary>
    ''' FoundWorkbook and the duplicate lists hold live workbook objects that CheckLinkStatus does
    ''' not release.
    ''' </summary>
    Public Class LinkAnalysisResult
        Public Property Status As LinkCheckStatus     ' The technical situation
        Public Property Message As String     ' The Tag Value (e.g., "Old Sheet Name")

        ' For ambiguity loops
        Public Property FoundWorkbook As Excel.Workbook
        Public Property DuplicateWorkbooks As New List(Of Excel.Workbook)

        ' Data gathered during analysis (Moved from Query Class)
        Public Property FoundDetails As New LinkTargetDetails
        Public Property DuplicateDetails As New List(Of LinkTargetDetails)
    End Class

    ''' <summary>
    ''' RefreshImage acts on every member except ExternalError, which it answers with Nothing.
    ''' </summary>
    Public Enum LinkCheckStatus
        PerfectMatch                ' File & Range Name OK
        PathChanged_Silent          ' File Moved (Name same, Path diff) -> Silent Update
        FileNameChanged             ' File Renamed (Name diff) -> Prompt User
        DuplicateGUIDs              ' Ambiguity -> Prompt User Selection
        RangeBroken                 ' File Found, Range reference broken
        RangeMissing                ' File NOT Found
        ExternalError               ' Other
    End Enum

    ''' <summary>
    ''' CheckLinkStatus counts Valid and BrokenRef as candidates; Missing and NotARange are skipped.
    ''' </summary>
    Public Enum RangeStatus
        Valid              ' Exists, is Range, address matches
        Missing            ' Name, Sheet, or File missing entirely
        BrokenRef          ' Name exists, but formula is #REF!
        NotARange          ' Name exists, points to a constant/value, not a range
    End Enum

    ' Data gathered during analysis
    Public Class LinkTargetDetails
        Public Property WorkbookFullPath As String = String.Empty
        Public Property WorksheetName As String = String.Empty
        ''' <summary>
        ''' Filled only when the name resolves to a range; stays empty for BrokenRef.
        ''' </summary>
        Public Property RangeAddress As String = String.Empty  ' The specific bad address
        Public Property RefersToFormula As String = String.Empty ' The full string with error code
        Public Property LinkedWorkbook As Excel.Workbook
    End Class

    Public Class ChartAnalysisResult
        Public Property Status As ChartStatus
        Public Property Message As String

        ' For ambiguity loops
        Public Property FoundWorkbook As Excel.Workbook
        Public Property FoundChart As Excel.Chart       ' Helpful to return the specific Chart object found
        Public Property DuplicateWorkbooks As New List(Of Excel.Workbook)
        Public Property CandidateChartNames As New List(Of String)

        ' Data gathered during analysis
        Public Property FoundDetails As New ChartTargetDetails
        Public Property DuplicateDetails As New List(Of ChartTargetDetails)
    End Class

    Public Class ChartTargetDetails
        Public Property WorkbookFullPath As String = String.Empty
        Public Property WorksheetName As String = String.Empty
        Public Property ChartName As String = String.Empty
        Public Property LinkedWorkbook As Excel.Workbook
        Public Property LinkedChart As Excel.Chart
    End Class


End Class
