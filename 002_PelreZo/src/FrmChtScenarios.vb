' A settings form for chart scenarios. The constructor scales fonts by DPI, shows a loading panel
' and fills the scenario combo box with the four scenario names of the active chart style. Load
' then runs FormReloading, which loads the pattern images, applies the settings for the current
' style and scenario, and redraws the charts. Selecting a scenario afterwards sets CurrentScenario
' and runs FormReloading again.
Imports NLog

Partial Public Class FrmChtScenarios
    Inherits System.Windows.Forms.Form

    Private ReadOnly Font_Dialog As New FontDialog
    Private ReadOnly MyDialog As New ColorDialog
    ''' <summary>
    ''' DPI multiplies the sizes of the three up-down fonts in the constructor.
    ''' </summary>
    Private DPI As Single = DPI_check(CreateGraphics())
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim DiffDPI As Double = (1 - DPI) * 10

        LoopDPIThroughControls(Me)

        ' Each new font keeps its name and style, and its size is the old size times DPI. For
        ' example, 9 pt at a DPI of 1.25 becomes 11.25 pt.
        UpDownLineScenarios.Font = New Font(UpDownLineScenarios.Font.Name, UpDownLineScenarios.Font.Size * DPI, UpDownLineScenarios.Font.Style, GraphicsUnit.Point, 238)
        UpDownMarkerScenarios.Font = New Font(UpDownMarkerScenarios.Font.Name, UpDownMarkerScenarios.Font.Size * DPI, UpDownMarkerScenarios.Font.Style, GraphicsUnit.Point, 238)

        UpDownColumnLineScenarios.Font = New Font(UpDownColumnLineScenarios.Font.Name, UpDownColumnLineScenarios.Font.Size * DPI, UpDownColumnLineScenarios.Font.Style, GraphicsUnit.Point, 238)

        ' The wait cursor stays on until the Finally block in Load resets it. If the constructor
        ' throws, its Catch resets it at once.
        Cursor.Current = Cursors.WaitCursor

        Try

            ' The panel covers a 900x700 area at the origin while the form is being built. Load
            ' shrinks it to 1x1 and hides it.
            PanelLoading.Visible = True
            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(900, 700)

            ' Each picture box gets a blank bitmap the size of the box before the first
            ' RefreshCharts.
            PbChartColumnScenarios.Image = New Bitmap(PbChartColumnScenarios.Width, PbChartColumnScenarios.Height)
            PbChartLineScenarios.Image = New Bitmap(PbChartLineScenarios.Width, PbChartLineScenarios.Height)

            MyDialog.CustomColors = My.Settings.CustomColors

            ' CurrentScenario is 0 only for the first SettingsLoad. Combo selections later map to
            ' index + 1.
            CurrentScenario = 0
            CurrentStyle = My.Settings.ChartStyleActiveIndex

            CbxScenarios.SelectedIndex = -1
            CbxScenarios.Items.Clear()

            ' Styles 0 to 4 each have their own four settings, added in the order actual, past,
            ' forecast, budget. Any other style falls back to style 0's names.
            Select Case CurrentStyle
                Case 0
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioActual0)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioPast0)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioForecast0)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioBudget0)

                Case 1
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioActual1)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioPast1)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioForecast1)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioBudget1)

                Case 2
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioActual2)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioPast2)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioForecast2)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioBudget2)

                Case 3
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioActual3)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioPast3)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioForecast3)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioBudget3)

                Case 4
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioActual4)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioPast4)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioForecast4)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioBudget4)

                Case Else
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioActual0)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioPast0)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioForecast0)
                    CbxScenarios.Items.Add(My.Settings.ChartScenarioBudget0)
            End Select

        Catch ex As Exception
            Log.Error(ex, "Error in userform initialization event")
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub FrmChtScenarios_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try
            FormReloading()
            ' FormReloading has already set FrmLoaded, so this selection fires the handler. The
            ' handler sets CurrentScenario to 1 and reloads the form a second time.
            CbxScenarios.SelectedIndex = 0

            PanelLoading.Top = 0
            PanelLoading.Left = 0
            PanelLoading.Size = New Size(1, 1)
            PanelLoading.Visible = False
        Catch ex As Exception
            Log.Error(ex, "Error in FrmChtScenarios_Load event")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Fills seven combo boxes from four image lists, with fill and marker patterns sharing one
    ''' list. Only the line pattern and line style combos pass True. It then applies the settings
    ''' for CurrentStyle and CurrentScenario, redraws the charts and marks the form as loaded.
    ''' </summary>
    Private Sub FormReloading()

        Try

            PatternsLoad(CbxFillPatternScenarios, ImageListPatternScenarios, False)
            PatternsLoad(CbxLinePatternScenarios, ImageListLinePatternScenarios, True)
            PatternsLoad(CbxLineStyleScenarios, ImageListLineStyleScenarios, True)

            PatternsLoad(CbxMarkerPatternScenarios, ImageListPatternScenarios, False)
            PatternsLoad(CbxMarkerStyleScenarios, ImageListMarkerStyleScenarios, False)

            PatternsLoad(CbxColumnLinePatternScenarios, ImageListLinePatternScenarios, True)
            PatternsLoad(CbxColumnLineStyleScenarios, ImageListLineStyleScenarios, True)

            SettingsLoad(CurrentStyle, CurrentScenario)
            RefreshCharts()
            ' If any step above throws, this line is skipped and the Catch only logs the error.
            FrmLoaded = True

        Catch ex As Exception
            Log.Error(ex, "Error while reloading the form")
        End Try

    End Sub

    Private Sub CbxScenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxScenarios.SelectedIndexChanged

        Try

            ' Selection changes made while FrmLoaded is not set, such as those during
            ' construction, do not reload anything.
            If FrmLoaded Then

                ' Index 0 gives scenario 1 and index 3 gives scenario 4, so scenario 0 can never
                ' be chosen here.
                CurrentScenario = CbxScenarios.SelectedIndex + 1
                FormReloading()
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in CbxScenarios_SelectedIndexChanged event")
        End Try

    End Sub

End Class
