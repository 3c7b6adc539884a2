' Sets up and resets a task pane for editing variance lines on an Excel chart, and reads a name
' out of the active chart's first shape. The constructor scales the layout by the DPI value and
' nudges the two checkboxes. Each time the pane is about to be shown, every combo box, text box,
' up-down, radio button and button goes back to an empty, disabled default. ChartNameCheck returns
' a substring of the first shape's name only when the chart area or plot area is selected.
Imports Microsoft.Office.Interop

Partial Public Class TaskPaneChartVarianceLineEdit
    Inherits ObroVik.XL.ADXExcelTaskPane

    Dim isCbxIndexLoading As Boolean = False
    Private FirstRun As Boolean = True

    Public Sub New()
        ' DPI is read before InitializeComponent, so it is set by the time CheckPosition and the
        ' width scaling use it.
        DPI = DPI_check(Me.CreateGraphics)
        InitializeComponent()
        FirstRun = True
        'Se necessario, aggiungere qualsiasi codice inizializzazione dopo la chiamata InitializeComponent().
        CheckPosition(CheckAbsolute)
        CheckPosition(CheckRelative)
        LoopDPIThroughControls(Me)
        ' Only the width is multiplied by DPI; the height stays at its designer value.
        Me.Size = New System.Drawing.Size(Me.Width * DPI, Me.Height)
    End Sub

    ''' <summary>
    ''' Shifts a checkbox by (1 - DPI) * 10 horizontally and half that vertically. At DPI 1 nothing
    ''' moves. At DPI 1.25, spost is -2.5, so the box moves about 2.5 pixels right and 1.25 down,
    ''' rounded to whole pixels when stored.
    ''' </summary>
    Private Sub CheckPosition(ByVal check As CheckBox)
        Dim spost As Double
        spost = (1 - DPI) * 10
        check.Left -= spost
        check.Top -= spost / 2
    End Sub

    ''' <summary>
    ''' Puts the pane into a blank state: lists emptied, inputs cleared or zeroed, and controls
    ''' disabled. Any exception is logged and not rethrown, so the pane still shows.
    ''' </summary>
    Private Sub TaskPaneChartVarianceLineEdit_ADXBeforeTaskPaneShow(sender As Object, e As ObroVik.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        Try
            Me.Visible = TaskPaneVisibility
            FirstRun = True
            ButtonOFF(BtnDelete)
            ButtonOFF(BtnLeft)
            ButtonOFF(BtnRight)
            ' The selection is cleared before Items.Clear, so the combo box is never left pointing
            ' at a removed item.
            CbxFirstPoint.SelectedIndex = -1
            CbxFirstPoint.SelectedIndex = -1
            CbxFirstPoint.Items.Clear()
            CbxSecondPoint.SelectedIndex = -1
            CbxSecondPoint.SelectedIndex = -1
            CbxSecondPoint.Items.Clear()
            CbxFirstPoint.Enabled = False
            CbxSecondPoint.Enabled = False
            ButtonOFF(BtnChangeLocation)
            RadioIncreaseGood.Enabled = False
            RadioIncreaseBad.Enabled = False
            RadioIncreaseNeutral.Enabled = False
            ButtonOFF(BtnUpdateLineColor)
            CheckAbsolute.Checked = False
            CheckAbsolute.Enabled = False
            CbxPredefinedAbsolute.SelectedIndex = -1
            CbxPredefinedAbsolute.SelectedIndex = -1
            CbxPredefinedAbsolute.Items.Clear()
            CbxPredefinedAbsolute.Enabled = False
            TxtCustomAbsolute.Clear()
            TxtCustomAbsolute.Enabled = False
            UDPredefinedAbsolute.Value = 0
            UDPredefinedAbsolute.Enabled = False
            RadioPredefinedAbsolute.Enabled = False
            RadioPredefinedAbsolute.Checked = False
            RadioCustomAbsolute.Enabled = False
            RadioCustomAbsolute.Checked = False
            ButtonOFF(BtnHighlightABS)
            CheckRelative.Checked = False
            CheckRelative.Enabled = False
            CbxPredefinedRelative.SelectedIndex = -1
            CbxPredefinedRelative.SelectedIndex = -1
            CbxPredefinedRelative.Items.Clear()
            CbxPredefinedRelative.Enabled = False
            TxtCustomRelative.Clear()
            TxtCustomRelative.Enabled = False
            UDPredefinedRelative.Value = 0
            UDPredefinedRelative.Enabled = False
            RadioPredefinedRelative.Enabled = False
            RadioPredefinedRelative.Checked = False
            RadioCustomRelative.Enabled = False
            RadioCustomRelative.Checked = False
            ButtonOFF(BtnHighlightREL)
            ButtonOFF(BtnChangeFormat)
            BtnLblIncrease.Enabled = False
            BtnLblDecrease.Enabled = False
            BtnLblMoveDown.Enabled = False
            BtnLblMoveLeft.Enabled = False
            BtnLblMoveRight.Enabled = False
            BtnLblMoveUp.Enabled = False
            ' The increase-good radio is the default choice after a reset, even though it is
            ' disabled.
            RadioIncreaseGood.Checked = True
            RadioIncreaseBad.Checked = False
            RadioIncreaseNeutral.Checked = False
            CbxIndex.SelectedIndex = -1
            CbxIndex.SelectedIndex = -1
            CbxIndex.Items.Clear()
            ButtonOFF(BtnDelete)
            ButtonOFF(BtnLeft)
            ButtonOFF(BtnRight)
            CbxFirstPoint.SelectedIndex = -1
            CbxFirstPoint.SelectedIndex = -1
            CbxFirstPoint.Items.Clear()
            CbxSecondPoint.SelectedIndex = -1
            CbxSecondPoint.SelectedIndex = -1
            CbxSecondPoint.Items.Clear()
            CbxFirstPoint.Enabled = False
            CbxSecondPoint.Enabled = False
            ButtonOFF(BtnChangeLocation)
            CbxSeriesFirst.SelectedIndex = -1
            CbxSeriesFirst.SelectedIndex = -1
            CbxSeriesSecond.SelectedIndex = -1
            CbxSeriesSecond.SelectedIndex = -1

        Catch ex As Exception
            Log.Error(ex, "Error while setting task pane visibility")
        End Try
    End Sub

    Private Sub TaskPaneChartVarianceLineEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Returns an empty string when the selection is anything other than a chart area or plot area,
    ''' or when any step throws.
    ''' </summary>
    Private Function ChartNameCheck()
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim selectedObj As Object = Nothing
        Dim chartObj As Excel.Chart = Nothing
        Dim Shapes As Excel.Shapes = Nothing
        Dim Shape As Excel.Shape = Nothing
        Dim name As String = ""

        Try
            selectedObj = xlApp.Selection
            Dim Tipo = TypeName(selectedObj)

            If Tipo = "ChartArea" Or Tipo = "PlotArea" Then
                chartObj = xlApp.ActiveChart
                Shapes = chartObj.Shapes
                Shape = Shapes.Item(1)
                Dim selectedname = Shape.Name
                ' Takes the index of the second underscore. The 1-based Mid start of position + 2
                ' is the character after it, and the length runs up to "#". For "ab_cd_efg#1":
                ' position 5, "#" at 9, len 3, and the result is "efg".
                Dim position = Shape.Name.IndexOf("_", Shape.Name.IndexOf("_") + 1)
                Dim len = Shape.Name.IndexOf("#") - position - 1
                ' With no "#" or fewer than two underscores, the length can go negative. Mid then
                ' throws, and the catch leaves name empty.
                name = Mid(Shape.Name, position + 2, len)
            End If
        Catch ex As Exception
            Log.Error(ex, "Erorr during checking chart name")
        Finally
            ' COM references are released in reverse order of acquisition inside Finally, so this
            ' happens on both the success path and the failure path. The Application object is not
            ' released here.
            VELBENO_COM.Release(Shape)
            VELBENO_COM.Release(Shapes)
            VELBENO_COM.Release(chartObj)
            VELBENO_COM.Release(selectedObj)
        End Try
        Return name
    End Function

End Class
