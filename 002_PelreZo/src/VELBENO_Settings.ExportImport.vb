Imports System.Configuration
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Partial Public Class VELBENO_Settings

#Region " Export / import of the user's settings "

    ''' <summary>The three parts a settings file holds, each an element under /Root/Settings.</summary>
    Public Const CategoryShortcuts As String = "Shortcuts"
    Public Const CategoryProductivity As String = "Productivity"
    Public Const CategoryVisualizations As String = "Visualizations"

    ''' <summary>
    ''' The part a setting belongs to, or "" for one that stays on this machine (language, library
    ''' paths and logins, licence and version flags: the settings ResetToDefault keeps).
    ''' </summary>
    Public Shared Function SettingCategory(settingName As String) As String
        If settingName.StartsWith("AdxShortcut", StringComparison.Ordinal) Then Return CategoryShortcuts
        If settingName.StartsWith("Tools", StringComparison.Ordinal) Then Return CategoryProductivity
        If settingName.StartsWith("Style", StringComparison.Ordinal) OrElse settingName.StartsWith("Table", StringComparison.Ordinal) OrElse
           settingName.StartsWith("ChartStyle", StringComparison.Ordinal) OrElse settingName.StartsWith("ChartScenario", StringComparison.Ordinal) OrElse
           settingName.StartsWith("Aliases", StringComparison.Ordinal) Then Return CategoryVisualizations
        Return ""
    End Function

    ''' <summary>
    ''' True for a setting of the style with that index: Style2..., Table2..., ChartStyleName2,
    ''' ChartScenarioActual2 ... but not Style21... or the active copies (StyleActive...).
    ''' </summary>
    Public Shared Function IsSettingOfStyle(settingName As String, styleIndex As Integer) As Boolean
        Return Regex.IsMatch(settingName, "^(Style|Table|ChartStyleName|ChartScenario(Actual|Past|Forecast|Budget))" & styleIndex & "(?!\d)")
    End Function

    ''' <summary>
    ''' Writes every exportable setting, by part, to an XML file at xmlPath and signs the Settings
    ''' element with GenerateHMAC, so ImportSettings can tell a tampered file. Returns the number
    ''' of settings that failed to export, by part (a part with no failure is absent).
    ''' </summary>
    Public Shared Function ExportSettings(xmlPath As String) As Dictionary(Of String, Integer)
        Dim failures As New Dictionary(Of String, Integer)
        Dim parts As New Dictionary(Of String, XElement) From {
            {CategoryShortcuts, New XElement(CategoryShortcuts)},
            {CategoryProductivity, New XElement(CategoryProductivity)},
            {CategoryVisualizations, New XElement(CategoryVisualizations)}}

        ' Sorted by name so two exports of the same settings give the same file.
        For Each prop As SettingsProperty In My.Settings.Properties.Cast(Of SettingsProperty)().OrderBy(Function(p) p.Name, StringComparer.Ordinal)
            Dim part As String = SettingCategory(prop.Name)
            If part = "" Then Continue For
            Dim failed As Integer = ExportSpecificSetting(parts(part), prop.Name, My.Settings(prop.Name), prop.PropertyType)
            If failed <> 0 Then failures(part) = If(failures.ContainsKey(part), failures(part), 0) + failed
        Next

        Dim doc As New XDocument(New XElement("Root", New XElement("Settings", parts.Values)))
        doc.Save(xmlPath, SaveOptions.DisableFormatting)
        GenerateHMAC(xmlPath)
        Log.Info("Settings exported to " & xmlPath)
        Return failures
    End Function

    ''' <summary>
    ''' Reads the chosen parts of a settings file made by ExportSettings into My.Settings, in memory
    ''' only: the caller saves them (My.Settings.Save) or drops them (My.Settings.Reload). With
    ''' activeStyleOnly the visualization part brings only the settings of the active style. The
    ''' file must pass ValidateHMAC first. Returns the number of settings that could not be read,
    ''' by part (a part with no failure is absent).
    ''' </summary>
    Public Shared Function ImportSettings(xmlPath As String, shortcuts As Boolean, productivity As Boolean, visualizations As Boolean, activeStyleOnly As Boolean) As Dictionary(Of String, Integer)
        Dim failures As New Dictionary(Of String, Integer)
        Dim settingsElement As XElement = XDocument.Load(xmlPath).Root.Element("Settings")
        Dim activeStyle As Integer = My.Settings.ChartStyleActiveIndex

        ImportCtrShortcuts = 0
        ImportCtrProductivity = 0
        ImportCtrVisualizations = 0

        For Each prop As SettingsProperty In My.Settings.Properties
            Dim part As String = SettingCategory(prop.Name)
            Select Case part
                Case CategoryShortcuts
                    If Not shortcuts Then Continue For
                Case CategoryProductivity
                    If Not productivity Then Continue For
                Case CategoryVisualizations
                    If Not visualizations Then Continue For
                    If activeStyleOnly AndAlso Not IsSettingOfStyle(prop.Name, activeStyle) Then Continue For
                Case Else
                    Continue For
            End Select

            Dim partElement As XElement = settingsElement.Element(part)
            ' A setting the file does not hold (an older version's export) keeps its value.
            If partElement Is Nothing OrElse partElement.Element(prop.Name) Is Nothing Then Continue For

            Dim value As Object = ImportSpecificSetting(partElement, prop.Name, prop.PropertyType, 0)
            If value Is Nothing Then
                Select Case part
                    Case CategoryShortcuts : ImportCtrShortcuts += 1
                    Case CategoryProductivity : ImportCtrProductivity += 1
                    Case Else : ImportCtrVisualizations += 1
                End Select
            Else
                My.Settings(prop.Name) = value
            End If
        Next

        If ImportCtrShortcuts > 0 Then failures(CategoryShortcuts) = ImportCtrShortcuts
        If ImportCtrProductivity > 0 Then failures(CategoryProductivity) = ImportCtrProductivity
        If ImportCtrVisualizations > 0 Then failures(CategoryVisualizations) = ImportCtrVisualizations
        Log.Info("Settings read from " & xmlPath & " with " & failures.Values.Sum() & " failure(s)")
        Return failures
    End Function

#End Region

End Class
