Imports NLog
Imports ObroVik.PP

''' <summary>
''' PowerPoint pane with the link information of the selected picture ("Check connection
''' information"): the tags the link was written with (ID, Location, File name, Sheet,
''' Source, User, Last update, Origin). WindowSelectionChange keeps it on the selected picture
''' through UpdateConnectionInfo.
''' </summary>
Partial Public Class TaskPanePptConnectionInfo
    Inherits ObroVik.PP.ADXPowerPointTaskPane

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
    End Sub

    Private Sub TaskPanePptConnectionInfo_ADXBeforeTaskPaneShow(sender As Object, e As ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        ' Set the visibility of the task pane based on the control tag
        Me.Visible = VELBENO_Language.TaskPaneVisibilityPPT
        If Me.Visible Then UpdateConnectionInfo()
    End Sub

    ''' <summary>
    ''' Shows the link tags of the one picture selected in PowerPoint; with no such picture the
    ''' boxes are emptied.
    ''' </summary>
    Public Sub UpdateConnectionInfo()
        Dim pptWindow As Microsoft.Office.Interop.PowerPoint.DocumentWindow = Nothing
        Dim pptSelection As Microsoft.Office.Interop.PowerPoint.Selection = Nothing
        Dim pptShapeRange As Microsoft.Office.Interop.PowerPoint.ShapeRange = Nothing
        Dim pptShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
        Dim pptTags As Microsoft.Office.Interop.PowerPoint.Tags = Nothing
        Dim boxes As New Dictionary(Of String, TextBox) From {
            {"ID", TxtId}, {"Location", TxtLocation}, {"File name", TxtFileName}, {"Sheet", TxtSheet},
            {"Source", TxtSource}, {"User", TxtUser}, {"Last update", TxtLastUpdate}, {"Origin", TxtOrigin}}
        Try
            For Each box In boxes.Values
                box.Text = ""
            Next
            pptWindow = PelreZo.AddinModule.CurrentInstance.PowerPointApp.ActiveWindow
            pptSelection = pptWindow.Selection
            If pptSelection.Type <> Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes Then Exit Try
            pptShapeRange = pptSelection.ShapeRange
            If pptShapeRange.Count <> 1 Then Exit Try
            pptShape = pptShapeRange.Item(1)
            pptTags = pptShape.Tags
            If pptTags.Item("Verification") <> VELBENO_Language.TagName Then Exit Try
            For Each pair In boxes
                pair.Value.Text = pptTags.Item(pair.Key)
            Next
            ' A OneDrive or SharePoint address is shown as the local file it syncs to.
            TxtLocation.Text = VELBENO_PPT.GetLocalExcelPath(TxtLocation.Text)
        Catch ex As Exception
            Log.Error(ex, "Error while updating the connection information")
        Finally
            VELBENO_COM.Release(pptTags)
            VELBENO_COM.Release(pptShape)
            VELBENO_COM.Release(pptShapeRange)
            VELBENO_COM.Release(pptSelection)
            VELBENO_COM.Release(pptWindow)
        End Try
    End Sub

    ''' <summary>Opens the linked workbook in Excel and selects the linked range or chart.</summary>
    Private Sub BtnOpenSource_Click(sender As Object, e As EventArgs) Handles BtnOpenSource.Click
        Try
            PelreZo.AddinModule.OpenSourceFile(False, Nothing)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnOpenSource_Click event")
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        VELBENO_Language.TaskPaneVisibilityPPT = False
        Me.Hide()
    End Sub

End Class
