' Fills the relative-variance chart form's controls from one of five stored style presets kept in
' My.Settings. SettingsLoad takes a preset number from 0 to 4, uses a Select Case to pick the
' matching group of settings, and copies each value into a label, colour button, combo box or
' numeric up-down on the form. All five branches follow the same order: scenario captions, the
' three fill colours, the first scenario's line, the four scenarios' markers, and then the four
' scenarios' axis lines. Nothing is returned. After a call that ends without error, the form's
' controls hold the chosen preset for any later code that reads them.
Imports Microsoft.Office.Interop.Excel
Imports ObroVik.XL
Imports System.Drawing
Imports PelreZo.NLog
Imports System.Runtime.InteropServices.ComTypes
Imports AxQLM_CONTROLSLib
Imports System.Windows.Forms
Imports System.Globalization.CultureInfo
Imports System.Data.SQLite
Imports System.Windows
Imports Microsoft.Office.Core
Imports Application = Microsoft.Office.Interop.Excel.Application

Partial Public Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form

#Region "Form functions & subs"

    ''' <summary>
    ''' Copies preset number Style into the form's controls, and the result is only the changed
    ''' state of those controls. A Style outside 0 to 4 matches no Case, so no control is touched.
    ''' In that case the form keeps whatever it showed before and nothing is logged, because no
    ''' exception occurs. The caller cannot tell a skipped load from a completed one.
    ''' </summary>
    Private Sub SettingsLoad(ByVal Style As Integer)
        ' A single Try covers every assignment in every branch, so the first failing value stops
        ' the load at that point. Controls assigned before it keep the new preset's values, and
        ' controls after it keep their old values. The exception is logged below and is not passed
        ' to the caller, so the form can end up showing a mix of two presets.
        Try
            ' Each branch reads a family of settings whose names carry the preset number. For
            ' example, Style = 2 reads ChartScenarioActual2 through ChartScenarioBudget2 and the
            ' Style2VarRel settings. To add a sixth preset, add a Case 5 branch and a full
            ' matching set of settings; a missing setting name will not compile against
            ' My.Settings.
            Select Case Style
                ' Assigning SelectedIndex on a combo box or Value on an up-down raises that
                ' control's change event whenever the new value differs from the current one. Any
                ' handlers attached to those controls therefore run during this load, once per
                ' changed control, in the order the assignments appear.
                Case 0
                    ' The four scenario captions come from settings named Actual, Past, Forecast
                    ' and Budget, and go to LblScenario1 to LblScenario4 in that order. The
                    ' numbered marker and axis controls below use the same 1 to 4 numbering, so
                    ' index n in a control name refers to the scenario captioned on LblScenarioN.
                    LblScenario1.Text = My.Settings.ChartScenarioActual0
                    LblScenario2.Text = My.Settings.ChartScenarioPast0
                    LblScenario3.Text = My.Settings.ChartScenarioForecast0
                    LblScenario4.Text = My.Settings.ChartScenarioBudget0

                    ' The fill colours for positive, negative and neutral variances are shown as
                    ' the background colours of their buttons, so the buttons display the preset's
                    ' colours directly.
                    BtnFillPositive.BackColor = My.Settings.Style0VarRelPos
                    BtnFillNegative.BackColor = My.Settings.Style0VarRelNeg
                    BtnFillNeutral.BackColor = My.Settings.Style0VarRelNeutral

                    ' Only the first scenario has line controls (pattern, style and weight), so
                    ' scenarios 2 to 4 get no line settings from any preset. A SelectedIndex below
                    ' -1, or at or above the combo box's item count, throws
                    ' ArgumentOutOfRangeException and ends the load here. This means the combo box
                    ' items must already be filled before this runs, because with an empty list
                    ' any stored index of 0 or more fails. A stored -1 is accepted and clears the
                    ' selection.
                    CbxLinePattern1.SelectedIndex = My.Settings.Style0VarRelScenario1LinePattern
                    CbxLineStyle1.SelectedIndex = My.Settings.Style0VarRelScenario1LineStyle
                    ' Assigning NumericUpDown.Value throws ArgumentOutOfRangeException when the
                    ' stored weight lies outside the control's Minimum to Maximum range. For
                    ' example, a stored 10 against a Maximum of 5 stops the load here and leaves
                    ' all marker and axis controls unchanged.
                    UpDownLine1.Value = My.Settings.Style0VarRelLineScenario1Weight

                    ' Marker colours for scenarios 1 to 4 are held as button background colours,
                    ' like the fill colours above.
                    BtnMarkerColor1.BackColor = My.Settings.Style0VarRelScenario1MarkerColor
                    BtnMarkerColor2.BackColor = My.Settings.Style0VarRelScenario2MarkerColor
                    BtnMarkerColor3.BackColor = My.Settings.Style0VarRelScenario3MarkerColor
                    BtnMarkerColor4.BackColor = My.Settings.Style0VarRelScenario4MarkerColor
                    ' Marker pattern indices for each scenario. The SelectedIndex range rule
                    ' applies to each combo box on its own item count, so the four lists must each
                    ' hold enough entries for their stored index.
                    CbxMarkerPattern1.SelectedIndex = My.Settings.Style0VarRelScenario1MarkerPattern
                    CbxMarkerPattern2.SelectedIndex = My.Settings.Style0VarRelScenario2MarkerPattern
                    CbxMarkerPattern3.SelectedIndex = My.Settings.Style0VarRelScenario3MarkerPattern
                    CbxMarkerPattern4.SelectedIndex = My.Settings.Style0VarRelScenario4MarkerPattern
                    ' Marker style indices for each scenario, each checked against its own combo
                    ' box's item count as above.
                    CbxMarkerStyle1.SelectedIndex = My.Settings.Style0VarRelScenario1MarkerStyle
                    CbxMarkerStyle2.SelectedIndex = My.Settings.Style0VarRelScenario2MarkerStyle
                    CbxMarkerStyle3.SelectedIndex = My.Settings.Style0VarRelScenario3MarkerStyle
                    CbxMarkerStyle4.SelectedIndex = My.Settings.Style0VarRelScenario4MarkerStyle
                    ' Marker sizes for each scenario. Each size must lie within its own up-down's
                    ' Minimum and Maximum, or the load stops before the axis section.
                    UpDownMarker1.Value = My.Settings.Style0VarRelMarkerScenario1Size
                    UpDownMarker2.Value = My.Settings.Style0VarRelMarkerScenario2Size
                    UpDownMarker3.Value = My.Settings.Style0VarRelMarkerScenario3Size
                    UpDownMarker4.Value = My.Settings.Style0VarRelMarkerScenario4Size

                    ' Axis line colours for scenarios 1 to 4, shown as button backgrounds.
                    BtnAxisColor1.BackColor = My.Settings.Style0VarRelAxisScenario1Color
                    BtnAxisColor2.BackColor = My.Settings.Style0VarRelAxisScenario2Color
                    BtnAxisColor3.BackColor = My.Settings.Style0VarRelAxisScenario3Color
                    BtnAxisColor4.BackColor = My.Settings.Style0VarRelAxisScenario4Color
                    ' Axis line pattern indices, under the same combo box range rule as the other
                    ' pattern lists.
                    CbxAxisLinePattern1.SelectedIndex = My.Settings.Style0VarRelAxisScenario1LinePattern
                    CbxAxisLinePattern2.SelectedIndex = My.Settings.Style0VarRelAxisScenario2LinePattern
                    CbxAxisLinePattern3.SelectedIndex = My.Settings.Style0VarRelAxisScenario3LinePattern
                    CbxAxisLinePattern4.SelectedIndex = My.Settings.Style0VarRelAxisScenario4LinePattern
                    ' Axis line style indices, one combo box for each scenario.
                    CbxAxisLineStyle1.SelectedIndex = My.Settings.Style0VarRelAxisScenario1LineStyle
                    CbxAxisLineStyle2.SelectedIndex = My.Settings.Style0VarRelAxisScenario2LineStyle
                    CbxAxisLineStyle3.SelectedIndex = My.Settings.Style0VarRelAxisScenario3LineStyle
                    CbxAxisLineStyle4.SelectedIndex = My.Settings.Style0VarRelAxisScenario4LineStyle
                    ' The axis weights are the last assignments in the branch, so a failure at any
                    ' earlier line leaves them at their previous values.
                    UpDownAxis1.Value = My.Settings.Style0VarRelAxisScenario1Weight
                    UpDownAxis2.Value = My.Settings.Style0VarRelAxisScenario2Weight
                    UpDownAxis3.Value = My.Settings.Style0VarRelAxisScenario3Weight
                    UpDownAxis4.Value = My.Settings.Style0VarRelAxisScenario4Weight
                ' Preset 1 sets the same controls in the same order as preset 0, reading the
                ' settings that end in 1 or begin with Style1. A change to the control list in one
                ' branch has to be repeated in all five branches to keep the presets consistent.
                Case 1
                    LblScenario1.Text = My.Settings.ChartScenarioActual1
                    LblScenario2.Text = My.Settings.ChartScenarioPast1
                    LblScenario3.Text = My.Settings.ChartScenarioForecast1
                    LblScenario4.Text = My.Settings.ChartScenarioBudget1

                    BtnFillPositive.BackColor = My.Settings.Style1VarRelPos
                    BtnFillNegative.BackColor = My.Settings.Style1VarRelNeg
                    BtnFillNeutral.BackColor = My.Settings.Style1VarRelNeutral

                    CbxLinePattern1.SelectedIndex = My.Settings.Style1VarRelScenario1LinePattern
                    CbxLineStyle1.SelectedIndex = My.Settings.Style1VarRelScenario1LineStyle
                    UpDownLine1.Value = My.Settings.Style1VarRelLineScenario1Weight

                    BtnMarkerColor1.BackColor = My.Settings.Style1VarRelScenario1MarkerColor
                    BtnMarkerColor2.BackColor = My.Settings.Style1VarRelScenario2MarkerColor
                    BtnMarkerColor3.BackColor = My.Settings.Style1VarRelScenario3MarkerColor
                    BtnMarkerColor4.BackColor = My.Settings.Style1VarRelScenario4MarkerColor
                    CbxMarkerPattern1.SelectedIndex = My.Settings.Style1VarRelScenario1MarkerPattern
                    CbxMarkerPattern2.SelectedIndex = My.Settings.Style1VarRelScenario2MarkerPattern
                    CbxMarkerPattern3.SelectedIndex = My.Settings.Style1VarRelScenario3MarkerPattern
                    CbxMarkerPattern4.SelectedIndex = My.Settings.Style1VarRelScenario4MarkerPattern
                    CbxMarkerStyle1.SelectedIndex = My.Settings.Style1VarRelScenario1MarkerStyle
                    CbxMarkerStyle2.SelectedIndex = My.Settings.Style1VarRelScenario2MarkerStyle
                    CbxMarkerStyle3.SelectedIndex = My.Settings.Style1VarRelScenario3MarkerStyle
                    CbxMarkerStyle4.SelectedIndex = My.Settings.Style1VarRelScenario4MarkerStyle
                    UpDownMarker1.Value = My.Settings.Style1VarRelMarkerScenario1Size
                    UpDownMarker2.Value = My.Settings.Style1VarRelMarkerScenario2Size
                    UpDownMarker3.Value = My.Settings.Style1VarRelMarkerScenario3Size
                    UpDownMarker4.Value = My.Settings.Style1VarRelMarkerScenario4Size

                    BtnAxisColor1.BackColor = My.Settings.Style1VarRelAxisScenario1Color
                    BtnAxisColor2.BackColor = My.Settings.Style1VarRelAxisScenario2Color
                    BtnAxisColor3.BackColor = My.Settings.Style1VarRelAxisScenario3Color
                    BtnAxisColor4.BackColor = My.Settings.Style1VarRelAxisScenario4Color
                    CbxAxisLinePattern1.SelectedIndex = My.Settings.Style1VarRelAxisScenario1LinePattern
                    CbxAxisLinePattern2.SelectedIndex = My.Settings.Style1VarRelAxisScenario2LinePattern
                    CbxAxisLinePattern3.SelectedIndex = My.Settings.Style1VarRelAxisScenario3LinePattern
                    CbxAxisLinePattern4.SelectedIndex = My.Settings.Style1VarRelAxisScenario4LinePattern
                    CbxAxisLineStyle1.SelectedIndex = My.Settings.Style1VarRelAxisScenario1LineStyle
                    CbxAxisLineStyle2.SelectedIndex = My.Settings.Style1VarRelAxisScenario2LineStyle
                    CbxAxisLineStyle3.SelectedIndex = My.Settings.Style1VarRelAxisScenario3LineStyle
                    CbxAxisLineStyle4.SelectedIndex = My.Settings.Style1VarRelAxisScenario4LineStyle
                    UpDownAxis1.Value = My.Settings.Style1VarRelAxisScenario1Weight
                    UpDownAxis2.Value = My.Settings.Style1VarRelAxisScenario2Weight
                    UpDownAxis3.Value = My.Settings.Style1VarRelAxisScenario3Weight
                    UpDownAxis4.Value = My.Settings.Style1VarRelAxisScenario4Weight
                ' Preset 2 mirrors preset 0, using the ChartScenario*2 and Style2VarRel settings.
                Case 2
                    LblScenario1.Text = My.Settings.ChartScenarioActual2
                    LblScenario2.Text = My.Settings.ChartScenarioPast2
                    LblScenario3.Text = My.Settings.ChartScenarioForecast2
                    LblScenario4.Text = My.Settings.ChartScenarioBudget2

                    BtnFillPositive.BackColor = My.Settings.Style2VarRelPos
                    BtnFillNegative.BackColor = My.Settings.Style2VarRelNeg
                    BtnFillNeutral.BackColor = My.Settings.Style2VarRelNeutral

                    CbxLinePattern1.SelectedIndex = My.Settings.Style2VarRelScenario1LinePattern
                    CbxLineStyle1.SelectedIndex = My.Settings.Style2VarRelScenario1LineStyle
                    UpDownLine1.Value = My.Settings.Style2VarRelLineScenario1Weight

                    BtnMarkerColor1.BackColor = My.Settings.Style2VarRelScenario1MarkerColor
                    BtnMarkerColor2.BackColor = My.Settings.Style2VarRelScenario2MarkerColor
                    BtnMarkerColor3.BackColor = My.Settings.Style2VarRelScenario3MarkerColor
                    BtnMarkerColor4.BackColor = My.Settings.Style2VarRelScenario4MarkerColor
                    CbxMarkerPattern1.SelectedIndex = My.Settings.Style2VarRelScenario1MarkerPattern
                    CbxMarkerPattern2.SelectedIndex = My.Settings.Style2VarRelScenario2MarkerPattern
                    CbxMarkerPattern3.SelectedIndex = My.Settings.Style2VarRelScenario3MarkerPattern
                    CbxMarkerPattern4.SelectedIndex = My.Settings.Style2VarRelScenario4MarkerPattern
                    CbxMarkerStyle1.SelectedIndex = My.Settings.Style2VarRelScenario1MarkerStyle
                    CbxMarkerStyle2.SelectedIndex = My.Settings.Style2VarRelScenario2MarkerStyle
                    CbxMarkerStyle3.SelectedIndex = My.Settings.Style2VarRelScenario3MarkerStyle
                    CbxMarkerStyle4.SelectedIndex = My.Settings.Style2VarRelScenario4MarkerStyle
                    UpDownMarker1.Value = My.Settings.Style2VarRelMarkerScenario1Size
                    UpDownMarker2.Value = My.Settings.Style2VarRelMarkerScenario2Size
                    UpDownMarker3.Value = My.Settings.Style2VarRelMarkerScenario3Size
                    UpDownMarker4.Value = My.Settings.Style2VarRelMarkerScenario4Size

                    BtnAxisColor1.BackColor = My.Settings.Style2VarRelAxisScenario1Color
                    BtnAxisColor2.BackColor = My.Settings.Style2VarRelAxisScenario2Color
                    BtnAxisColor3.BackColor = My.Settings.Style2VarRelAxisScenario3Color
                    BtnAxisColor4.BackColor = My.Settings.Style2VarRelAxisScenario4Color
                    CbxAxisLinePattern1.SelectedIndex = My.Settings.Style2VarRelAxisScenario1LinePattern
                    CbxAxisLinePattern2.SelectedIndex = My.Settings.Style2VarRelAxisScenario2LinePattern
                    CbxAxisLinePattern3.SelectedIndex = My.Settings.Style2VarRelAxisScenario3LinePattern
                    CbxAxisLinePattern4.SelectedIndex = My.Settings.Style2VarRelAxisScenario4LinePattern
                    CbxAxisLineStyle1.SelectedIndex = My.Settings.Style2VarRelAxisScenario1LineStyle
                    CbxAxisLineStyle2.SelectedIndex = My.Settings.Style2VarRelAxisScenario2LineStyle
                    CbxAxisLineStyle3.SelectedIndex = My.Settings.Style2VarRelAxisScenario3LineStyle
                    CbxAxisLineStyle4.SelectedIndex = My.Settings.Style2VarRelAxisScenario4LineStyle
                    UpDownAxis1.Value = My.Settings.Style2VarRelAxisScenario1Weight
                    UpDownAxis2.Value = My.Settings.Style2VarRelAxisScenario2Weight
                    UpDownAxis3.Value = My.Settings.Style2VarRelAxisScenario3Weight
                    UpDownAxis4.Value = My.Settings.Style2VarRelAxisScenario4Weight
                ' Preset 3 mirrors preset 0, using the ChartScenario*3 and Style3VarRel settings.
                Case 3
                    LblScenario1.Text = My.Settings.ChartScenarioActual3
                    LblScenario2.Text = My.Settings.ChartScenarioPast3
                    LblScenario3.Text = My.Settings.ChartScenarioForecast3
                    LblScenario4.Text = My.Settings.ChartScenarioBudget3

                    BtnFillPositive.BackColor = My.Settings.Style3VarRelPos
                    BtnFillNegative.BackColor = My.Settings.Style3VarRelNeg
                    BtnFillNeutral.BackColor = My.Settings.Style3VarRelNeutral

                    CbxLinePattern1.SelectedIndex = My.Settings.Style3VarRelScenario1LinePattern
                    CbxLineStyle1.SelectedIndex = My.Settings.Style3VarRelScenario1LineStyle
                    UpDownLine1.Value = My.Settings.Style3VarRelLineScenario1Weight

                    BtnMarkerColor1.BackColor = My.Settings.Style3VarRelScenario1MarkerColor
                    BtnMarkerColor2.BackColor = My.Settings.Style3VarRelScenario2MarkerColor
                    BtnMarkerColor3.BackColor = My.Settings.Style3VarRelScenario3MarkerColor
                    BtnMarkerColor4.BackColor = My.Settings.Style3VarRelScenario4MarkerColor
                    CbxMarkerPattern1.SelectedIndex = My.Settings.Style3VarRelScenario1MarkerPattern
                    CbxMarkerPattern2.SelectedIndex = My.Settings.Style3VarRelScenario2MarkerPattern
                    CbxMarkerPattern3.SelectedIndex = My.Settings.Style3VarRelScenario3MarkerPattern
                    CbxMarkerPattern4.SelectedIndex = My.Settings.Style3VarRelScenario4MarkerPattern
                    CbxMarkerStyle1.SelectedIndex = My.Settings.Style3VarRelScenario1MarkerStyle
                    CbxMarkerStyle2.SelectedIndex = My.Settings.Style3VarRelScenario2MarkerStyle
                    CbxMarkerStyle3.SelectedIndex = My.Settings.Style3VarRelScenario3MarkerStyle
                    CbxMarkerStyle4.SelectedIndex = My.Settings.Style3VarRelScenario4MarkerStyle
                    UpDownMarker1.Value = My.Settings.Style3VarRelMarkerScenario1Size
                    UpDownMarker2.Value = My.Settings.Style3VarRelMarkerScenario2Size
                    UpDownMarker3.Value = My.Settings.Style3VarRelMarkerScenario3Size
                    UpDownMarker4.Value = My.Settings.Style3VarRelMarkerScenario4Size

                    BtnAxisColor1.BackColor = My.Settings.Style3VarRelAxisScenario1Color
                    BtnAxisColor2.BackColor = My.Settings.Style3VarRelAxisScenario2Color
                    BtnAxisColor3.BackColor = My.Settings.Style3VarRelAxisScenario3Color
                    BtnAxisColor4.BackColor = My.Settings.Style3VarRelAxisScenario4Color
                    CbxAxisLinePattern1.SelectedIndex = My.Settings.Style3VarRelAxisScenario1LinePattern
                    CbxAxisLinePattern2.SelectedIndex = My.Settings.Style3VarRelAxisScenario2LinePattern
                    CbxAxisLinePattern3.SelectedIndex = My.Settings.Style3VarRelAxisScenario3LinePattern
                    CbxAxisLinePattern4.SelectedIndex = My.Settings.Style3VarRelAxisScenario4LinePattern
                    CbxAxisLineStyle1.SelectedIndex = My.Settings.Style3VarRelAxisScenario1LineStyle
                    CbxAxisLineStyle2.SelectedIndex = My.Settings.Style3VarRelAxisScenario2LineStyle
                    CbxAxisLineStyle3.SelectedIndex = My.Settings.Style3VarRelAxisScenario3LineStyle
                    CbxAxisLineStyle4.SelectedIndex = My.Settings.Style3VarRelAxisScenario4LineStyle
                    UpDownAxis1.Value = My.Settings.Style3VarRelAxisScenario1Weight
                    UpDownAxis2.Value = My.Settings.Style3VarRelAxisScenario2Weight
                    UpDownAxis3.Value = My.Settings.Style3VarRelAxisScenario3Weight
                    UpDownAxis4.Value = My.Settings.Style3VarRelAxisScenario4Weight

                ' Preset 4 mirrors preset 0, using the ChartScenario*4 and Style4VarRel settings.
                ' It is the highest number handled, so any larger Style falls through with no
                ' effect.
                Case 4
                    LblScenario1.Text = My.Settings.ChartScenarioActual4
                    LblScenario2.Text = My.Settings.ChartScenarioPast4
                    LblScenario3.Text = My.Settings.ChartScenarioForecast4
                    LblScenario4.Text = My.Settings.ChartScenarioBudget4

                    BtnFillPositive.BackColor = My.Settings.Style4VarRelPos
                    BtnFillNegative.BackColor = My.Settings.Style4VarRelNeg
                    BtnFillNeutral.BackColor = My.Settings.Style4VarRelNeutral

                    CbxLinePattern1.SelectedIndex = My.Settings.Style4VarRelScenario1LinePattern
                    CbxLineStyle1.SelectedIndex = My.Settings.Style4VarRelScenario1LineStyle
                    UpDownLine1.Value = My.Settings.Style4VarRelLineScenario1Weight

                    BtnMarkerColor1.BackColor = My.Settings.Style4VarRelScenario1MarkerColor
                    BtnMarkerColor2.BackColor = My.Settings.Style4VarRelScenario2MarkerColor
                    BtnMarkerColor3.BackColor = My.Settings.Style4VarRelScenario3MarkerColor
                    BtnMarkerColor4.BackColor = My.Settings.Style4VarRelScenario4MarkerColor
                    CbxMarkerPattern1.SelectedIndex = My.Settings.Style4VarRelScenario1MarkerPattern
                    CbxMarkerPattern2.SelectedIndex = My.Settings.Style4VarRelScenario2MarkerPattern
                    CbxMarkerPattern3.SelectedIndex = My.Settings.Style4VarRelScenario3MarkerPattern
                    CbxMarkerPattern4.SelectedIndex = My.Settings.Style4VarRelScenario4MarkerPattern
                    CbxMarkerStyle1.SelectedIndex = My.Settings.Style4VarRelScenario1MarkerStyle
                    CbxMarkerStyle2.SelectedIndex = My.Settings.Style4VarRelScenario2MarkerStyle
                    CbxMarkerStyle3.SelectedIndex = My.Settings.Style4VarRelScenario3MarkerStyle
                    CbxMarkerStyle4.SelectedIndex = My.Settings.Style4VarRelScenario4MarkerStyle
                    UpDownMarker1.Value = My.Settings.Style4VarRelMarkerScenario1Size
                    UpDownMarker2.Value = My.Settings.Style4VarRelMarkerScenario2Size
                    UpDownMarker3.Value = My.Settings.Style4VarRelMarkerScenario3Size
                    UpDownMarker4.Value = My.Settings.Style4VarRelMarkerScenario4Size

                    BtnAxisColor1.BackColor = My.Settings.Style4VarRelAxisScenario1Color
                    BtnAxisColor2.BackColor = My.Settings.Style4VarRelAxisScenario2Color
                    BtnAxisColor3.BackColor = My.Settings.Style4VarRelAxisScenario3Color
                    BtnAxisColor4.BackColor = My.Settings.Style4VarRelAxisScenario4Color
                    CbxAxisLinePattern1.SelectedIndex = My.Settings.Style4VarRelAxisScenario1LinePattern
                    CbxAxisLinePattern2.SelectedIndex = My.Settings.Style4VarRelAxisScenario2LinePattern
                    CbxAxisLinePattern3.SelectedIndex = My.Settings.Style4VarRelAxisScenario3LinePattern
                    CbxAxisLinePattern4.SelectedIndex = My.Settings.Style4VarRelAxisScenario4LinePattern
                    CbxAxisLineStyle1.SelectedIndex = My.Settings.Style4VarRelAxisScenario1LineStyle
                    CbxAxisLineStyle2.SelectedIndex = My.Settings.Style4VarRelAxisScenario2LineStyle
                    CbxAxisLineStyle3.SelectedIndex = My.Settings.Style4VarRelAxisScenario3LineStyle
                    CbxAxisLineStyle4.SelectedIndex = My.Settings.Style4VarRelAxisScenario4LineStyle
                    UpDownAxis1.Value = My.Settings.Style4VarRelAxisScenario1Weight
                    UpDownAxis2.Value = My.Settings.Style4VarRelAxisScenario2Weight
                    UpDownAxis3.Value = My.Settings.Style4VarRelAxisScenario3Weight
                    UpDownAxis4.Value = My.Settings.Style4VarRelAxisScenario4Weight

            End Select
        Catch ex As Exception
            ' The exception is logged with a fixed message, and the Style value is not part of
            ' that text. The caller gets no sign that the load stopped partway, so code that runs
            ' after SettingsLoad should not assume that every control holds the chosen preset.
            Log.Error(ex, "Error while loading settings")
        End Try

    End Sub

#End Region


End Class
