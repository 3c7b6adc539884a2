Imports System.Configuration

Partial Public Class VELBENO_Settings

    ''' <summary>
    ''' Makes the chosen style (My.Settings.ChartStyleActiveIndex, 0 to 4: the five presets of the
    ''' style combo) the active one: every Style&lt;n&gt;X and Table&lt;n&gt;X setting of that preset is
    ''' copied to its active copy StyleActiveX / TableActiveX, the scenario names of the preset to
    ''' StyleActiveScenario1-4, and the chart sizes the builders read are taken from the new active
    ''' style. The chart jobs read only the active copies. Settings are not saved here; the callers
    ''' save.
    ''' </summary>
    Public Shared Sub LoadAsActiveBasedOnStyle()
        Dim styleIndex As Integer = My.Settings.ChartStyleActiveIndex
        ' An index outside the five presets (an edited settings file) falls back to the first.
        If styleIndex < 0 Or styleIndex > 4 Then styleIndex = 0
        VELBENO_Language.CurrentStyle = styleIndex

        Dim stylePrefix As String = "Style" & styleIndex
        Dim tablePrefix As String = "Table" & styleIndex
        For Each prop As SettingsProperty In My.Settings.Properties
            Dim activeName As String = Nothing
            If prop.Name.StartsWith(stylePrefix, StringComparison.Ordinal) Then
                activeName = "StyleActive" & prop.Name.Substring(stylePrefix.Length)
            ElseIf prop.Name.StartsWith(tablePrefix, StringComparison.Ordinal) Then
                activeName = "TableActive" & prop.Name.Substring(tablePrefix.Length)
            End If
            ' "Style1" must not take "Style10..." and a preset setting without an active copy
            ' (none is read) is skipped.
            If activeName Is Nothing OrElse Not IsSettingOfStyle(prop.Name, styleIndex) Then Continue For
            If My.Settings.Properties(activeName) Is Nothing Then Continue For
            Try
                My.Settings(activeName) = My.Settings(prop.Name)
            Catch ex As Exception
                Log.Error(ex, "Active style setting " & activeName & " could not be loaded")
            End Try
        Next

        Select Case styleIndex
            Case 1
                My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual1
                My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast1
                My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast1
                My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget1
            Case 2
                My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual2
                My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast2
                My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast2
                My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget2
            Case 3
                My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual3
                My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast3
                My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast3
                My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget3
            Case 4
                My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual4
                My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast4
                My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast4
                My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget4
            Case Else
                My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual0
                My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast0
                My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast0
                My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget0
        End Select

        ' The sizes every builder reads, as the command-bar update sets them.
        VELBENO_Language.ChtSizeFront = My.Settings.StyleActiveChartSize
        VELBENO_Language.ChtSizeBack = VELBENO_Language.ChtSizeFront * 1.2
        VELBENO_Language.ChtHeight = My.Settings.StyleActiveChartHeightWidth
    End Sub

End Class
