' Lists the shapes in the active presentation whose "Verification" tag equals
' VELBENO_Language.TagName, and lets the user refresh them, pick a replacement link, change their
' source file or remove their link tags. Each row in LvItems carries a key "shapeId_slideNumber"
' in sub-item 1 and the slide number in sub-item 2, and every handler parses these back to find
' the shape again. A refresh or swap replaces a shape, so GetShapeIDs snapshots the slide's IDs
' into originalShapeIDs beforehand and GetNewlyAddedShape diffs against it afterwards to find the
' replacement. Outcomes that need attention leave a List(Of LinkTagInfo) in the row's Tag. A row
' click turns that list into candidates in lvRefresh, and BtnSwapLink_Click applies the chosen one
' and then offers BulkFilePathUpdate. COM references are handed to VELBENO_COM.Release in Finally
' blocks, and ReleaseListViewResources frees the workbook and chart references held in row Tags.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports NLog
Imports ObroVik.PP
Imports Microsoft.Office.Interop

Partial Public Class TaskPanePptManagerRefresh
    Inherits ADXPowerPointTaskPane

    ' Initialize logger
    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    ' Variables
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics) ' Get Windows DPI 
    ''' <summary>
    ''' Shape IDs of one slide, captured by GetShapeIDs immediately before a refresh or swap and
    ''' read back by GetNewlyAddedShape; it describes a single slide, so the snapshot and the later
    ''' search must use the same slide, and it must be set before GetNewlyAddedShape runs or
    ''' Contains fails on Nothing.
    ''' </summary>
    Private originalShapeIDs As List(Of Integer)

#Region "Form and control initializarion"
    ''' <summary>
    ''' The base size of 515 by 650 is set first so that DPI scaling below starts from a known size
    ''' rather than from the designer size.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Size = New Size(515, 650)
        ' The checkbox is shifted before the general DPI pass so its offset is derived from the
        ' unscaled layout.
        CheckPosition(CboxSelectAll) ' Anchor controls correctly
        VELBENO_DPI.LoopDPIThroughControls(Me) ' Resize the settings form according to the selected DPI
        ' Only the width is scaled by the DPI factor and the height stays at 650; for example, a
        ' factor of 1.25 turns 515 into 643.75, which the Integer Size constructor rounds to 644.
        Me.Size = New Size(Me.Width * DPI, Me.Height)

        'Associate listview icons
        Me.LvItems.SmallImageList = ImageListIcons

    End Sub

#End Region

#Region "Position controls"
    ' Position a control based on the DPI
    Private Sub CheckPosition(check As CheckBox)
        ' Reset the start position of the cells
        Dim increasing As Double = (1 - DPI) * 10
        ' With DPI 1.25, increasing is (1 - 1.25) * 10 = -2.5, so the box moves right by about 2.5
        ' pixels and down by about 1.25 after rounding to whole pixels; at DPI 1 it does not move,
        ' and below 1 it moves left and up.
        check.Left = check.Left - increasing
        check.Top = check.Top - (increasing / 2)
    End Sub
#End Region

#Region "Taskpane events"
    ''' <summary>
    ''' Guard for lvRefresh_ItemChecked: while it is True, the Checked changes the handler makes
    ''' itself are not treated as user choices, so the handler does not re-enter its own loop.
    ''' </summary>
    Private _isAutomatedChange As Boolean = False
    ''' <summary>
    ''' Rebuilds LvItems from scratch each time the pane is about to show, by walking every shape on
    ''' every slide and keeping those whose Verification tag matches the add-in tag name. If the
    ''' shared visibility flag is False, the pane stays hidden and no scan is done. Any exception is
    ''' only logged, so a partial list may be left showing.
    ''' </summary>
    Private Sub TaskPanePptManagerRefresh_ADXBeforeTaskPaneShow(sender As Object, e As ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Dim xlApp As Microsoft.Office.Interop.PowerPoint.Application = PelreZo.AddinModule.CurrentInstance.PowerPointApp
        Dim pptDocument As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
        Dim pptPresentation As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
        Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
        Dim pptSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
        Dim shapeRng As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
        Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim shpTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing

        Try

            ' Set the visibility of the task pane based on the control tag
            Me.Visible = VELBENO_Language.TaskPaneVisibilityPPT

            ' Everything below runs only when the shared flag allowed the pane to show; when it is
            ' False, the old rows and panels are left untouched.
            If Me.Visible = True Then

                ' Get the active presentation reference
                pptDocument = xlApp.ActiveWindow
                pptPresentation = pptDocument.Presentation
                slides = pptPresentation.Slides

                ' Old rows are removed without releasing their Tag lists here;
                ' ReleaseListViewResources is called on hide and at the start of a refresh, which
                ' is where those references are freed.
                LvItems.Items.Clear()

                ' PowerPoint collections are 1-based, so the loops run from 1 to Count inclusive.
                For i As Integer = 1 To slides.Count 'Loop through each slide
                    pptSlide = slides(i)
                    slideShapes = pptSlide.Shapes

                    For j As Integer = 1 To slideShapes.Count 'Loop through the shapes on each slide
                        shp = slideShapes(j)
                        shpTags = shp.Tags
                        ' Tags are looked up by name, so a shape with no Verification tag, or with
                        ' one from another tag name, is skipped and never listed.
                        If shpTags("Verification") = VELBENO_Language.TagName Then 'Check if the shape is linked to Excel Buddy with the correct name
                            Dim lvitem As New ListViewItem("")
                            ' Shape IDs are unique only within a slide, so the slide number is
                            ' appended to form the row key; for example, shape 12 on slide 3
                            ' becomes "12_3", and later handlers split at the underscore to get 12
                            ' back. The resulting column order is: 0 status text, 1 key, 2 slide
                            ' number, 3 shape name, 4 location, 5 user, 6 last update, and every
                            ' other handler reads and writes sub-items by these positions.
                            lvitem.SubItems.Add(shp.Id.ToString & "_" & pptSlide.SlideNumber.ToString)
                            lvitem.SubItems.Add(CStr(pptSlide.SlideNumber))
                            lvitem.SubItems.Add(shp.Name)
                            lvitem.SubItems.Add(shpTags("LOCATION"))
                            lvitem.SubItems.Add(shpTags("USER"))
                            lvitem.SubItems.Add(shpTags("LAST UPDATE"))
                            LvItems.Items.Add(lvitem)
                            lvitem = Nothing
                        End If
                        ' Each shape and its tags are released inside the loop so references do
                        ' not pile up across a large presentation; the Finally block then deals
                        ' with the variables still set after the loops.
                        VELBENO_COM.Release(shpTags)
                        VELBENO_COM.Release(shp)
                    Next j
                    VELBENO_COM.Release(slideShapes)
                    VELBENO_COM.Release(pptSlide)
                Next i

                'Reset the form
                CboxSelectAll.Checked = False
                TxtSourceDetails.Clear()
                lvRefresh.Items.Clear()
                PanelLinkMulti.Visible = False
                txtLinkFilepath.Text = ""
                lblLinkSheetname.Text = ""
                lblLinkRangeChart.Text = ""
                PanelErrorInfo.Visible = False
                txtErrorInfo.Text = ""

                ' Show a warning if there are no shapes satisfying the criteria
                If LvItems.Items.Count = 0 Then
                    ' With no linked shapes, the user is told, the shared flag is set to False and
                    ' the pane is hidden; Exit Sub still passes through the Finally block, so the
                    ' presentation objects are released.
                    MsgBox(VELBENO_Language.MsgPowerPointNoShapes, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    LvItems.Items.Clear()

                    ' Update taskpane visibility control
                    VELBENO_Language.TaskPaneVisibilityPPT = False
                    Me.Visible = False

                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in BeforeTaskPaneShow event in TP refresh manager")
        Finally
            '' Release objects
            VELBENO_COM.Release(shpTags)
            VELBENO_COM.Release(shp)
            VELBENO_COM.Release(slideShapes)
            VELBENO_COM.Release(shapeRng)
            VELBENO_COM.Release(pptSlide)
            VELBENO_COM.Release(slides)
            VELBENO_COM.Release(pptPresentation)
            VELBENO_COM.Release(pptDocument)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the details of the clicked row. The row comes from the hit test at the mouse position
    ''' rather than from SelectedItems, but the work is only done when some item is selected. The
    ''' matching shape is found by rebuilding each shape's key and comparing it with the row key.
    ''' That shape is then selected in the window, its tags fill TxtSourceDetails, and the row's Tag
    ''' decides whether the candidate panel or the error panel appears.
    ''' </summary>
    Private Sub LvItems_MouseClick(sender As Object, e As MouseEventArgs) Handles LvItems.MouseClick
        Dim hit As ListViewHitTestInfo = Me.LvItems.HitTest(e.Location)

        If hit.Item IsNot Nothing Then
            Dim xlApp As Microsoft.Office.Interop.PowerPoint.Application = PelreZo.AddinModule.CurrentInstance.PowerPointApp
            Dim pptDocument As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim pptPresentation As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim pptSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim shapeRng As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
            Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
            Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim shpTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing

            Try
                If Me.LvItems.SelectedItems.Count > 0 Then

                    'Reset the form
                    lvRefresh.Items.Clear()
                    PanelLinkMulti.Visible = False
                    TxtSourceDetails.Text = ""
                    txtLinkFilepath.Text = ""
                    lblLinkSheetname.Text = ""
                    lblLinkRangeChart.Text = ""
                    PanelErrorInfo.Visible = False
                    txtErrorInfo.Text = ""

                    ' Get the selected object ID
                    Dim lvItem As ListViewItem = hit.Item
                    ' Sub-item 1 holds the "shapeId_slideNumber" key written when the list was
                    ' built or after a successful refresh.
                    Dim selectedItemID As String = lvItem.SubItems(1).Text

                    ' Get the active presentation reference
                    pptDocument = xlApp.ActiveWindow
                    pptPresentation = pptDocument.Presentation
                    slides = pptPresentation.Slides

                    Dim uniqueID As String = ""
                    Dim tagDetails As String = ""

                    For i As Integer = 1 To slides.Count 'Loop through each slide
                        pptSlide = slides(i)
                        slideShapes = pptSlide.Shapes

                        ' Shapes are visited from the last index down; only the first shape whose
                        ' key and tag both match is used, because the method exits as soon as it
                        ' is handled.
                        For j As Integer = slideShapes.Count To 1 Step -1 'Loop through the shapes on each slide
                            shp = slideShapes(j)
                            shpTags = shp.Tags
                            uniqueID = shp.Id.ToString + "_" + pptSlide.SlideNumber.ToString

                            If shpTags("Verification") = VELBENO_Language.TagName AndAlso uniqueID = selectedItemID Then

                                ' Show image properties in the taskpane
                                pptSlide.Select()
                                shp.Select(MsoTriState.msoTrue)
                                ' Tags.Value reads by 1-based position, not by name, so these
                                ' lines depend on tag order; BtnChangeSource_Click writes
                                ' Verification, ID, Location, File name, Sheet, Source, User, Last
                                ' update, Origin in that order, which puts ID at 2 and Last update
                                ' at 8.
                                tagDetails = "ID: " & shpTags.Value(2) & System.Environment.NewLine &
                                      "Location: " & shpTags.Value(3) & System.Environment.NewLine &
                                      "File name: " & shpTags.Value(4) & System.Environment.NewLine &
                                      "Sheet: " & shpTags.Value(5) & System.Environment.NewLine &
                                      "Source: " & shpTags.Value(6) & System.Environment.NewLine &
                                      "User: " & shpTags.Value(7) & System.Environment.NewLine &
                                      "Last update: " & shpTags.Value(8)
                                TxtSourceDetails.Text = tagDetails
                                Dim infoList As New List(Of VELBENO_PPT.LinkTagInfo)
                                ' An empty Tag means the row's last refresh succeeded or no
                                ' refresh has run yet, so both the candidate panel and the error
                                ' panel stay hidden.
                                If lvItem.Tag Is Nothing OrElse lvItem.Tag.ToString = "" Then
                                    lvRefresh.Items.Clear()
                                    PanelLinkMulti.Visible = False
                                    txtLinkFilepath.Text = ""
                                    lblLinkSheetname.Text = ""
                                    lblLinkRangeChart.Text = ""
                                    PanelErrorInfo.Visible = False
                                    txtErrorInfo.Text = ""
                                Else
                                    ' The Tag holds the list that BtnRefresh_Click stored for a
                                    ' CHECK or ERROR outcome; the cast assumes nothing else was
                                    ' put there.
                                    infoList = CType(lvItem.Tag, List(Of VELBENO_PPT.LinkTagInfo))
                                    ' The single-record and multiple-record branches do the same
                                    ' work; in both, only the Message of the first record decides
                                    ' between showing candidates and showing an error.
                                    If infoList.Count = 1 Then
                                        'Only one link record found
                                        If infoList(0).Message = "" Then
                                            'No findings message, show the link to swap
                                            lvRefresh.Items.Clear()
                                            PanelLinkMulti.Visible = True
                                            lvRefresh.BeginUpdate()
                                            lvRefresh.Items.Clear()
                                            ' The current link is shown from tag positions 3, 5
                                            ' and 6, which are location, sheet and source in the
                                            ' order written by BtnChangeSource_Click.
                                            txtLinkFilepath.Text = shpTags.Value(3)
                                            lblLinkSheetname.Text = shpTags.Value(5)
                                            lblLinkRangeChart.Text = shpTags.Value(6)
                                            PanelErrorInfo.Visible = False
                                            txtErrorInfo.Text = ""
                                            For Each linkObject As VELBENO_PPT.LinkTagInfo In infoList
                                                ' Each candidate row shows the local form of the
                                                ' file path, then the sheet and the object name; the
                                                ' LinkTagInfo itself goes into the row's Tag, where
                                                ' BtnSwapLink_Click reads it back.
                                                Dim refreshItem As New ListViewItem(VELBENO_PPT.GetLocalExcelPath(linkObject.FilePath))
                                                refreshItem.SubItems.Add(linkObject.SheetName)
                                                refreshItem.SubItems.Add(linkObject.ObjectName)
                                                refreshItem.Tag = linkObject 'Store information
                                                lvRefresh.Items.Add(refreshItem)
                                            Next
                                            lvRefresh.EndUpdate()
                                        Else
                                            'A findings message is present, show error message
                                            lvRefresh.Items.Clear()
                                            PanelLinkMulti.Visible = False
                                            txtLinkFilepath.Text = ""
                                            lblLinkSheetname.Text = ""
                                            lblLinkRangeChart.Text = ""
                                            PanelErrorInfo.Visible = True
                                            ' Only the first record's message is shown, even when
                                            ' the list holds several records.
                                            txtErrorInfo.Text = infoList(0).Message
                                        End If
                                    Else
                                        'Multiple link record found
                                        If infoList(0).Message = "" Then
                                            'No findings message, show the links to swap
                                            lvRefresh.Items.Clear()
                                            PanelLinkMulti.Visible = True
                                            lvRefresh.BeginUpdate()
                                            lvRefresh.Items.Clear()
                                            txtLinkFilepath.Text = shpTags.Value(3)
                                            lblLinkSheetname.Text = shpTags.Value(5)
                                            lblLinkRangeChart.Text = shpTags.Value(6)
                                            PanelErrorInfo.Visible = False
                                            txtErrorInfo.Text = ""
                                            For Each linkObject As VELBENO_PPT.LinkTagInfo In infoList
                                                Dim refreshItem As New ListViewItem(VELBENO_PPT.GetLocalExcelPath(linkObject.FilePath))
                                                refreshItem.SubItems.Add(linkObject.SheetName)
                                                refreshItem.SubItems.Add(linkObject.ObjectName)
                                                refreshItem.Tag = linkObject 'Store information
                                                lvRefresh.Items.Add(refreshItem)
                                            Next
                                            lvRefresh.EndUpdate()
                                        Else
                                            'A findings message is present, show error message
                                            lvRefresh.Items.Clear()
                                            PanelLinkMulti.Visible = False
                                            txtLinkFilepath.Text = ""
                                            lblLinkSheetname.Text = ""
                                            lblLinkRangeChart.Text = ""
                                            PanelErrorInfo.Visible = True
                                            txtErrorInfo.Text = infoList(0).Message
                                        End If

                                    End If
                                End If

                                ' Leaving here still runs the Finally block, which releases the
                                ' matched shape, its tags and the presentation objects.
                                Exit Sub
                            Else
                                uniqueID = ""
                                shpTags = Nothing
                                shp = Nothing
                            End If
                        Next j

                        slideShapes = Nothing
                        pptSlide = Nothing
                    Next i

                End If

            Catch ex As Exception
                ' Any COM or cast failure during the lookup is logged only; the panels keep
                ' whatever state was set before the failure.
                Log.Error(ex, "Error in LvItems_SelectedIndexChanged event in TP refresh manager")
            Finally
                VELBENO_COM.Release(shpTags)
                VELBENO_COM.Release(shp)
                VELBENO_COM.Release(slideShapes)
                VELBENO_COM.Release(shapeRng)
                VELBENO_COM.Release(pptSlide)
                VELBENO_COM.Release(slides)
                VELBENO_COM.Release(pptPresentation)
                VELBENO_COM.Release(pptDocument)
            End Try

        End If
    End Sub

    Private Sub LvItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvItems.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' The shared flag is what BeforeTaskPaneShow reads, so setting it here lets the pane show
    ''' again the next time it opens.
    ''' </summary>
    Private Sub TaskPanePptManagerRefresh_ADXAfterTaskPaneShow(sender As Object, e As ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow

        ' Mark the task pane as visible in the control tag
        VELBENO_Language.TaskPaneVisibilityPPT = True

    End Sub

    ''' <summary>
    ''' Clears the shared flag, then releases the COM references held in row Tags before the rows
    ''' themselves are removed; clearing the rows first would drop those lists without releasing
    ''' what they reference.
    ''' </summary>
    Private Sub TaskPanePptManagerRefresh_ADXAfterTaskPaneHide(sender As Object, e As ADXAfterTaskPaneHideEventArgs) Handles Me.ADXAfterTaskPaneHide

        ' Mark the task pane as hidden in the control tag
        VELBENO_Language.TaskPaneVisibilityPPT = False

        'Release listview resources
        ReleaseListViewResources()

        'Reset the listview
        LvItems.Items.Clear()

    End Sub

#End Region

#Region "Dealing after image refresh"

    ''' <summary>
    ''' Returns the IDs of every shape on the slide, collected from the last index down. If a COM
    ''' call fails partway, the error is logged and the IDs gathered so far are returned, so the
    ''' list can be incomplete.
    ''' </summary>
    Private Function GetShapeIDs(slide As Microsoft.Office.Interop.PowerPoint.Slide) As List(Of Integer)
        Dim shapeIDs As New List(Of Integer)
        Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing

        Try

            slideShapes = slide.Shapes

            ' Loop through shapes in reverse order
            For j As Integer = slideShapes.Count To 1 Step -1
                shp = slideShapes(j)
                shapeIDs.Add(shp.Id) 'Add shape ID to list
                shp = Nothing
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in getting the shape ID's function")
        Finally
            VELBENO_COM.Release(shp)
            VELBENO_COM.Release(slideShapes)
        End Try

        ' The list is returned even after an error, so a caller cannot tell a partial snapshot
        ' from a complete one.
        Return shapeIDs
    End Function

    ''' <summary>
    ''' Finds the shape whose ID appears on the slide now but not in originalShapeIDs; for example,
    ''' a snapshot of {3, 5, 7} and current IDs {9, 7, 3} give 9. Because GetShapeIDs lists IDs from
    ''' the highest index down, the shape with the highest index wins when more than one is new. If
    ''' there is no new ID, Nothing is returned, and callers that read .Tags on the result then
    ''' throw into their own Catch blocks.
    ''' </summary>
    Private Function GetNewlyAddedShape(slide As Microsoft.Office.Interop.PowerPoint.Slide) As Microsoft.Office.Interop.PowerPoint.Shape
        Dim newShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim currentShapeIDs As List(Of Integer) = GetShapeIDs(slide)

        Try
            ' Find new shape ID
            For Each shapeID As Integer In currentShapeIDs
                ' Requires originalShapeIDs to have been set by GetShapeIDs on this same slide
                ' before the change; both callers take the snapshot immediately before refreshing.
                If Not originalShapeIDs.Contains(shapeID) Then
                    slideShapes = slide.Shapes

                    ' Loop through shapes in reverse order
                    For j As Integer = slideShapes.Count To 1 Step -1
                        shp = slideShapes(j)
                        If shp.Id = shapeID Then
                            ' The found shape is kept as the return value and not released here;
                            ' the caller owns that reference and releases it in its own Finally
                            ' block.
                            newShape = shp
                        End If
                        shp = Nothing
                    Next

                    ' The search stops after the first new ID, whether or not a shape with that ID
                    ' was actually found.
                    Exit For
                End If
            Next
        Catch ex As Exception
            Log.Error(ex, "Error in getting new added shape function")
        Finally
            VELBENO_COM.Release(shp)
            VELBENO_COM.Release(slideShapes)
        End Try

        Return newShape
    End Function


#End Region

#Region "Refresh button functions"
    ''' <summary>
    ''' Refreshes every checked row. It needs a running Excel instance and the active presentation.
    ''' For each checked row it locates the shape by slide number and ID, hands its tags to
    ''' VELBENO_PPT.RefreshImage, and maps the outcome code onto the row's text, icon and Tag. It
    ''' ends with one summary message, where errors take precedence over warnings, and warnings over
    ''' success.
    ''' </summary>
    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        Log.InfoExtended("BEG", "BtnRefresh_Click")

        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim pptApp As Microsoft.Office.Interop.PowerPoint.Application = PelreZo.AddinModule.CurrentInstance.PowerPointApp
        Dim pptDocument As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
        Dim pptPresentation As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
        Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
        Dim pptSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
        Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim shpTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing
        Dim shpAn As Microsoft.Office.Interop.PowerPoint.View = Nothing
        Dim newShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim newShapeSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
        Dim addedShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim newShapeTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing

        Try
            ' Set the cursor as Wait cursor
            Cursor.Current = Cursors.WaitCursor

            ' Reset the listview
            ReleaseListViewResources()
            lvRefresh.Items.Clear()
            PanelLinkMulti.Visible = False

            If LvItems.CheckedItems.Count = 0 Then 'Show a warning if there are no shapes selected
                MsgBox(VELBENO_Language.MsgPowerPointRefreshNoSelection, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                ' Exit Try skips the rest of the Try block but still runs Finally, which resets
                ' the cursor and releases whatever was obtained.
                Exit Try
            End If

            'Try to get the excel application reference
            Dim noExcelFound As Boolean = False

            Try
                ' Only an Excel instance that is already running is attached to; if there is none,
                ' the call throws and the user is told to start Excel.
                xlApp = CType(VELBENO_COM.GetActiveObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
            Catch ex As Exception
                MsgBox(VELBENO_Language.MsgExcelNotRunning, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                noExcelFound = True
            End Try

            If noExcelFound Then
                Exit Try
            End If

            ' Get the active presentation reference
            pptDocument = pptApp.ActiveWindow
            pptPresentation = pptDocument.Presentation
            slides = pptPresentation.Slides

            'Integer variables
            Dim slideIndex As Integer
            Dim shapeID As Integer
            Dim errorFound As Boolean = False
            Dim warningFound As Boolean = False

            'Check at least one image is selected
            Dim lvItem As ListViewItem = Nothing
            ' The checked rows are counted again by walking all items, the same condition the
            ' CheckedItems check above already tested.
            Dim selectedCount As Long = 0
            For Each lvItem In LvItems.Items
                If lvItem.Checked Then
                    selectedCount += 1
                End If
            Next
            If selectedCount = 0 Then
                MsgBox(VELBENO_Language.MsgPowerPointRefreshNoSelection, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Try
            End If

            'Loop through each selected image and perform the refresh
            For Each lvItem In LvItems.Items
                If lvItem.Checked Then

                    Dim infoList As New List(Of VELBENO_PPT.LinkTagInfo)
                    ' Sub-item 2 holds the displayed slide number, which can differ from the
                    ' collection index when numbering does not start at 1.
                    slideIndex = CType(lvItem.SubItems(2).Text, Integer)
                    ' The slide number is converted to a 1-based index by subtracting
                    ' FirstSlideNumber and adding 1; with numbering starting at 0, slide number 4
                    ' becomes index 5, and with the default start of 1 the two are equal.
                    pptSlide = slides(slideIndex - pptPresentation.PageSetup.FirstSlideNumber + 1)
                    slideShapes = pptSlide.Shapes
                    ' The key is split at the underscore to recover the shape ID; for example,
                    ' "12_3" yields 12. A key without an underscore gives -1 here, and Substring
                    ' then throws into the outer Catch.
                    Dim UNDERSCRORE As Integer = lvItem.SubItems(1).Text.IndexOf("_")
                    shapeID = CType(lvItem.SubItems(1).Text.Substring(0, UNDERSCRORE), Integer)

                    ' Walking from the last index down means that, if the refresh removes the old
                    ' shape, the lower indexes still to be visited do not shift.
                    For j As Integer = slideShapes.Count To 1 Step -1 'Loop through the shapes on each slide
                        shp = slideShapes(j)

                        If shp.Id = shapeID Then
                            shpTags = shp.Tags
                            ' Only the first three characters of the ID tag are passed on as the
                            ' object kind (elsewhere compared with "RNG"). An ID shorter than
                            ' three characters throws outside the inner Try, so it reaches the
                            ' outer Catch and stops the whole run with the fatal message.
                            Dim tagID As String = shpTags("ID").Substring(0, 3) 'Get ID tag
                            Dim tagLOCATION As String = shpTags("LOCATION") 'Get LOCATION tag
                            Dim tagFILENAME As String = shpTags("FILE NAME") 'Get FILE NAME tag
                            Dim tagSHEET As String = shpTags("SHEET") 'Get SHEET tag
                            Dim tagORIGIN As String = shpTags("ORIGIN") 'Get ORIGIN tag

                            ' The original shape and slide are handed to RefreshImage through
                            ' these variables, and the Finally block releases them.
                            newShape = shp
                            newShapeSlide = pptSlide

                            Try
                                ' Set original shape before update
                                originalShapeIDs = GetShapeIDs(pptSlide)

                                ' Refresh the object
                                Dim refreshOutcome As String = CStr(VELBENO_PPT.RefreshImage(tagID, tagLOCATION, tagFILENAME, tagSHEET, tagORIGIN, newShape, newShapeSlide, infoList))

                                ' Update listview and tag depending on the refresh outcome
                                Select Case refreshOutcome
                                    ' Outcome codes map to three row states. OK uses icon 0 and
                                    ' clears the Tag. CHECK uses icon 2 and keeps infoList for the
                                    ' replacement list. ERROR uses icon 1 and keeps infoList,
                                    ' whose first Message is shown. The icon indexes follow
                                    ' ImageListIcons: 0 UpdateOK, 1 UpdateERROR, 2 UpdateINFO.
                                    ' Nothing, a refresh that failed, goes to the Catch as ERROR.
                                    Case "RNG_SCENARIO_1" ' Everything ok
                                        ' On success the replacement shape has a new ID, so the
                                        ' row key, name and tag columns are rewritten from it;
                                        ' without this, later clicks, refreshes and deletions on
                                        ' this row would look for the old ID and find nothing.
                                        addedShape = GetNewlyAddedShape(pptSlide)
                                        newShapeTags = addedShape.Tags
                                        lvItem.SubItems(1).Text = addedShape.Id.ToString + "_" + pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(2).Text = pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(3).Text = addedShape.Name
                                        lvItem.SubItems(4).Text = newShapeTags("LOCATION")
                                        lvItem.SubItems(5).Text = newShapeTags("USER")
                                        lvItem.SubItems(6).Text = newShapeTags("LAST UPDATE")
                                        lvItem.ImageIndex = 0
                                        lvItem.Text = "OK"
                                        lvItem.Tag = Nothing 'Clear errors
                                    ' Warning outcomes keep infoList in the Tag so that clicking
                                    ' the row lists the candidate links in lvRefresh.
                                    Case "RNG_SCENARIO_2" 'Different links found, user choice
                                        warningFound = True
                                        lvItem.ImageIndex = 2
                                        lvItem.Text = "CHECK"
                                        lvItem.Tag = infoList
                                    ' Error outcomes also keep infoList; clicking the row shows
                                    ' the Message of its first record in the error panel.
                                    Case "RNG_SCENARIO_3" 'No links found
                                        'Errors present, message to user after refresh
                                        errorFound = True
                                        lvItem.ImageIndex = 1
                                        lvItem.Text = "ERROR"
                                        lvItem.Tag = infoList
                                    Case "RNG_SCENARIO_4" 'Link found but error either the sheet or name, error message
                                        'Errors present, message to user after refresh
                                        errorFound = True
                                        lvItem.ImageIndex = 1
                                        lvItem.Text = "ERROR"
                                        lvItem.Tag = infoList
                                    Case "RNG_SCENARIO_5" 'File with same path and different filename
                                        warningFound = True
                                        lvItem.ImageIndex = 2
                                        lvItem.Text = "CHECK"
                                        lvItem.Tag = infoList
                                    ' The three chart success codes are handled exactly like the
                                    ' range success code: the row is rebuilt from the newly added
                                    ' shape.
                                    Case "CHT_SCENARIO_1" ' Everything ok
                                        addedShape = GetNewlyAddedShape(pptSlide)
                                        newShapeTags = addedShape.Tags
                                        lvItem.SubItems(1).Text = addedShape.Id.ToString + "_" + pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(2).Text = pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(3).Text = addedShape.Name
                                        lvItem.SubItems(4).Text = newShapeTags("LOCATION")
                                        lvItem.SubItems(5).Text = newShapeTags("USER")
                                        lvItem.SubItems(6).Text = newShapeTags("LAST UPDATE")
                                        lvItem.ImageIndex = 0
                                        lvItem.Text = "OK"
                                        lvItem.Tag = Nothing 'Clear errors
                                    Case "CHT_SCENARIO_2" ' Everything ok
                                        addedShape = GetNewlyAddedShape(pptSlide)
                                        newShapeTags = addedShape.Tags
                                        lvItem.SubItems(1).Text = addedShape.Id.ToString + "_" + pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(2).Text = pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(3).Text = addedShape.Name
                                        lvItem.SubItems(4).Text = newShapeTags("LOCATION")
                                        lvItem.SubItems(5).Text = newShapeTags("USER")
                                        lvItem.SubItems(6).Text = newShapeTags("LAST UPDATE")
                                        lvItem.ImageIndex = 0
                                        lvItem.Text = "OK"
                                        lvItem.Tag = Nothing 'Clear errors
                                    Case "CHT_SCENARIO_3" ' Everything ok
                                        addedShape = GetNewlyAddedShape(pptSlide)
                                        newShapeTags = addedShape.Tags
                                        lvItem.SubItems(1).Text = addedShape.Id.ToString + "_" + pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(2).Text = pptSlide.SlideNumber.ToString
                                        lvItem.SubItems(3).Text = addedShape.Name
                                        lvItem.SubItems(4).Text = newShapeTags("LOCATION")
                                        lvItem.SubItems(5).Text = newShapeTags("USER")
                                        lvItem.SubItems(6).Text = newShapeTags("LAST UPDATE")
                                        lvItem.ImageIndex = 0
                                        lvItem.Text = "OK"
                                        lvItem.Tag = Nothing 'Clear errors
                                    Case "CHT_SCENARIO_4" ' Different charts found
                                        warningFound = True
                                        lvItem.ImageIndex = 2
                                        lvItem.Text = "CHECK"
                                        lvItem.Tag = infoList
                                    Case "CHT_SCENARIO_5" ' More than one chart found
                                        warningFound = True
                                        lvItem.ImageIndex = 2
                                        lvItem.Text = "CHECK"
                                        lvItem.Tag = infoList
                                    Case "CHT_SCENARIO_6" ' File with same path and different filename
                                        warningFound = True
                                        lvItem.ImageIndex = 2
                                        lvItem.Text = "CHECK"
                                        lvItem.Tag = infoList
                                    Case "CHT_SCENARIO_7" ' No chart found with same sheet and name
                                        'Errors present, message to user after refresh
                                        errorFound = True
                                        lvItem.ImageIndex = 1
                                        lvItem.Text = "ERROR"
                                        lvItem.Tag = infoList
                                    Case "CHT_SCENARIO_8" ' No chart found with exact name
                                        'Errors present, message to user after refresh
                                        errorFound = True
                                        lvItem.ImageIndex = 1
                                        lvItem.Text = "ERROR"
                                        lvItem.Tag = infoList
                                    Case "CHT_SCENARIO_9" ' No chart object found with selected source
                                        'Errors present, message to user after refresh
                                        errorFound = True
                                        lvItem.ImageIndex = 1
                                        lvItem.Text = "ERROR"
                                        lvItem.Tag = infoList
                                    Case Else
                                        Throw New InvalidOperationException("The refresh gave no outcome.")
                                End Select
                            Catch ex As Exception
                                ' Any failure during this row's refresh, including the thrown
                                ' no-outcome case and a missing replacement shape, marks only this
                                ' row as ERROR and lets the loop continue with the next checked
                                ' row.
                                errorFound = True
                                lvItem.ImageIndex = 1
                                lvItem.Text = "ERROR"
                                Dim newLinkInfo As New VELBENO_PPT.LinkTagInfo()
                                newLinkInfo.Message = VELBENO_Language.MsgPowerPointTagGeneralError
                                ' The general message is appended after any records RefreshImage
                                ' already added, and a row click shows the first record's message,
                                ' so this text only appears when the list was empty.
                                infoList.Add(newLinkInfo)
                                lvItem.Tag = infoList
                            End Try

                            ' The matched shape's references are cleared, and the loop keeps
                            ' visiting the remaining lower indexes on the slide.
                            shpTags = Nothing
                        End If
                        shp = Nothing
                    Next j
                    slideShapes = Nothing
                    pptSlide = Nothing
                End If
            Next

            ' One summary message covers the whole run: if any row failed the error message is
            ' shown, otherwise a warning if any row needs a choice, otherwise success.
            If errorFound Then
                ' Reset the cursor
                Cursor.Current = Cursors.Default

                ' Show a warning to the user
                MsgBox(VELBENO_Language.MsgPowerPointRefreshError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            ElseIf warningFound Then
                ' Reset the cursor
                Cursor.Current = Cursors.Default
                MsgBox(VELBENO_Language.MsgPowerPointRefreshInfo, MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE)
            Else
                ' Reset the cursor
                Cursor.Current = Cursors.Default
                MsgBox(VELBENO_Language.MsgPowerPointRefreshSuccessful, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If

        Catch ex As Exception
            ' Failures outside the per-row Try, such as a bad slide index or a short ID tag, end
            ' the run here, so later checked rows keep their previous status.
            Log.Error(ex, "Error during refresh in Refresh Manager TP")
            Cursor.Current = Cursors.Default
            MsgBox(VELBENO_Language.MsgPowerPointRefreshErrorFatal, MsgBoxStyle.Critical, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' The cursor is reset in Finally as well, so it never stays on the wait cursor after
            ' an early Exit Try.
            Cursor.Current = Cursors.Default

            ' Release objects
            VELBENO_COM.Release(newShapeTags)
            VELBENO_COM.Release(addedShape)
            VELBENO_COM.Release(newShapeSlide)
            VELBENO_COM.Release(newShape)
            VELBENO_COM.Release(shpAn)
            VELBENO_COM.Release(shpTags)
            VELBENO_COM.Release(shp)
            VELBENO_COM.Release(slideShapes)
            VELBENO_COM.Release(pptSlide)
            VELBENO_COM.Release(slides)
            VELBENO_COM.Release(pptPresentation)
            VELBENO_COM.Release(pptDocument)
            ' The Excel reference from GetActiveObject is released as a COM reference only; the
            ' running Excel instance is not closed.
            VELBENO_COM.Release(xlApp)
        End Try
        Log.InfoExtended("END", "BtnRefresh_Click")
    End Sub
#End Region

#Region "Selection and Change Source"
    ''' <summary>
    ''' Copies the checkbox state onto every row in LvItems; checking it ticks every row and
    ''' clearing it unticks every row, including any the user set by hand.
    ''' </summary>
    Private Sub CboxSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles CboxSelectAll.CheckedChanged
        Try
            ' React to the change of the checkbox
            If CboxSelectAll.Checked = True Then
                For Each lvItem As ListViewItem In LvItems.Items
                    lvItem.Checked = True
                Next
            Else
                For Each lvItem As ListViewItem In LvItems.Items
                    lvItem.Checked = False
                Next
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in PPT TP CboxSelectAll checked changed event")
        End Try

    End Sub

    ''' <summary>
    ''' Hiding the pane only clears the detail text here; row Tags are released by the hide handler,
    ''' not by this method.
    ''' </summary>
    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        ' Close the taskpane
        Me.Hide()

        'Clear source info
        Me.TxtSourceDetails.Clear()

    End Sub

    Private Sub BtnOpenSource_Click(sender As Object, e As EventArgs) Handles BtnOpenSource.Click
        '' Open the source file of the selected image
        Log.InfoExtended("BEG", "BtnOpenSource_Click")
        'Call the standard open source function in the main code
        Try
            ' The row to open is decided inside OpenSourceFile from the list passed in; the first
            ' argument is passed as True.
            PelreZo.AddinModule.OpenSourceFile(True, Me.LvItems)
        Catch ex As Exception
            Log.Error(ex, "Error in open source ppt event")
        End Try
        Log.InfoExtended("END", "BtnOpenSource_Click")
    End Sub

    ''' <summary>
    ''' Points the first selected row's shape at a new workbook chosen by the user. All of its tags
    ''' are rewritten with the new location and file name, while ID, sheet, source and origin are
    ''' kept. User and last update are reset. The shape is found by rebuilding each shape's key, as
    ''' in the row click handler. Only the tags and the row's columns change; the picture itself is
    ''' not refreshed.
    ''' </summary>
    Private Sub BtnChangeSource_Click(sender As Object, e As EventArgs) Handles BtnChangeSource.Click
        '' Change the source of the selected image
        Log.InfoExtended("BEG", "BtnChangeSource_Click")

        Dim xlApp As Microsoft.Office.Interop.PowerPoint.Application = PelreZo.AddinModule.CurrentInstance.PowerPointApp
        Dim pptDocument As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
        Dim pptPresentation As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
        Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
        Dim pptSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
        Dim shapeRng As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
        Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim shpTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing

        Try
            If Me.LvItems.SelectedItems.Count > 0 Then
                Dim lvItem As ListViewItem = LvItems.SelectedItems(0)
                Dim selectedItemID As String = lvItem.SubItems(1).Text

                ' Get the active presentation reference
                pptDocument = xlApp.ActiveWindow
                pptPresentation = pptDocument.Presentation
                slides = pptPresentation.Slides

                ' Initialize variables
                Dim uniqueID As String = ""
                Dim tagDetails As String = ""

                For i As Integer = 1 To slides.Count 'Loop through each slide
                    pptSlide = slides(i)
                    slideShapes = pptSlide.Shapes

                    For j As Integer = slideShapes.Count To 1 Step -1 'Loop through the shapes on each slide
                        shp = slideShapes(j)
                        shpTags = shp.Tags
                        uniqueID = shp.Id.ToString + "_" + pptSlide.SlideNumber.ToString

                        If shpTags("Verification") = VELBENO_Language.TagName AndAlso uniqueID = selectedItemID Then

                            Dim filePath As String = ""

                            ' Get the folder of the currently linked file
                            filePath = Path.GetDirectoryName(shpTags.Value(3))

                            Using open As New OpenFileDialog
                                open.InitialDirectory = filePath
                                open.Title = "Select a new source file"
                                Dim filter As String =
                            "All Excel Files (*.xlsx;*.xlsm;*.xlsb;*.xls)|*.xlsx;*.xlsm;*.xlsb;*.xls|" &
                            "Excel Workbooks (*.xlsx)|*.xlsx|" &
                            "Excel Macro-Enabled Workbooks (*.xlsm)|*.xlsm|" &
                            "Excel Binary Workbooks (*.xlsb)|*.xlsb|" &
                            "Excel 97-2003 Workbooks (*.xls)|*.xls"
                                open.Filter = filter

                                ' Show the dialog, and if OK is the response,
                                ' update the link with the new file.
                                If open.ShowDialog() = DialogResult.OK Then

                                    Dim filename As String = open.FileName 'Get the user selected file

                                    ' ID tags
                                    Dim tagID = shpTags.Value(2)
                                    Dim tagSHEET As String = shpTags.Value(5)
                                    Dim tagSOURCE As String = shpTags.Value(6)
                                    Dim tagUSER As String = shpTags.Value(7)
                                    Dim tagORIGIN As String = shpTags.Value(9)

                                    Dim tagGROUP As String

                                    ' Delete existing tag items
                                    For k As Integer = shpTags.Count To 1 Step -1
                                        shpTags.Delete(shpTags.Name(k))
                                    Next k

                                    ' Add new tag items
                                    tagGROUP = GetOfficeUserName()
                                    If tagGROUP = "" Then
                                        tagGROUP = tagUSER
                                    End If
                                    ' The timestamp is stored as day-month-year with 24-hour time,
                                    ' the text format used in the other last-update columns.
                                    Dim tagLASTUPDATE As String = Now.ToString("dd-MM-yyyy HH:mm:ss")
                                    ' The tags are re-added in a fixed order because readers such
                                    ' as the row click handler use Tags.Value by position; the
                                    ' order places ID at 2, Location at 3 and Last update at 8.
                                    shpTags.Add("Verification", VELBENO_Language.TagName) 'Save link name tag
                                    shpTags.Add("ID", tagID) 'Save ID tag
                                    shpTags.Add("Location", filename) 'Save location tag (file path)
                                    shpTags.Add("File name", Path.GetFileName(filename)) 'Save file name tag
                                    shpTags.Add("Sheet", tagSHEET) 'Save sheet name tag
                                    shpTags.Add("Source", tagSOURCE) 'Save source tag
                                    shpTags.Add("User", tagGROUP) 'Save user tag
                                    shpTags.Add("Last update", tagLASTUPDATE) 'Save last update time tag
                                    shpTags.Add("Origin", tagORIGIN) 'Save origin tag

                                    ' Update source details
                                    tagDetails = "ID: " & shpTags.Value(2) & System.Environment.NewLine &
                                                  "Location: " & shpTags.Value(3) & System.Environment.NewLine &
                                                  "File name: " & shpTags.Value(4) & System.Environment.NewLine &
                                                  "Sheet: " & shpTags.Value(5) & System.Environment.NewLine &
                                                  "Source: " & shpTags.Value(6) & System.Environment.NewLine &
                                                  "User: " & shpTags.Value(7) & System.Environment.NewLine &
                                                  "Last update: " & shpTags.Value(8)
                                    TxtSourceDetails.Text = tagDetails

                                    ' Update listview
                                    lvItem.SubItems(4).Text = filename
                                    lvItem.SubItems(5).Text = tagGROUP
                                    lvItem.SubItems(6).Text = tagLASTUPDATE
                                    MsgBox(VELBENO_Language.MsgPowerPointSourceChangedSuccessfully, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                                End If
                            End Using

                            ' Exit Try leaves both loops once the matching shape is handled,
                            ' whether the dialog was confirmed or cancelled.
                            Exit Try
                        Else
                            uniqueID = ""
                            shpTags = Nothing
                            shp = Nothing
                        End If
                    Next j

                    slideShapes = Nothing
                    pptSlide = Nothing
                Next i

            Else
                MsgBox(VELBENO_Language.MsgPowerPointSourceChangeNotSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in LvItems_SelectedIndexChanged event in TP refresh manager")
        Finally

            ' Release objects
            VELBENO_COM.Release(shpTags)
            VELBENO_COM.Release(shp)
            VELBENO_COM.Release(slideShapes)
            VELBENO_COM.Release(shapeRng)
            VELBENO_COM.Release(pptSlide)
            VELBENO_COM.Release(slides)
            VELBENO_COM.Release(pptPresentation)
            VELBENO_COM.Release(pptDocument)
        End Try
        Log.InfoExtended("END", "BtnChangeSource_Click")
    End Sub
    ''' <summary>
    ''' Reads the Office user name by starting a separate Excel instance, reading its UserName and
    ''' quitting it; any failure returns an empty string, which callers treat as "no name".
    ''' </summary>
    Function GetOfficeUserName() As String
        Dim objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim AppUserName As String = ""

        Try
            ' Get Office User Name
            objExcel = New Microsoft.Office.Interop.Excel.ApplicationClass
            AppUserName = objExcel.UserName
        Catch ex As Exception
            AppUserName = ""
        Finally
            If objExcel IsNot Nothing Then
                ' Quit and Release run in Finally, so the Excel instance started here is closed
                ' even when reading UserName fails.
                objExcel.Quit()
                VELBENO_COM.Release(objExcel)
            End If
        End Try

        Return AppUserName
    End Function

    ''' <summary>
    ''' Makes lvRefresh behave as a single choice: checking one candidate unchecks all others. The
    ''' flag stops the unchecks done in the loop from being handled as new user actions, and
    ''' unchecking an item by hand does nothing here.
    ''' </summary>
    Private Sub lvRefresh_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lvRefresh.ItemChecked
        If Not _isAutomatedChange AndAlso e.Item.Checked Then
            _isAutomatedChange = True
            For Each item As ListViewItem In lvRefresh.Items
                If item IsNot e.Item Then
                    item.Checked = False
                End If
            Next
            _isAutomatedChange = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the single checked candidate from lvRefresh to the selected row's shape. Ranges are
    ''' rebuilt through UpdateRange and charts through UpdateChart, passing the workbook or chart
    ''' object stored on the candidate. The row is then rewritten from the replacement shape and the
    ''' results returned. Finally the user is offered the same path change for other rows that still
    ''' point to the old location.
    ''' </summary>
    Private Sub BtnSwapLink_Click(sender As Object, e As EventArgs) Handles BtnUpdateLink.Click
        '' Refresh the selected image with the new link selected
        Log.InfoExtended("BEG", "BtnSwapLink_Click")

        'Check at least one image is selected
        If lvRefresh.CheckedItems.Count < 1 Then 'Show a warning if there are no shapes selected
            MsgBox(VELBENO_Language.MsgPowerPointNoReplacementLinkSelected, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        Else

            ' The Excel reference is used by UpdateRange and UpdateChart, so, as in the refresh, a
            ' running Excel instance is required.
            Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
            Dim pptApp As Microsoft.Office.Interop.PowerPoint.Application = PelreZo.AddinModule.CurrentInstance.PowerPointApp
            Dim pptDocument As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
            Dim pptPresentation As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
            Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
            Dim pptSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
            Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim shpTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing
            Dim newShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
            Dim newShapeSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
            Dim addedShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing

            Try
                ' Set the cursor as Wait cursor
                Cursor.Current = Cursors.WaitCursor

                'Try to get the excel application reference
                Dim noExcelFound As Boolean = False

                Try
                    xlApp = CType(VELBENO_COM.GetActiveObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
                Catch ex As Exception
                    MsgBox(VELBENO_Language.MsgExcelNotRunning, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    noExcelFound = True
                End Try

                If noExcelFound Then
                    Exit Try
                End If

                ' Get the active presentation reference
                pptDocument = pptApp.ActiveWindow
                pptPresentation = pptDocument.Presentation
                slides = pptPresentation.Slides

                'Refresh the image
                Dim slideIndex As Integer
                Dim lvItem As ListViewItem = Nothing
                Dim lvRefreshItem As ListViewItem = Nothing
                Dim partialFindError As Boolean = False
                Dim tagLOCATION As String = Nothing
                Dim refreshinfo As New List(Of VELBENO_PPT.LinkTagInfo)

                Dim infoList As New List(Of VELBENO_PPT.LinkTagInfo)
                ' The shape comes from the first selected row in LvItems; with no selection this
                ' throws, and the outer Catch shows the update error message.
                lvItem = Me.LvItems.SelectedItems(0)
                lvRefreshItem = Me.lvRefresh.CheckedItems(0)
                ' The candidate row's Tag is the single LinkTagInfo stored when the row was
                ' clicked; it supplies the new file path, sheet and the workbook or chart object.
                Dim refreshTag As VELBENO_PPT.LinkTagInfo = CType(lvRefreshItem.Tag, VELBENO_PPT.LinkTagInfo)
                infoList.Add(refreshTag)
                Dim singleInfo As VELBENO_PPT.LinkTagInfo = infoList(0)

                slideIndex = CType(lvItem.SubItems(2).Text, Integer)
                ' The same conversion from slide number to index as in the refresh: subtract
                ' FirstSlideNumber and add 1.
                pptSlide = slides(slideIndex - pptPresentation.PageSetup.FirstSlideNumber + 1)
                slideShapes = pptSlide.Shapes
                Dim UNDERSCRORE As Integer = lvItem.SubItems(1).Text.IndexOf("_")
                Dim currentShapeID As Integer = CType(lvItem.SubItems(1).Text.Substring(0, UNDERSCRORE), Integer)

                For j As Integer = slideShapes.Count To 1 Step -1 'Loop through the shapes on each slide
                    shp = slideShapes(j)

                    If shp.Id = currentShapeID Then
                        shpTags = shp.Tags

                        tagLOCATION = shpTags("LOCATION") 'Get LOCATION tag
                        ' The flag becomes True once the row's shape is found on the slide; only
                        ' then is success reported and the bulk update offered.
                        partialFindError = True
                        ' The first three characters of the ID tag choose the update path: "RNG"
                        ' rebuilds a range, and any other value is treated as a chart.
                        Dim tagID As String = shpTags("ID").Substring(0, 3) 'Get ID tag
                        Dim newFilePath As String = singleInfo.FilePath
                        Dim newFileName As String = IO.Path.GetFileName(singleInfo.FilePath)
                        Dim tagSheetName As String = singleInfo.SheetName
                        Dim tagORIGIN As String = shpTags("ORIGIN") 'Get ORIGIN tag

                        newShape = shp
                        newShapeSlide = pptSlide

                        ' Set original shape before update
                        originalShapeIDs = GetShapeIDs(pptSlide)

                        ' Refresh the object
                        Dim refreshNewFileInfo As New List(Of String)
                        ' Object range
                        If tagID = "RNG" Then
                            ' The update fills refreshNewFileInfo; its first three entries are
                            ' written below into the location, user and last-update columns.
                            VELBENO_PPT.UpdateRange(xlApp, singleInfo.ObjectWB, newShape, newShapeSlide, tagORIGIN, refreshNewFileInfo)
                        Else
                            VELBENO_PPT.UpdateChart(xlApp, singleInfo.ObjectCHT, newShape, newShapeSlide, tagORIGIN, refreshNewFileInfo)
                        End If

                        ' If the update added no new shape, this returns Nothing and the next line
                        ' throws into the Catch, leaving the row unchanged apart from what was
                        ' already written.
                        addedShape = GetNewlyAddedShape(pptSlide)

                        ' Update listview and tag with the refresh outcome
                        lvItem.SubItems(1).Text = addedShape.Id.ToString + "_" + pptSlide.SlideNumber.ToString
                        lvItem.SubItems(2).Text = newShapeSlide.SlideNumber.ToString
                        lvItem.SubItems(3).Text = addedShape.Name
                        lvItem.SubItems(4).Text = refreshNewFileInfo(0)
                        lvItem.SubItems(5).Text = refreshNewFileInfo(1)
                        lvItem.SubItems(6).Text = refreshNewFileInfo(2)
                        lvItem.ImageIndex = 0
                        lvItem.Text = "OK"
                        ' The old candidate list may hold workbook and chart COM objects, so each
                        ' is released and set to Nothing before the list is emptied and the Tag
                        ' cleared.
                        Dim oldInfo As List(Of VELBENO_PPT.LinkTagInfo) = TryCast(lvItem.Tag, List(Of VELBENO_PPT.LinkTagInfo))
                        If oldInfo IsNot Nothing Then
                            For Each infoLoop As VELBENO_PPT.LinkTagInfo In oldInfo
                                VELBENO_COM.Release(infoLoop.ObjectCHT)
                                infoLoop.ObjectCHT = Nothing
                                VELBENO_COM.Release(infoLoop.ObjectWB)
                                infoLoop.ObjectWB = Nothing
                            Next
                            oldInfo.Clear()
                        End If
                        lvItem.Tag = Nothing 'Clear errors
                        shpTags = Nothing
                    End If
                    shp = Nothing
                Next j
                slideShapes = Nothing
                pptSlide = Nothing

                If partialFindError Then
                    ' Inform the user
                    MsgBox(VELBENO_Language.MsgPowerPointReplacementLinkUpdated, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    ' The previous location tag and the chosen file path are both converted to
                    ' their local form before other rows are compared against the old path.
                    BulkFilePathUpdate(lvItem, VELBENO_PPT.GetLocalExcelPath(tagLOCATION), VELBENO_PPT.GetLocalExcelPath(singleInfo.FilePath))

                    ' Hide the link panel
                    If PanelLinkMulti.Visible Then
                        PanelLinkMulti.Visible = False
                    End If

                Else
                    MsgBox(VELBENO_Language.MsgPowerPointLinkError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                End If

            Catch ex As Exception
                Log.Error(ex, "Error during refresh in Refresh Manager TP")
                Cursor.Current = Cursors.Default
                MsgBox(VELBENO_Language.MsgPowerPointReplacementLinkUpdateError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            Finally
                Cursor.Current = Cursors.Default
                ' Release objects
                VELBENO_COM.Release(addedShape)
                VELBENO_COM.Release(newShapeSlide)
                VELBENO_COM.Release(newShape)
                VELBENO_COM.Release(shpTags)
                VELBENO_COM.Release(shp)
                VELBENO_COM.Release(slideShapes)
                VELBENO_COM.Release(pptSlide)
                VELBENO_COM.Release(slides)
                VELBENO_COM.Release(pptPresentation)
                VELBENO_COM.Release(pptDocument)
                VELBENO_COM.Release(xlApp)
            End Try
        End If
        Log.InfoExtended("END", "BtnSwapLink_Click")
    End Sub

    ''' <summary>
    ''' Offers to move every other row that still points to oldPath over to newPath. First it walks
    ''' all rows except the selected one, finds each row's shape, and snapshots its tags into a
    ''' LinkDetails whenever the location tag equals oldPath exactly (an ordinal, case-sensitive
    ''' string comparison). After one Yes/No prompt, it rewrites each collected shape's tags and
    ''' marks its row PENDING. Only tags and the list change; no picture is rebuilt.
    ''' </summary>
    Private Sub BulkFilePathUpdate(selectedItem As ListViewItem, oldPath As String, newPath As String)
        Log.InfoExtended("BEG", "BulkFilePathUpdate")
        Dim xlApp As Microsoft.Office.Interop.PowerPoint.Application = PelreZo.AddinModule.CurrentInstance.PowerPointApp
        Dim pptDocument As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
        Dim pptPresentation As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
        Dim slides As Microsoft.Office.Interop.PowerPoint.Slides = Nothing
        Dim pptSlide As Microsoft.Office.Interop.PowerPoint.Slide = Nothing
        Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes = Nothing
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim shpTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing

        Try
            ' Batch update other instances sharing the same link path
            Dim linksToUpdate As New List(Of LinkDetails)()

            ' Get the active presentation reference
            pptDocument = xlApp.ActiveWindow
            pptPresentation = pptDocument.Presentation
            slides = pptPresentation.Slides

            ' Gather all instances that need to be updated
            For Each lvItem As ListViewItem In LvItems.Items
                ' The selected row is skipped because the caller has already updated its shape.
                If lvItem IsNot selectedItem Then
                    Dim slideIndex As Integer = CType(lvItem.SubItems(2).Text, Integer)
                    pptSlide = slides(slideIndex - pptPresentation.PageSetup.FirstSlideNumber + 1)
                    slideShapes = pptSlide.Shapes
                    Dim UNDERSCRORE As Integer = lvItem.SubItems(1).Text.IndexOf("_")
                    Dim currentShapeID As Integer = CType(lvItem.SubItems(1).Text.Substring(0, UNDERSCRORE), Integer)

                    For j As Integer = slideShapes.Count To 1 Step -1
                        shp = slideShapes(j)
                        If shp.Id = currentShapeID Then
                            shpTags = shp.Tags

                            ' Create LinkDetails object
                            Dim linkDetails As New LinkDetails()
                            linkDetails.lv = lvItem
                            ' The shape reference is kept in the LinkDetails for the later tag
                            ' rewrite; shapes that do not match are released at once.
                            linkDetails.Shp = shp
                            linkDetails.tagVERIFICATION = shpTags("VERIFICATION")
                            linkDetails.tagID = shpTags("ID")
                            linkDetails.tagLOCATION = shpTags("LOCATION")
                            linkDetails.tagFILENAME = shpTags("FILE NAME")
                            linkDetails.tagSHEET = shpTags("SHEET")
                            linkDetails.tagSOURCE = shpTags("SOURCE")
                            linkDetails.tagUSER = shpTags("USER")
                            linkDetails.tagLASTUPDATE = shpTags("LASTUPDATE")
                            linkDetails.tagORIGIN = shpTags("ORIGIN")

                            ' Check if link path is equal to the old path
                            If linkDetails.tagLOCATION = oldPath Then
                                linksToUpdate.Add(linkDetails)
                            Else
                                VELBENO_COM.Release(linkDetails.Shp)
                                linkDetails = Nothing
                            End If
                        End If
                    Next
                End If
            Next
            'Ask the user to update all other links sharing the old path
            If linksToUpdate.Count > 0 Then
                ' The format string receives the number of matching rows, the old path and the new
                ' path as its arguments 0, 1 and 2; anything but Yes leaves all collected shapes
                ' untouched.
                If MsgBox(String.Format(VELBENO_Language.MsgPowerPointBulkUpdatePrompt, linksToUpdate.Count, oldPath, newPath), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE) = MsgBoxResult.Yes Then
                    'Initialize a big update
                    For Each singlePicture As LinkDetails In linksToUpdate
                        ' Get the local date and time
                        Dim tagLASTUPDATE As String
                        Dim currentDateTime As DateTime = Now
                        tagLASTUPDATE = currentDateTime.ToString("dd-MM-yyyy HH:mm:ss")

                        ' Update listview text
                        singlePicture.lv.SubItems(4).Text = newPath
                        singlePicture.lv.SubItems(5).Text = singlePicture.tagUSER
                        singlePicture.lv.SubItems(6).Text = tagLASTUPDATE

                        ' Update shape tags
                        Dim tags As Microsoft.Office.Interop.PowerPoint.Tags = singlePicture.Shp.Tags
                        ' All existing tags are deleted from the last position down, so that the
                        ' deletions do not shift positions still to be visited, before the full
                        ' set is written again with the new location.
                        For k As Integer = tags.Count To 1 Step -1
                            tags.Delete(tags.Name(k))
                        Next k

                        tags.Add("VERIFICATION", singlePicture.tagVERIFICATION)
                        tags.Add("ID", singlePicture.tagID)
                        tags.Add("LOCATION", newPath)
                        ' The file name tag is derived from the new path, so it always agrees with
                        ' the location tag.
                        tags.Add("FILE NAME", IO.Path.GetFileName(newPath))
                        tags.Add("SHEET", singlePicture.tagSHEET)
                        tags.Add("SOURCE", singlePicture.tagSOURCE)
                        tags.Add("USER", singlePicture.tagUSER)
                        tags.Add("LAST UPDATE", tagLASTUPDATE)
                        tags.Add("ORIGIN", singlePicture.tagORIGIN)
                        tags = Nothing

                        'Empty info from cells to avoid errors
                        Dim gatheredInfo As New List(Of VELBENO_PPT.LinkTagInfo)()
                        ' Any candidate list on the row is released, since its workbook and chart
                        ' objects refer to the old link and would be out of date.
                        If singlePicture.lv.Tag IsNot Nothing Then
                            gatheredInfo = DirectCast(singlePicture.lv.Tag, List(Of VELBENO_PPT.LinkTagInfo))
                            For Each infoLoop As VELBENO_PPT.LinkTagInfo In gatheredInfo
                                If infoLoop.ObjectWB IsNot Nothing Then
                                    VELBENO_COM.Release(infoLoop.ObjectWB)
                                End If
                                If infoLoop.ObjectCHT IsNot Nothing Then
                                    VELBENO_COM.Release(infoLoop.ObjectCHT)
                                End If
                            Next
                            gatheredInfo.Clear()
                        End If
                        ' Update the listview
                        singlePicture.lv.ImageIndex = 2
                        ' PENDING with the warning icon marks a row whose tags now point to the
                        ' new path but whose picture has not been refreshed yet.
                        singlePicture.lv.Text = "PENDING"
                        singlePicture.lv.Tag = Nothing

                    Next singlePicture

                End If
            End If

        Catch ex As Exception
            ' Log any exceptions that occur
            Log.Error(ex, "Error during link path batch update")
        Finally
            ' Release objects
            VELBENO_COM.Release(shpTags)
            VELBENO_COM.Release(shp)
            VELBENO_COM.Release(slideShapes)
            VELBENO_COM.Release(pptSlide)
            VELBENO_COM.Release(slides)
            VELBENO_COM.Release(pptPresentation)
            VELBENO_COM.Release(pptDocument)
        End Try
        Log.InfoExtended("END", "BulkFilePathUpdate")
    End Sub


    ''' <summary>
    ''' Setting Handled discards every typed character, so the path box can be read and selected but
    ''' not edited by typing.
    ''' </summary>
    Private Sub txtLinkFilepath_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtLinkFilepath.KeyPress
        ' Disable change in link local path
        e.Handled = True
    End Sub
#End Region

#Region "Release resources related to the listview"
    ''' <summary>
    ''' Releases the COM objects held in each row's candidate list and empties the Tags. The
    ''' references are set to Nothing after release so a later call does not release them again.
    ''' TryCast lets rows whose Tag is empty or of another type pass through and simply have their
    ''' Tag cleared. Errors are logged, and the remaining rows are then not processed.
    ''' </summary>
    Private Sub ReleaseListViewResources()
        Try
            If LvItems.Items.Count = 0 Then
                Exit Sub
            End If
            For Each lvi As ListViewItem In LvItems.Items
                Dim gatheredInfo As List(Of VELBENO_PPT.LinkTagInfo) = TryCast(lvi.Tag, List(Of VELBENO_PPT.LinkTagInfo))
                If gatheredInfo IsNot Nothing AndAlso gatheredInfo.Count > 0 Then
                    For Each infoLoop As VELBENO_PPT.LinkTagInfo In gatheredInfo
                        If infoLoop.ObjectCHT IsNot Nothing Then
                            VELBENO_COM.Release(infoLoop.ObjectCHT)
                            infoLoop.ObjectCHT = Nothing
                        End If
                        If infoLoop.ObjectWB IsNot Nothing Then
                            VELBENO_COM.Release(infoLoop.ObjectWB)
                            infoLoop.ObjectWB = Nothing
                        End If
                    Next
                    gatheredInfo.Clear()
                End If
                lvi.Tag = Nothing
            Next lvi

        Catch ex As Exception
            Log.Error(ex, "Error during COM release in PPT TP")
        End Try
    End Sub

#End Region

#Region "Manage link deletion"
    ''' <summary>
    ''' Removes the link tags from each checked row's shape, after checking that the shape still
    ''' carries the add-in's Verification tag. The count of shapes changed picks which message is
    ''' shown. The shapes themselves stay on the slides, and the rows stay in the list until the
    ''' pane is rebuilt.
    ''' </summary>
    Private Sub BtnDeleteLinks_Click(sender As Object, e As EventArgs) Handles BtnDeleteLinks.Click
        Dim pptApp As Microsoft.Office.Interop.PowerPoint.Application = AddinModule.CurrentInstance.PowerPointApp
        Dim pptDocument As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
        Dim pptPresentation As Microsoft.Office.Interop.PowerPoint.Presentation
        Dim slides As Microsoft.Office.Interop.PowerPoint.Slides
        Dim pptSlide As Microsoft.Office.Interop.PowerPoint.Slide
        Dim slideShapes As Microsoft.Office.Interop.PowerPoint.Shapes
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim shpTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing

        Try
            ' Get the active presentation reference
            pptDocument = pptApp.ActiveWindow
            pptPresentation = pptDocument.Presentation
            slides = pptPresentation.Slides

            ' Check if at least one image is selected
            Dim selectedCount As Long = 0
            For Each lvItem In LvItems.Items
                If lvItem.Checked = True Then
                    selectedCount += 1
                End If
            Next

            If selectedCount = 0 Then
                MsgBox(VELBENO_Language.MsgPowerPointDeleteLinksNoSelection, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                ' Exit Sub inside the Try still runs the Finally block that releases the
                ' presentation objects.
                Exit Sub
            End If

            ' Get only the checked items
            selectedCount = 0
            For Each lvItem In LvItems.Items
                ' We check whether the item is checked
                If lvItem.Checked = True Then

                    Dim slideIndex As Integer = CType(lvItem.SubItems(2).Text, Integer)
                    pptSlide = slides(slideIndex - pptPresentation.PageSetup.FirstSlideNumber + 1)
                    slideShapes = pptSlide.Shapes
                    Dim UNDERSCRORE As Integer = lvItem.SubItems(1).Text.IndexOf("_")
                    Dim shapeID As Integer = CType(lvItem.SubItems(1).Text.Substring(0, UNDERSCRORE), Integer)

                    For j As Integer = slideShapes.Count To 1 Step -1 'Loop through the shapes on each slide
                        shp = slideShapes(j)
                        If shp.Id = shapeID Then
                            shpTags = shp.Tags
                            ' A shape whose ID matches but whose Verification tag differs is left
                            ' untouched and not counted.
                            If shpTags("Verification") = VELBENO_Language.TagName Then 'Check if the shape is linked to Excel Buddy with the correct name
                                ' Delete existing link info inside tags
                                For k As Integer = shpTags.Count To 1 Step -1
                                    shpTags.Delete(shpTags.Name(k))
                                Next
                                selectedCount += 1
                            End If
                        End If
                    Next j
                End If
            Next

            If selectedCount > 0 Then
                MsgBox(VELBENO_Language.MsgPowerPointConnectionRemoved, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Else
                MsgBox(VELBENO_Language.MsgPowerPointNoConnections, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in BtnDeleteLinks_Click event")
        Finally

            ' Release objects
            VELBENO_COM.Release(shpTags)
            VELBENO_COM.Release(shp)
            VELBENO_COM.Release(slideShapes)
            VELBENO_COM.Release(pptSlide)
            VELBENO_COM.Release(slides)
            VELBENO_COM.Release(pptPresentation)
            VELBENO_COM.Release(pptDocument)

        End Try

    End Sub
#End Region

#Region "Class to handle link change"
    ''' <summary>
    ''' Holds a snapshot of one shape's tags together with its list row and shape reference.
    ''' BulkFilePathUpdate fills it during the scan and reads it after the user answers the prompt.
    ''' The tag values are kept because all tags are deleted before they are written back.
    ''' </summary>
    Private Class LinkDetails
        Public Property lv As ListViewItem
        Public Property Shp As Microsoft.Office.Interop.PowerPoint.Shape
        Public Property tagVERIFICATION As String
        Public Property tagID As String
        Public Property tagLOCATION As String
        Public Property tagFILENAME As String
        Public Property tagSHEET As String
        Public Property tagSOURCE As String
        Public Property tagUSER As String
        Public Property tagLASTUPDATE As String
        Public Property tagORIGIN As String

    End Class
#End Region


End Class
