Imports Excel = Microsoft.Office.Interop.Excel
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports System.Windows.Forms

''' <summary>
''' The scale and resize dialogs, the chart start pane, the
''' PowerPoint connection pane, the settings hub with its editors, shortcuts, language,
''' export/import and reset, and the welcome screen. Each runs from the control the user
''' clicks, with AddinModule connected to a stand-in as OfficeHost connects it and the licence
''' check lifted by the test; the dialog is driven through its controls while it is open.
''' </summary>
Public Class SettingsFormsTests

    ''' <summary>
    ''' Ribbon control IDs that Drive hands to Addin.ClickControl, so each test starts its dialog
    ''' from the control a user would click.
    ''' </summary>
    Private Const ScaleChangeId As String = "adxRibbonButton_5bf8b26755a74670b0767f577de3adff"
    Private Const ResizeId As String = "adxRibbonButton_1b7ce446d3304947855d729d22f7cf2d"
    Private Const AlignLeftId As String = "adxRibbonButton_5c16254fcbb74ac98644be74966d5c6b"
    Private Const AlignTopId As String = "adxRibbonButton_7150424fa89c407bb2f733a45f332f7e"
    Private Const StackId As String = "adxRibbonButton_98f6602fca954eed8bd2c725ed1ac409"
    Private Const SettingsId As String = "adxRibbonButton_96f9bac2b4dd436f8e70bf3b40f5de67"
    
    <Fact>
    Public Sub ScaleChangeSetsTheChosenScale()
        Using t As New ExcelTest()
            Dim co = t.NewChart("D2")
            Dim prefix = t.DataPrefix(co)
            co.Activate()
            ' The lambda runs while FrmScaleChange is open, so every edit and press goes through
            ' the dialog's own controls and handlers.
            t.Drive(ScaleChangeId, "FrmScaleChange",
                    Sub(f)
                        ' A non-numeric minimum is refused: the dialog stays open and its message
                        ' box is noted in t.Dialogs, which is why exactly one caption is expected
                        ' after the Drive.
                        Edit(f, "TxtMin", "abc")
                        Edit(f, "TxtMax", "50")
                        Press(f, "BtnChange")
                        Assert.True(f.Visible, "a wrong minimum keeps the dialog open")
                        ' Correcting only the minimum is enough; the maximum of 50 typed earlier
                        ' is still in its box for the second press.
                        Edit(f, "TxtMin", "5")
                        Press(f, "BtnChange")
                    End Sub)
            ' One caption only: the refused "abc" opened a box, while the accepted minimum of 5
            ' closed the dialog without any further window.
            Assert.Equal({VELBENO_Language.MsgBoxTITLE}, t.Dialogs)
            ' Change empties the chart's manual-scale cells (the "X" marks) and fixes the value axis,
            ' then hides it.
            Assert.Equal("", "" & CStr(t.Book.Names.Item(prefix & "_DATA_SCALE_MIN_EDIT").RefersToRange.Value))
            Assert.Equal("", "" & CStr(t.Book.Names.Item(prefix & "_DATA_SCALE_MAX_EDIT").RefersToRange.Value))
            Assert.False(CBool(co.Chart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)))
        End Using
    End Sub

    <Fact>
    Public Sub ResizeGivesTheChartTheTypedSize()
        Using t As New ExcelTest()
            Dim co = t.NewChart("D2")
            co.Activate()
            t.Drive(ResizeId, "FrmResize",
                    Sub(f)
                        ' Before any edit, the width box shows the chart's width rounded to two
                        ' places, so a chart made 360 wide by NewChart shows Math.Round(360.0,
                        ' 2).ToString(), that is "360".
                        Assert.Equal(Math.Round(CDbl(co.Width), 2).ToString(), f.Controls.Find("TxtWidth", True)(0).Text)
                        Edit(f, "TxtWidth", "300")
                        ' A fractional height checks that the typed value reaches the chart
                        ' unrounded, as the height assertion after the Drive shows.
                        Edit(f, "TxtHeight", "180.5")
                        Press(f, "BtnResize")
                    End Sub)
            Assert.Equal(300.0, CDbl(co.Width))
            Assert.Equal(180.5, CDbl(co.Height))
        End Using
    End Sub

    <Fact>
    Public Sub AlignAndStackPlaceTheSelectedCharts()
        Using t As New ExcelTest()
            Dim first = t.NewChart("D2")
            Dim second = t.NewChart("D20")
            ' Each job acts on the charts selected when its button is clicked, so the selection is
            ' set again before every Drive.
            Dim both = Sub() t.Sheet.Shapes.Range({first.Name, second.Name}).Select()
            Dim dest As Excel.Range

            both()
            ' Both charts go to H2 with width 240 and height 150, the first chart at the top of
            ' the stack.
            t.Drive(AlignLeftId, "FrmResizeStackLeft", Sub(f) Fill(f, "TxtWidth=240", "TxtHeight=150", "TxtDest=H2", "BtnStack"))
            dest = t.Sheet.Range("H2")
            ' Both left edges land on H2's left edge.
            Assert.Equal(Points(dest.Left, dest.Left), Points(first.Left, second.Left))
            ' Stacking follows selection order: the first chart sits at H2's top and the second
            ' 150 points lower, the typed height.
            Assert.Equal(Points(dest.Top, dest.Top + 150), Points(first.Top, second.Top))
            Assert.Equal(Points(240), Points(second.Width))

            both()
            ' Width and height of 0 leave the sizes from the previous job in place, so the charts
            ' are still 240 wide when placed side by side.
            t.Drive(AlignTopId, "FrmResizeStackTop", Sub(f) Fill(f, "TxtWidth=0", "TxtHeight=0", "TxtDest=B30", "BtnStack"))
            dest = t.Sheet.Range("B30")
            Assert.Equal(Points(dest.Top, dest.Top), Points(first.Top, second.Top))
            ' Side by side from B30: the first chart at B30's left edge, the second at B30.Left +
            ' 240, the width kept from the left-align job.
            Assert.Equal(Points(dest.Left, dest.Left + 240), Points(first.Left, second.Left))

            both()
            t.Drive(StackId, "FrmResizeStack",
                    Sub(f)
                        ' A grid of 1 column by 1 row holds one chart, so with two charts selected
                        ' the press is refused and the dialog stays open.
                        Fill(f, "TxtWidth=200", "TxtHeight=100", "TxtDest=A40", "TxtColumns=1", "TxtRows=1", "BtnStack")
                        Assert.True(f.Visible, "a grid too small for two charts keeps the dialog open")
                        ' Only the rows change; the other boxes keep their values, giving 1 column
                        ' by 2 rows, so the second chart sits 100 points below the first.
                        Fill(f, "TxtRows=2", "BtnStack")
                    End Sub)
            dest = t.Sheet.Range("A40")
            Assert.Equal(Points(dest.Left, dest.Left), Points(first.Left, second.Left))
            Assert.Equal(Points(dest.Top, dest.Top + 100), Points(first.Top, second.Top))
            ' t.Dialogs collects windows across all three Drive calls, so a single entry means
            ' that only the too-small grid opened a message box.
            Assert.Single(t.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub StartPaneShowsOnChartSelectionAndLeadsToThePanes()
        Using t As New ExcelTest()
            ' The setting is shared with other tests, so its value is kept here and restored in
            ' Finally, even when an assertion fails.
            Dim keep = AddinSettings("ChartsShowTaskPaneSTART")
            Try
                AddinSettings("ChartsShowTaskPaneSTART") = True
                Dim co = t.NewChart("D2")
                co.Activate()
                ' Raising CommandBarsUpdate by hand gives the add-in the moment at which it reads
                ' the new chart selection and decides whether to show the start pane.
                t.Addin.GetComponents().OfType(Of ObroVik.MSO.ADXExcelAppEvents)().Single().RaiseCommandBarsUpdate()
                Dim start = t.Pane("PelreZo.TaskPaneChartStart")
                Assert.True(start.Visible)
                ' The label names the selected chart by its type followed by a number.
                Assert.Matches("^COLUMN chart \d+$", start.Controls.Find("LblSelection", True)(0).Text)

                ' The add button swaps panes rather than stacking them: the marker pane shows and
                ' the start pane hides.
                Press(start, "BtnVarLineAdd")
                Dim marker = t.Pane("PelreZo.TaskPaneChartVarianceLine")
                Assert.True(marker.Visible)
                Assert.False(start.Visible)

                ' The marker pane's Back button returns to the start pane.
                Press(marker, "BtnBack")
                Assert.True(start.Visible)
                Assert.False(marker.Visible)
            Finally
                AddinSettings("ChartsShowTaskPaneSTART") = keep
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The pane as the PowerPoint pane manager makes it: it shows the link tags of the picture selected
    ''' in PowerPoint, follows the selection (UpdateConnectionInfo, called on WindowSelectionChange), and
    ''' empties for a shape without a link.
    ''' </summary>
    <Fact>
    Public Sub ConnectionPaneShowsTheLinkOfTheSelectedPicture()
        ' The ModalCloser closes any window that opens during the test, such as the startup
        ' licence box, so nothing blocks the thread.
        Using closer As New ModalCloser(), ui As New UiThreadContext()
            Dim ppt As New PowerPoint.Application()
            Dim slide = ppt.Presentations.Add().Slides.Add(1, PowerPoint.PpSlideLayout.ppLayoutBlank)
            Dim addin As New AddinModule()
            ' Connected as a PowerPoint host with the presentation ribbon, so the pane below is
            ' created in the same state the pane manager would leave it in.
            Connect(addin, ppt, ObroVik.MSO.ADXOfficeHostApp.ohaPowerPoint, "Microsoft.PowerPoint.Presentation")
            ' Builds a rectangle carrying one tag per "key=value" entry; splitting at the first
            ' "=" only, so "Location=/data/Sales.xlsx" gives the key "Location" and the value
            ' "/data/Sales.xlsx".
            Dim shape = Function(tags As String())
                            Dim shp = slide.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 50)
                            For Each tag In tags
                                Dim kv = tag.Split({"="c}, 2)
                                shp.Tags.Add(kv(0), kv(1))
                            Next
                            Return shp
                        End Function
            ' The Verification tag carrying TagName marks the shape as one of the add-in's links;
            ' the other tags are the fields the pane shows.
            Dim linked = Function(file As String, sheet As String) shape({"Verification=" & VELBENO_Language.TagName, "ID=RNG_1", "Location=/data/" & file,
                                                                         "File name=" & file, "Sheet=" & sheet, "Source=A1:B4", "User=tester",
                                                                         "Last update=2024-05-01", "Origin=RANGE"})
            Dim first = linked("Sales.xlsx", "Q1")
            Dim second = linked("Costs.xlsx", "Q2")
            ' No tags at all, so the pane has nothing to read and must empty its boxes.
            Dim plain = shape({})
            Try
                Using pane As New TaskPanePptConnectionInfo()
                    ' Single() makes the test fail if a box is renamed or appears twice.
                    Dim box = Function(name As String) pane.Controls.Find(name, True).Single().Text
                    first.Select()
                    ' UpdateConnectionInfo is called by hand after each Select, in place of the
                    ' WindowSelectionChange event.
                    pane.UpdateConnectionInfo()
                    ' Each box shows one tag: ID, File name, Sheet, Source and Origin, in that
                    ' order.
                    Assert.Equal({"RNG_1", "Sales.xlsx", "Q1", "A1:B4", "RANGE"}, {box("TxtId"), box("TxtFileName"), box("TxtSheet"), box("TxtSource"), box("TxtOrigin")})

                    second.Select()
                    pane.UpdateConnectionInfo()
                    ' After the selection moves, the boxes show the second shape's tags, including
                    ' the full Location path.
                    Assert.Equal({"Costs.xlsx", "/data/Costs.xlsx"}, {box("TxtFileName"), box("TxtLocation")})

                    plain.Select()
                    pane.UpdateConnectionInfo()
                    Assert.Equal("", box("TxtFileName"))
                End Using
            Finally
                ' Shutdown sits in Finally so the add-in is disconnected from PowerPoint even when
                ' an assertion fails.
                addin.BeginShutdown()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SettingsHubOpensEachEditorAndSavesShortcutsAndLanguage()
        Using t As New ExcelTest()
            ' The test writes shortcut 1, its enabled flag and the language; all three are kept
            ' here and restored in Finally.
            Dim keepShortcut = AddinSettings("AdxShortcut1"), keepEnabled = AddinSettings("AdxShortcutEnabled1"), keepLanguage = AddinSettings("Language")
            Dim pages As New List(Of String), offered As String() = Nothing
            Try
                t.Drive(SettingsId, "FrmGeneralSettings",
                        Sub(f)
                            ' Each menu button loads its editor as a Form inside PanelContent; the
                            ' type name of the single Form there is recorded and checked in order
                            ' after the Drive.
                            For Each menu In {"BtnMenuScenarios", "BtnMenuFontSize", "BtnMenuStacked", "BtnMenuVariancesAbsolute", "BtnMenuVariancesRelative",
                                              "BtnMenuComments", "BtnMenuTable", "BtnMenuToolNotes", "BtnMenuShortcuts"}
                                Press(f, menu)
                                ' Single() also checks that switching menus replaces the previous
                                ' editor rather than adding another one.
                                pages.Add(f.Controls.Find("PanelContent", True)(0).Controls.OfType(Of Form)().Single().GetType().Name)
                            Next
                            ' The shortcut editor is on show: give the first function CTRL+SHIFT+ALT+Numeric / and save.
                            Dim list = CType(f.Controls.Find("LvShortcuts", True)(0), ListView)
                            Assert.Equal(182, list.Items.Count)
                            list.Items(0).Selected = True
                            list.Items(0).Checked = True
                            ' The key list shows "Numeric /", but the saved setting reads
                            ' "Divide", so the editor shows one name for a key and stores another.
                            CType(f.Controls.Find("CbxList", True)(0), ComboBox).SelectedItem = "Numeric /"
                            For Each modifier In {"CbxCtrl", "CbxShift", "CbxAlt"}
                                CType(f.Controls.Find(modifier, True)(0), CheckBox).Checked = True
                            Next
                            ' The shortcut column shows the checked modifiers in the order CTRL,
                            ' SHIFT, ALT, followed by the key.
                            Assert.Equal("CTRL+SHIFT+ALT+Numeric /", list.Items(0).SubItems(2).Text)
                            Press(f, "BtnSave")

                            ' A language stored with no texts: the list offers only the one that has them.
                            AddinSettings("Language") = "Polish"
                            ' Reopening the General page rebuilds the language list after the
                            ' setting was changed behind the dialog's back.
                            Press(f, "BtnMenuGeneral")
                            Dim languages = CType(f.Controls.Find("CbxLanguage", True)(0), ComboBox)
                            offered = languages.Items.Cast(Of String)().ToArray()
                            Press(f, "BtnSaveGeneral")
                        End Sub)
                Assert.Equal({"FrmChtScenarios", "FrmChtFontSize", "FrmChtStacked", "FrmChtVariancesAbsolute", "FrmChtVariancesRelative",
                              "FrmChtComments", "FrmTable", "FrmToolNotes", "FrmShortcuts"}, pages)
                ' Saved in the stored form: the modifiers as shown, with the key under its stored
                ' name.
                Assert.Equal("CTRL+SHIFT+ALT+Divide", AddinSettings("AdxShortcut1"))
                Assert.True(CBool(AddinSettings("AdxShortcutEnabled1")))
                ' Polish, stored with no texts, is not offered; only English is.
                Assert.Equal({"English"}, offered)
                ' Saving the General page replaces the unusable stored language with the only
                ' offered one.
                Assert.Equal("English", AddinSettings("Language"))
            Finally
                AddinSettings("AdxShortcut1") = keepShortcut
                AddinSettings("AdxShortcutEnabled1") = keepEnabled
                AddinSettings("Language") = keepLanguage
                ' Save makes the restored values persistent, Load reloads the texts for the
                ' restored language, and ShortcutAssignment runs again from the restored settings,
                ' so later tests start from them.
                AddinSettings.Save()
                VELBENO_Language.Load()
                t.Addin.ShortcutAssignment()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RelativeVarianceSaveActivatesItsOwnAxisColour()
        Using t As New ExcelTest()
            ' The first key is the relative preset's own colour under the current style; the
            ' second is the active colour that saving the preset is expected to set.
            Dim keys = {"Style" & VELBENO_Language.CurrentStyle & "VarRelAxisScenario1Color", "StyleActiveVarRelAxisScenario1Color"}
            Dim kept = keys.Select(Function(k) AddinSettings(k)).ToArray()
            ' FromArgb with three arguments gives full alpha; colours are compared through ToArgb
            ' because Color equality also compares names, not only values.
            Dim picked = Drawing.Color.FromArgb(1, 2, 3)
            Try
                t.Drive(SettingsId, "FrmGeneralSettings",
                        Sub(f)
                            Press(f, "BtnMenuVariancesRelative")
                            ' Setting the button's BackColor stands in for picking a colour; the
                            ' save takes the colour from the button, as the assertion after the
                            ' Drive shows.
                            f.Controls.Find("BtnAxisColor1", True).Single().BackColor = picked
                            Press(f, "BtnStyleSave")
                        End Sub)
                ' The relative preset's own scenario 1 axis colour becomes the active one.
                Assert.Equal(picked.ToArgb(), CType(AddinSettings("StyleActiveVarRelAxisScenario1Color"), Drawing.Color).ToArgb())
            Finally
                ' 0 To 1 matches the two keys and their kept values, index for index.
                For i As Integer = 0 To 1
                    AddinSettings(keys(i)) = kept(i)
                Next
                AddinSettings.Save()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SaveWithAWrongFontSizeReportsTheError()
        Using t As New ExcelTest()
            t.Drive(SettingsId, "FrmGeneralSettings",
                    Sub(f)
                        Press(f, "BtnMenuComments")
                        ' A non-numeric size is refused on save with the settings error message,
                        ' first in the comments editor and then in the tool notes editor, so
                        ' Messages holds that text twice.
                        Fill(f, "TxtNumberFontSize=abc", "BtnSave")
                        Press(f, "BtnMenuToolNotes")
                        Fill(f, "TxtFontSizeNew=abc", "BtnSave")
                    End Sub)
            Assert.Equal({VELBENO_Language.MsgSettingsSaveError, VELBENO_Language.MsgSettingsSaveError}, t.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ShortcutDuplicatesListOnlyTheEntriesSharingTheShortcut()
        Using t As New ExcelTest()
            ' The test edits the first three shortcut entries, so settings AdxShortcut1 to 3 are
            ' kept and restored.
            Dim keep = Enumerable.Range(1, 3).Select(Function(i) AddinSettings("AdxShortcut" & i)).ToArray()
            Dim entries As String() = Nothing
            Try
                t.Drive(SettingsId, "FrmGeneralSettings",
                        Sub(f)
                            Press(f, "BtnMenuShortcuts")
                            Dim list = CType(f.Controls.Find("LvShortcuts", True)(0), ListView)
                            ' Writing the shortcut column directly sets up a clash: items 0 and 1
                            ' share SHIFT+A, while item 2 only contains that text inside
                            ' CTRL+SHIFT+A.
                            list.Items(0).SubItems(2).Text = "SHIFT+A"
                            list.Items(1).SubItems(2).Text = "SHIFT+A"
                            list.Items(2).SubItems(2).Text = "CTRL+SHIFT+A"
                            ' Builds the lines expected in the report, one per clashing entry, in
                            ' the form "first column / second column / SHIFT+A".
                            entries = list.Items.Cast(Of ListViewItem)().Take(2).Select(Function(i) i.Text & " / " & i.SubItems(1).Text & " / SHIFT+A").ToArray()
                            Press(f, "BtnSave")
                        End Sub)
                ' CTRL+SHIFT+A holds SHIFT+A as text but is another shortcut: not listed.
                Dim nl = Environment.NewLine
                ' The report must hold exactly these two lines as one block between blank lines,
                ' so a third line for the CTRL+SHIFT+A entry would break the match.
                Assert.Contains(nl & nl & String.Join(nl, entries) & nl & nl, t.Messages(0))
            Finally
                For i As Integer = 1 To 3
                    AddinSettings("AdxShortcut" & i) = keep(i - 1)
                Next
                AddinSettings.Save()
                t.Addin.ShortcutAssignment()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SettingsExportThenImportRestoresAndATamperedFileIsRefused()
        Using t As New ExcelTest()
            ' A fresh file name for each run: a GUID in "N" format gives 32 hex digits without
            ' hyphens, so runs never share a file.
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "hforms-" & Guid.NewGuid().ToString("N") & ".config")
            Dim keep As Integer = CInt(AddinSettings("ToolsFontSize1"))
            Try
                ' Opens the hub, types the file path into TxtSettingsFile, then runs the given
                ' action on the same open form.
                Dim onHub = Sub(action As Action(Of Form))
                                t.Drive(SettingsId, "FrmGeneralSettings",
                                        Sub(f)
                                            Edit(f, "TxtSettingsFile", file)
                                            action(f)
                                        End Sub)
                            End Sub
                onHub(Sub(f) Press(f, "BtnExport"))
                ' The exported file carries a signature that ValidateHMAC accepts.
                Assert.True(VELBENO_Settings.ValidateHMAC(file))

                ' The value is moved away from the exported one so the import has something to
                ' restore.
                AddinSettings("ToolsFontSize1") = keep + 7
                onHub(Sub(f)
                          ' With the visualisations import unchecked, the font size is still
                          ' restored, so this setting lies outside that part of the import.
                          CType(f.Controls.Find("CheckImportVisualizations", True)(0), CheckBox).Checked = False
                          Press(f, "BtnImport")
                      End Sub)
                Assert.Equal(keep, AddinSettings("ToolsFontSize1"))

                ' One value changed inside the signed part: the signature no longer fits.
                Dim xml = IO.File.ReadAllText(file)
                ' The setting is stored as an element named after it, holding its value as plain
                ' text.
                Dim stored = "<ToolsFontSize1>" & keep & "</ToolsFontSize1>"
                Assert.Contains(stored, xml)
                ' Rewrites one signed value, keep + 1, while leaving the signature as it was.
                IO.File.WriteAllText(file, xml.Replace(stored, "<ToolsFontSize1>" & (keep + 1) & "</ToolsFontSize1>"))
                AddinSettings("ToolsFontSize1") = keep + 7
                ' Earlier message boxes are cleared so that the refusal is the only window counted
                ' afterwards.
                t.Dialogs.Clear()
                onHub(Sub(f) Press(f, "BtnImport"))
                Assert.False(VELBENO_Settings.ValidateHMAC(file))
                ' The refused file changes nothing: the value set before the import, keep + 7, is
                ' still there.
                Assert.Equal(keep + 7, AddinSettings("ToolsFontSize1"))
                Assert.Single(t.Dialogs)

                ' Reset (after its question) brings the stored default back.
                onHub(Sub(f) Press(f, "BtnReset"))
                ' The default is read from the settings property's DefaultValue and converted with
                ' CInt before comparing.
                Assert.Equal(CInt(AddinSettings.Properties("ToolsFontSize1").DefaultValue), AddinSettings("ToolsFontSize1"))
            Finally
                AddinSettings("ToolsFontSize1") = keep
                AddinSettings.Save()
                ' Deleted in Finally so the temp file does not outlive a failing test.
                IO.File.Delete(file)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WelcomeScreenShowsTheVersionAndCloses()
        Using ui As New UiThreadContext()
            ' The texts are loaded before the form is built, since the version label is compared
            ' with VELBENO_Language.ApplicationVersion.
            VELBENO_Language.Load()
            Using welcome As New FrmWelcome()
                welcome.Show()
                ' DoEvents lets the form finish showing before its label is read.
                Application.DoEvents()
                Assert.Equal(VELBENO_Language.ApplicationVersion, welcome.Controls.Find("LblVersion", True)(0).Text)
                Press(welcome, "BtnStart")
                ' The start button must leave DialogResult at OK and the form hidden.
                Assert.Equal(DialogResult.OK, welcome.DialogResult)
                Assert.False(welcome.Visible)
            End Using
        End Using
    End Sub

#Region "Helpers"

    ''' <summary>Positions and sizes to a tenth of a point: the stand-in keeps shapes' in Single.</summary>
    Private Shared Function Points(ParamArray values As Object()) As Double()
        ' Rounds to one decimal so that positions held with Single precision and exact Double sums
        ' compare equal, e.g. 150.00001 and 150.0 both become 150.0.
        Return values.Select(Function(v) Math.Round(CDbl(v), 1)).ToArray()
    End Function

    Private Shared Sub Edit(form As Control, name As String, text As String)
        ' Single() makes a missing or duplicated control name fail the test at once.
        form.Controls.Find(name, True).Single().Text = text
    End Sub

    Private Shared Sub Press(form As Control, name As String)
        ' PerformClick runs the button's Click handlers just as a user's click does; the cast
        ' fails if the named control is not a Button.
        CType(form.Controls.Find(name, True).Single(), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Connects the add-in as OfficeHost does and waits for the startup licence check, which the
    ''' stand-in refuses (every feature switched off). The test then lifts the check itself, through
    ''' the add-in's own EnableFeatures, as a licence that passed would.
    ''' </summary>
    Private Shared Sub Connect(addin As AddinModule, host As Object, hostType As ObroVik.MSO.ADXOfficeHostApp, ribbonId As String)
        ' Raised before connecting, so the wait loop below cannot end before the startup check has
        ' started and cleared the flag.
        AddinModule.isWorking = True
        ' The refusal's message box, shown by the check on its pool thread, is closed as a user would.
        Using New ModalCloser()
            addin.ConnectToHost(host, hostType)
            addin.RibbonBeforeCreate(ribbonId)
            addin.RibbonLoaded()
            addin.StartupComplete()
            Dim watch = Diagnostics.Stopwatch.StartNew()
            ' Pumps messages while the check runs, giving up after 30 seconds so a hung check
            ' cannot block the run forever.
            While AddinModule.isWorking AndAlso watch.Elapsed.TotalSeconds < 30
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
        End Using
        ' EnableFeatures is not public, so it is found and called through reflection on this
        ' add-in instance.
        GetType(AddinModule).GetMethod("EnableFeatures", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(addin, Nothing)
    End Sub

    ''' <summary>Each "Name=text" sets a box, each bare "Name" presses a button, in order.</summary>
    Private Shared Sub Fill(form As Control, ParamArray steps As String())
        For Each [step] In steps
            ' Splitting at the first "=" only gives two parts for "TxtDest=H2" and one for
            ' "BtnStack"; any later "=" stays in the text.
            Dim parts = [step].Split({"="c}, 2)
            If parts.Length = 2 Then Edit(form, parts(0), parts(1)) Else Press(form, parts(0))
        Next
    End Sub

    ''' <summary>
    ''' A stand-in Excel with a book holding categories in A2:A4 and numbers in B2:B4, and the add-in
    ''' connected to it as OfficeHost connects it, the licence check lifted.
    ''' </summary>
    Private NotInheritable Class ExcelTest
        Implements IDisposable

        ''' <summary>
        ''' Each test case builds its own Excel application, book and add-in, and none of them is
        ''' shared between tests.
        ''' </summary>
        Public ReadOnly App As New Excel.Application()
        Public ReadOnly Book As Excel.Workbook
        Public ReadOnly Sheet As Excel.Worksheet
        Public ReadOnly Addin As New AddinModule()
        ''' <summary>The captions of the other windows (message boxes) that opened, in order.</summary>
        Public ReadOnly Dialogs As New List(Of String)
        ''' <summary>The texts of the message boxes that opened, in order (Mono keeps one in a field).</summary>
        Public ReadOnly Messages As New List(Of String)
        ''' <summary>
        ''' Created along with the other fields and disposed last, after the add-in has been shut
        ''' down.
        ''' </summary>
        Private ReadOnly ui As New UiThreadContext()

        Public Sub New()
            Book = App.Workbooks.Add()
            Sheet = Book.ActiveSheet
            Dim data(,) As Object = {{"Jan", 10}, {"Feb", 20}, {"Mar", 30}}
            For r As Integer = 0 To 2
                For c As Integer = 0 To 1
                    ' r + 2 and c + 1 shift the 3×2 array to start at A2, so "Jan" lands in A2 and
                    ' 10 in B2.
                    Sheet.Cells(r + 2, c + 1).Value = data(r, c)
                Next
            Next
            ' The add-in is connected only after the book and its data exist.
            Connect(Addin, App, ObroVik.MSO.ADXOfficeHostApp.ohaExcel, "Microsoft.Excel.Workbook")
        End Sub

        ''' <summary>
        ''' Clicks the ribbon control; the window of that name is handed to the action while it is
        ''' open, then closed. A message box asking a question is answered Yes; every other window is
        ''' noted by caption and closed.
        ''' </summary>
        Public Sub Drive(buttonId As String, formName As String, action As Action(Of Form))
            ' Called for each window the ModalCloser sees while the ribbon control is clicked; the
            ' named dialog goes to the action, and every other window is recorded and answered.
            Dim onWindow = Sub(form As Form)
                               If form.Name = formName Then
                                   action(form)
                                   Return
                               End If
                               Dialogs.Add(form.Text)
                               ' The message text is read from a non-public field through
                               ' reflection, and only when the window has that field.
                               Dim field = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               If field IsNot Nothing Then Messages.Add(CStr(field.GetValue(form)))
                               ' A Yes button is recognised by its DialogResult or by its caption
                               ' with the "&" mnemonic removed, so "&Yes" matches.
                               Dim yes = form.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes OrElse b.Text.Replace("&", "") = "Yes")
                               If yes IsNot Nothing Then yes.PerformClick()
                           End Sub
            Using New ModalCloser(onWindow)
                ' The ModalCloser stays active for the whole click, so the dialogs it handles open
                ' and close before ClickControl returns, which the assertion requires to be True.
                Assert.True(Addin.ClickControl(buttonId))
            End Using
        End Sub

        ''' <summary>
        ''' An add-in column chart at the cell dest, as the jobs here recognise one (see VELBENO_Charts):
        ''' its first inner shape named PrefixCht_N_COLUMN#.., and its manual-scale cells named
        ''' Prefix_N_COLUMN_DATA_SCALE_MIN_EDIT / _MAX_EDIT. Made directly rather than through the
        ''' column wizard, whose own tests cover it.
        ''' </summary>
        Public Function NewChart(dest As String) As Excel.ChartObject
            Dim charts As Excel.ChartObjects = Sheet.ChartObjects()
            ' Numbering follows the chart count, so the first chart gets 1 and the second 2, which
            ' keeps the shape names, range names and F/G rows apart.
            Dim n As Integer = charts.Count + 1
            Dim cell As Excel.Range = Sheet.Range(dest)
            Dim co As Excel.ChartObject = charts.Add(cell.Left, cell.Top, 360, 216)
            co.Chart.ChartType = Excel.XlChartType.xlColumnClustered
            co.Chart.SetSourceData(Sheet.Range("B2:B4"))
            ' The first inner shape carries the chart's name, e.g. PrefixCht & "_1_COLUMN#1S" for
            ' the first chart, which DataPrefix later cuts at "#".
            co.Chart.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, 0, 0, 1, 1).Name = VELBENO_Language.PrefixCht & "_" & n & "_COLUMN#1S"
            Dim prefix As String = VELBENO_Language.Prefix & "_" & n & "_COLUMN"
            ' An "X" in F n and G n marks the manual scale; the scale test expects the change to
            ' empty both cells.
            Sheet.Range("F" & n).Value = "X"
            Sheet.Range("G" & n).Value = "X"
            Book.Names.Add(prefix & "_DATA_SCALE_MIN_EDIT", Sheet.Range("F" & n))
            Book.Names.Add(prefix & "_DATA_SCALE_MAX_EDIT", Sheet.Range("G" & n))
            Return co
        End Function

        ''' <summary>The prefix of the chart's data names: its first shape's name up to "#", with the data prefix.</summary>
        Public Function DataPrefix(co As Excel.ChartObject) As String
            Dim shapeName As String = co.Chart.Shapes.Item(1).Name
            ' Cuts the name at "#" and swaps the chart prefix for the data prefix, so
            ' PrefixCht_1_COLUMN#1S gives Prefix_1_COLUMN, the prefix NewChart used for its range
            ' names.
            Return shapeName.Substring(0, shapeName.IndexOf("#")).Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
        End Function

        ''' <summary>The Excel pane registered under that class name.</summary>
        Public Function Pane(className As String) As ObroVik.XL.ADXExcelTaskPane
            ' Single() fails unless exactly one registered pane has that class name.
            Return Addin.GetComponents().OfType(Of ObroVik.XL.ADXExcelTaskPanesCollectionItem)().
                Single(Function(i) i.TaskPaneClassName = className).TaskPaneInstance
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Try
                ' Errors from shutdown are swallowed so the UI context is always disposed.
                Addin.BeginShutdown()
            Catch
            End Try
            ui.Dispose()
        End Sub
    End Class

#End Region

End Class
