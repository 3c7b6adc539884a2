' Provides the add-in module's shared logger, its COM registration hooks and the typed accessors
' for the host application, along with the ribbon startup steps and a few ribbon handlers. When
' the ribbon is about to be created, the module loads language and settings, copies the bundled
' library templates into a Library subfolder on first run, points the stored library paths at
' those copies, assigns shortcuts and activates the chosen chart style. Once the ribbon has
' loaded, it localizes tooltips and calls LVverify. The report-issue button builds an Outlook mail
' that carries a copy of the log file, prefixed with system details, and shows it for review
' instead of sending it. Changing the style combo stores the new active style and, when the
' general task pane is visible, relabels that pane's scenario buttons.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.IO

Imports ObroVik.MSO
Imports ObroVik.XL
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Linq
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Diagnostics
Imports System.Reflection

Imports System.Xml.Serialization
Imports NLog
Imports QlmLicenseLib

Imports System.Configuration


Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

    'This is the main add-in module which is instantiated every time the add-in is loaded
    'You can add your initialization code to the AddinInitialize and AddinStartupComplete event procedures of this component

    ' GLOBAL VARIABLES
    Shared ReadOnly Log As NLog.Logger = NLog.LogManager.Setup().
                                SetupExtensions(Sub(ext) ext.RegisterLayoutRenderer(Of InvariantCultureLayoutRendererWrapper)("InvariantCulture")).
                                LoadConfigurationFromFile("NLog.config").
                                GetCurrentClassLogger()
    ''' <summary>
    ''' Because the flag is Shared, one value serves the whole add-in process, and it starts as
    ''' False on each load.
    ''' </summary>
    Public Shared isWorking As Boolean = False

    'Needed for DPI awareness

#Region " Add-in Express automatic code "

    ' Required by Add-in Express - do not modify
    ' the methods within this region

    Public Overrides Function GetContainer() As System.ComponentModel.IContainer
        ' The container is created on the first request and the same instance is returned on every
        ' later call.
        If components Is Nothing Then
            components = New System.ComponentModel.Container
        End If
        GetContainer = components
    End Function

    ''' <summary>
    ''' COM registration calls these two Shared methods when the assembly is registered or
    ''' unregistered, and both hand the type on to the base module.
    ''' </summary>
    <System.Runtime.InteropServices.ComRegisterFunctionAttribute()> _
    Public Shared Sub AddinRegister(ByVal t As System.Type)
        ADXAddinModule.ADXRegister(t)
    End Sub
    <System.Runtime.InteropServices.ComUnregisterFunctionAttribute()> _
    Public Shared Sub AddinUnregister(ByVal t As System.Type)
        ADXAddinModule.ADXUnregister(t)
    End Sub

    Public Overrides Sub UninstallControls()
        MyBase.UninstallControls()
    End Sub

    ''' <summary>
    ''' Shadows the base property so callers get the typed module. CType throws InvalidCastException
    ''' if the current instance is not an AddinModule.
    ''' </summary>
    Public Shared Shadows ReadOnly Property CurrentInstance() As AddinModule
        Get
            Return CType(ADXAddinModule.CurrentInstance, AddinModule)
        End Get
    End Property

    ''' <summary>
    ''' Each accessor casts the one HostApplication object, so only the accessor that matches the
    ''' running host succeeds and the others throw InvalidCastException. For that reason
    ''' OnRibbonBeforeCreate checks TypeOf before it touches ExcelApp.
    ''' </summary>
    Public ReadOnly Property ExcelApp() As Microsoft.Office.Interop.Excel._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.Excel._Application)
        End Get
    End Property
    Public ReadOnly Property OutlookApp() As Microsoft.Office.Interop.Outlook._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.Outlook._Application)
        End Get
    End Property
    Public ReadOnly Property PowerPointApp() As Microsoft.Office.Interop.PowerPoint._Application
        Get
            Return CType(Me.HostApplication, Microsoft.Office.Interop.PowerPoint._Application)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Converts a range's Width and Height, which are in points (1/72 inch), into screen pixels.
    ''' For example, 72 points at 96 DPI gives 72*96/72 = 96 px, and 15 points at 144 DPI gives 30
    ''' px. The DPI values are read once and kept in s_DpiX and s_DpiY for later calls.
    ''' </summary>
    Public Shared Function GetPixelDimensions(ByVal RangeToCheck As Object) As (Integer, Integer)
        If s_DpiX = 0 Then
            Dim g As Graphics = Nothing
            Try
                ' A Graphics object for the desktop window supplies the screen DPI. The Finally
                ' block disposes it even if reading the DPI throws.
                g = Graphics.FromHwnd(IntPtr.Zero)
                s_DpiX = g.DpiX
                s_DpiY = g.DpiY
            Finally
                If g IsNot Nothing Then g.Dispose()
            End Try
        End If

        ' If the DPI is still zero after the lookup, the method returns (0, 0) instead of
        ' computing sizes from a zero factor.
        If s_DpiX = 0 Then
            Return (0, 0)
        End If

        ' Width and Height are resolved late-bound at run time, so any object that exposes them
        ' works. An object that lacks them raises MissingMemberException. CInt rounds the result
        ' to the nearest integer.
        Dim WidthInPixels As Integer = CInt((RangeToCheck.Width * s_DpiX) / 72)
        Dim HeightInPixels As Integer = CInt((RangeToCheck.Height * s_DpiY) / 72)
        Return (WidthInPixels, HeightInPixels)
    End Function

    ''' <summary>
    ''' The BEG and END log entries bracket the whole mail-building routine.
    ''' </summary>
    Private Sub AdxRBtnReportIssue_OnClick(sender As Object, control As ObroVik.MSO.IRibbonControl, pressed As Boolean) Handles AdxRBtnReportIssue.OnClick
        Log.InfoExtended("BEG")
        CreateOutlookEmailWithAttachment()
        Log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' The routine attaches to a running Outlook, creates a mail, copies the log to a temporary
    ''' file, prepends system details to the copy, attaches it and displays the mail for the user to
    ''' check. It stops early if Outlook is not running or if the user declines to continue without
    ''' an attachment.
    ''' </summary>
    Public Sub CreateOutlookEmailWithAttachment()
        ' Creates a new Outlook email item with a specified subject and attachment

        Dim olApp As Microsoft.Office.Interop.Outlook.Application = Nothing
        Dim mailItem As Microsoft.Office.Interop.Outlook.MailItem = Nothing
        Dim attachments As Microsoft.Office.Interop.Outlook.Attachments = Nothing
        Dim attachment As Microsoft.Office.Interop.Outlook.Attachment = Nothing
        Dim insp As Microsoft.Office.Interop.Outlook.Inspector = Nothing

        Try
            Log.Info("BEG")

            ' Check if Outlook is currently running
            Try
                ' If no running Outlook is found, GetActiveObject raises a COMException. The user
                ' is then informed and the method exits, but the outer Finally still runs.
                olApp = VELBENO_COM.GetActiveObject("Outlook.Application")
            Catch ex As Runtime.InteropServices.COMException
                MsgBox(VELBENO_Language.MailWithLogsOutlookNotRun, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                Exit Sub
            End Try

            ' Create a new MailItem object
            mailItem = olApp.CreateItem(Outlook.OlItemType.olMailItem)

            ' Set the subject of the email
            mailItem.To = "support@addin-helpdesk.example"
            mailItem.Subject = "PelreZo bug report"
            mailItem.Body = VELBENO_Language.MailWithLogsBody

            ' Define the path to the original file
            Dim originalFilePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PelreZo\Logs\ApplicationLogs.log")
            ' This folder is used only as the log location reported in the info block.
            Dim originalDirectoryPath As String = Path.GetDirectoryName(originalFilePath)

            ' Define the path to the temporary directory and file
            Dim tempDirectory As String = Path.GetTempPath()
            Dim tempSubfolder As String = "PelreZoLogsTemp"
            Dim tempDirectoryPath As String = Path.Combine(tempDirectory, tempSubfolder)
            ' Path.Combine with a single argument returns that string unchanged. The copy
            ' therefore goes to <temp>\PelreZoLogsTemp\PelreZoLogsTemp\PelreZo.log.
            Dim tempFilePath As String = Path.Combine(tempDirectoryPath & "\PelreZoLogsTemp\PelreZo.log")

            ' Create the temporary directory if it doesn't exist
            If Not Directory.Exists(tempDirectoryPath) Then
                ' Creates the temporary folder if needed. Repeated reports reuse it.
                Directory.CreateDirectory(tempDirectoryPath)
            End If

            ' Copy the original file to the temporary directory (overwrite if exists)
            Dim INTERRUPT As Boolean = False
            ' A failure anywhere in copying, enriching or attaching lands in the Catch below,
            ' which asks the same Yes/No question as the missing-file branches. Answering No
            ' abandons the mail, and answering Yes shows it as it stands.
            Try
                If File.Exists(originalFilePath) And Directory.Exists(tempDirectoryPath) Then
                    ' Overwrite is True so a copy left by an earlier report is replaced. Only the
                    ' copy is enriched, and the original log is not written to.
                    My.Computer.FileSystem.CopyFile(originalFilePath, tempFilePath, True)

                    ' Enrich the logs with system specs
                    ' Variables
                    Dim WTXversion As String = VELBENO_Language.ApplicationVersion
                    Dim WindowsVersion As String = "Windows : " & Environment.OSVersion.VersionString
                    ' GetValue returns Nothing when the value or key is absent. Concatenating
                    ' Nothing leaves just the label text.
                    Dim WinVersion As String = "Win version: " & My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "DisplayVersion", Nothing)
                    Dim UserName As String = "User name: " & Environment.UserName
                    Dim ComputerName As String = "PC name: " & Environment.MachineName
                    Dim PelreZoLogLocation As String = "Log location: " & originalDirectoryPath
                    ' With PerUserRoamingAndLocal, FilePath is the per-user local user.config file
                    ' that holds this add-in's settings.
                    Dim PelreZoSettingsLocation As String = "Settings location: " & ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
                    Dim PelreZoAssemblyLocation As String = "Assembly location: " & [Assembly].GetExecutingAssembly().Location

                    ' Lists the subkey names under the current user's Excel Addins key. If that
                    ' key does not exist, OpenSubKey returns Nothing and the line stays "COM
                    ' Add-ins: " with nothing after it.
                    Dim COMadds As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\Excel\Addins")
                    Dim ActiveCOMAddIns As String = "COM Add-ins: "
                    Dim AddInList() As String
                    If COMadds IsNot Nothing Then
                        Try
                            AddInList = COMadds.GetSubKeyNames()
                            ' For example, subkeys A and B produce "COM Add-ins: A | B". The
                            ' Finally block closes the key even if reading the names fails.
                            ActiveCOMAddIns += String.Join(" | ", AddInList)
                        Finally
                            COMadds.Close()
                        End Try
                    End If

                    ' Build the info block
                    Dim logEntry As String = WTXversion & vbNewLine _
                                           & WindowsVersion & vbNewLine _
                                           & WinVersion & vbNewLine _
                                           & UserName & vbNewLine _
                                           & ComputerName & vbNewLine _
                                           & PelreZoLogLocation & vbNewLine _
                                           & PelreZoSettingsLocation & vbNewLine _
                                           & PelreZoAssemblyLocation & vbNewLine _
                                           & ActiveCOMAddIns & vbNewLine

                    ' Prepend the log entry to the log file
                    Dim existingContent As String = File.ReadAllText(tempFilePath)
                    ' The file is prepended by reading the whole copy first and then rewriting it.
                    ' The StreamWriter overwrites the file with the info block, a blank line and
                    ' then the original log text.
                    Using writer As New StreamWriter(tempFilePath)
                        writer.Write(logEntry & vbNewLine & existingContent)
                    End Using

                    ' Add temp file as attachment to the new email
                    If File.Exists(tempFilePath) Then
                        ' The temporary copy is attached only if it still exists after the
                        ' rewrite.
                        attachments = mailItem.Attachments
                        attachment = attachments.Add(tempFilePath,,,)
                    Else
                        If MsgBox(VELBENO_Language.MailWithLogsAttachmentNotFound, MsgBoxStyle.YesNo + MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE) = MsgBoxResult.No Then
                            INTERRUPT = True
                        End If
                    End If
                Else
                    ' This branch runs when the source log or the temporary folder is missing and
                    ' asks the same continue-without-attachment question.
                    If MsgBox(VELBENO_Language.MailWithLogsAttachmentNotFound, MsgBoxStyle.YesNo + MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE) = MsgBoxResult.No Then
                        INTERRUPT = True
                    End If
                End If

            Catch ex As Exception
                If MsgBox(VELBENO_Language.MailWithLogsAttachmentNotFound, MsgBoxStyle.YesNo + MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE) = MsgBoxResult.No Then
                    INTERRUPT = True
                End If
            End Try

            ' If the user answered No, the method returns before Display, so the mail is never
            ' shown.
            If INTERRUPT = True Then
                Exit Sub
            End If

            'Human review before sending
            mailItem.Display()

        Catch ex As Exception
            ' Errors outside the attachment block are logged and reported with a general message.
            ' In that case the mail is not displayed.
            Log.Error(ex, "Error creating support mail")
            MsgBox(VELBENO_Language.MailWithLogsErrorGeneral, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' Runs on every exit path, including each Exit Sub. Release is called for every COM
            ' reference, including any that are still Nothing because they were never obtained.
            VELBENO_COM.Release(insp)
            VELBENO_COM.Release(attachment)
            VELBENO_COM.Release(attachments)
            VELBENO_COM.Release(mailItem)
            VELBENO_COM.Release(olApp)
            Log.Info("END")
        End Try
    End Sub

    ''' <summary>
    ''' Each startup step has its own Try, so a failure is logged and the later steps still run.
    ''' Language is loaded before the ribbon is reloaded, settings are checked before they are read,
    ''' and library paths are fixed before shortcuts and styles.
    ''' </summary>
    Private Sub AddinModule_OnRibbonBeforeCreate(sender As Object, ribbonId As String) Handles Me.OnRibbonBeforeCreate
        Log.InfoExtended("BEG")
        Try
            'Switch off the datapoint track (only in Excel)
            Try
                ' The TypeOf check guards the ExcelApp cast, because the module also runs in other
                ' Office hosts.
                If TypeOf Me.HostApplication Is Microsoft.Office.Interop.Excel.Application Then
                    If My.Settings.DataPointTrackTurnOFF Then
                        ExcelApp.ChartDataPointTrack = False
                    End If
                End If
            Catch ex As Exception
                log.Error(ex, "Error turning DataPointTrackOff")
            End Try

            'LANGUAGE first load
            Try
                ' The language cache is loaded first, and the ribbon is then reloaded.
                VELBENO_Language.Load()    'Load the Language cache file
                VELBENO_Language.Reload.Ribbon()
            Catch ex As Exception
                log.Error(ex, "Error in AddinModule_OnRibbonBeforeCreate lang and ribbon load")
            End Try

            'SETTINGS first load
            Try
                'Settings
                VELBENO_Settings.CheckIfFileExists()        'Checks if file exists or is corrupted
                ' The settings file is checked before the upgrade check runs.
                VELBENO_Settings.CheckIfUpgradeRequired()   'Update to the setting location
            Catch ex As Exception
                log.Error(ex, "Error in AddinModule_OnRibbonBeforeCreate settings exist check")
            End Try

            'LIBRARY first run
            ' Get the path to the initial library file
            Dim InitialLibraryPathFolder As String = Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location)
            ' Templates sit beside the add-in assembly, and their working copies go into a Library
            ' subfolder of the same folder. For example, <dir>\Personal.ExcelLibrary is copied to
            ' <dir>\Library\Personal.ExcelLibrary.
            Dim InitialExcelLibraryPath As String = Path.GetFullPath(Path.Combine(InitialLibraryPathFolder, "Personal.ExcelLibrary"))
            Dim InitialPowerPointLibraryPath As String = Path.GetFullPath(Path.Combine(InitialLibraryPathFolder, "Personal.PowerPointLibrary"))

            ' Define target library path
            Dim TargetExcelLibraryPath As String = Path.GetFullPath(Path.Combine(InitialLibraryPathFolder, "Library", "Personal.ExcelLibrary"))
            Dim TargetPowerPointLibraryPath As String = Path.GetFullPath(Path.Combine(InitialLibraryPathFolder, "Library", "Personal.PowerPointLibrary"))

            ' Check if the library file exists in the target location
            Try
                ' A template is copied only when its target file is absent, so an existing user
                ' library is kept on later loads.
                InitializeLibraryOnFirstRun(TargetExcelLibraryPath, InitialExcelLibraryPath)
                InitializeLibraryOnFirstRun(TargetPowerPointLibraryPath, InitialPowerPointLibraryPath)
            Catch ex As Exception
                log.Error(ex, "Error in AddinModule_OnRibbonBeforeCreate library first run init")
            End Try

            ' Get current stored path for ExcelLibrary
            Dim ExcelLibraryStoredPath As String
            Try
                ' GetFullPath throws on an empty or invalid stored path. The empty Catch leaves
                ' the variable unset, so the comparison below fails and the target path is stored.
                ExcelLibraryStoredPath = Path.GetFullPath(My.Settings.LibraryExcelPersonalPath)
            Catch ex As Exception
            End Try
            ' The comparison uses OrdinalIgnoreCase because Windows paths differ only by case at
            ' most. Settings are saved only when the stored path actually changes.
            If Not String.Equals(ExcelLibraryStoredPath, TargetExcelLibraryPath, StringComparison.OrdinalIgnoreCase) Then
                My.Settings.LibraryExcelPersonalPath = TargetExcelLibraryPath
                My.Settings.Save()
            End If

            ' Get current stored path for PowerPointLibrary
            Dim PowerPointLibraryStoredPath As String
            Try
                PowerPointLibraryStoredPath = Path.GetFullPath(My.Settings.LibraryPowerPointPersonalPath)
            Catch ex As Exception
            End Try

            ' Uses the same comparison and save rule as the Excel path.
            If Not String.Equals(PowerPointLibraryStoredPath, TargetPowerPointLibraryPath, StringComparison.OrdinalIgnoreCase) Then
                My.Settings.LibraryPowerPointPersonalPath = TargetPowerPointLibraryPath
                My.Settings.Save()
            End If

            ' Set the user name in settings
            My.Settings.LibraryExcelPersonalName = Environment.UserName
            ' Both names are set to the current Windows user on every load.
            My.Settings.LibraryPowerPointPersonalName = Environment.UserName

            'SHORTCUT assignment
            Try
                ' Shortcuts and style loading share one Try, so an exception in ShortcutAssignment
                ' skips LoadAsActiveBasedOnStyle.
                ShortcutAssignment()
                'SETTINGS others are auto loaded
                ' - Charts Styles used in this module
                VELBENO_Settings.LoadAsActiveBasedOnStyle()    'Loads StyleActive based on CacheData changes
            Catch ex As Exception
                log.Error(ex, "Error in AddinModule_OnRibbonBeforeCreate settings loading")
            End Try

            'Make sure we have the same user choise as in the UI from settings
            AdxRCheckAutoScale.Pressed = My.Settings.ChartsAutoScaleBoolean
            ' The checkbox is aligned with the stored auto-scale setting before the stopwatch is
            ' started.
            AutoScaleStopwatch.Start()
        Catch ex As Exception
            log.Error(ex, "Error inside OnRibbonBeforeCreate")
        End Try
        log.InfoExtended("END")
    End Sub

    ''' <summary>
    ''' Copies the template to the target only when the target is missing, creating the target
    ''' folder first. File.Copy does not overwrite. A missing template raises FileNotFoundException,
    ''' which is caught and logged here, so callers never receive an exception.
    ''' </summary>
    Public Shared Sub InitializeLibraryOnFirstRun(ByVal TargetLibraryPath As String, ByVal InitialLibraryPath As String)
        ' This function checks if the library file exists in the target location and if not, copies it from the initial location.
        ' If the initial library file is not found, the error is logged.
        Log.InfoExtended("BEG")
        Try
            If Not File.Exists(TargetLibraryPath) Then
                If File.Exists(InitialLibraryPath) Then
                    ' CreateDirectory does nothing when the folder already exists.
                    Directory.CreateDirectory(Path.GetDirectoryName(TargetLibraryPath))
                    File.Copy(InitialLibraryPath, TargetLibraryPath)
                Else
                    Throw New FileNotFoundException("Database template is missing from the installation directory: " & InitialLibraryPath)
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in library init.")
        End Try
        Log.InfoExtended("END")
    End Sub


#Region "RIBBON CHARTS STYLE COMBO"

    ''' <summary>
    ''' Maps the combo text to a style index by comparing it with the five stored style names.
    ''' Select Case takes the first match, so duplicate names resolve to the lowest index. Text that
    ''' matches no name leaves myIndex at its default of 0.
    ''' </summary>
    Private Sub AdxRBtnActiveStyle_OnChange(sender As Object, Control As ObroVik.MSO.IRibbonControl, text As String) Handles AdxRBtnActiveStyle.OnChange
        Log.InfoExtended("BEG")
        Dim myIndex As Integer

        Try
            Dim SelStyle As String = AdxRBtnActiveStyle.Text

            Select Case SelStyle
                Case My.Settings.ChartStyleName0
                    myIndex = 0
                Case My.Settings.ChartStyleName1
                    myIndex = 1
                Case My.Settings.ChartStyleName2
                    myIndex = 2
                Case My.Settings.ChartStyleName3
                    myIndex = 3
                Case My.Settings.ChartStyleName4
                    myIndex = 4
            End Select

            ' The wait cursor is reset to the default in the Finally block, even if an error
            ' occurs.
            Cursor.Current = Cursors.WaitCursor

            'Set GLOBAL Variable (With this I don't need to read from the Registry, which is much faster)
            VELBENO_Language.CurrentStyle = myIndex

            'REPEAT  THE CODE TO MAKE SURE SETTINGS ARE LOADED IN MEMORY
            My.Settings.ChartStyleActiveIndex = myIndex
            ' The index and the name are stored together. LoadAsActiveBasedOnStyle then runs
            ' before the settings are saved.
            My.Settings.ChartStyleActiveName = AdxRBtnActiveStyle.Text    'string
            VELBENO_Settings.LoadAsActiveBasedOnStyle()
            '########## REPLACE MODIFIED BUTTONS (PREVIOUSLY ASSIGNED FROM THE TASKPANELS) NEEDED TO MAKE SURE THAT THE USER CAN STILL CHANGE THROUGH THE TPs THE CHANGES
            'If TPs are opened we need also to replace modified buttons (made visible in previous session)
            My.Settings.Save()
            ' Button labels are rewritten only while the general pane is visible. For style N, the
            ' Var, Scenario and Axis rows all get the same four labels from the settings ending in
            ' N. For example, with style 2, BtnVar1, BtnScenario1 and BtnAxis1 all show
            ' ChartScenarioActual2.
            If TaskPaneGeneral.TaskPaneInstance.Visible Then
                Dim instance As TaskPaneChartGeneral = TaskPaneGeneral.TaskPaneInstance
                Select Case myIndex
                    'NOTE: TaskPaneCHARTS Geneneral separated buttons
                    Case 0
                        instance.BtnVar1.Text = My.Settings.ChartScenarioActual0
                        instance.BtnVar2.Text = My.Settings.ChartScenarioPast0
                        instance.BtnVar3.Text = My.Settings.ChartScenarioForecast0
                        instance.BtnVar4.Text = My.Settings.ChartScenarioBudget0
                        instance.BtnScenario1.Text = My.Settings.ChartScenarioActual0
                        instance.BtnScenario2.Text = My.Settings.ChartScenarioPast0
                        instance.BtnScenario3.Text = My.Settings.ChartScenarioForecast0
                        instance.BtnScenario4.Text = My.Settings.ChartScenarioBudget0
                        instance.BtnAxis1.Text = My.Settings.ChartScenarioActual0
                        instance.BtnAxis2.Text = My.Settings.ChartScenarioPast0
                        instance.BtnAxis3.Text = My.Settings.ChartScenarioForecast0
                        instance.BtnAxis4.Text = My.Settings.ChartScenarioBudget0
                    Case 1
                        instance.BtnVar1.Text = My.Settings.ChartScenarioActual1
                        instance.BtnVar2.Text = My.Settings.ChartScenarioPast1
                        instance.BtnVar3.Text = My.Settings.ChartScenarioForecast1
                        instance.BtnVar4.Text = My.Settings.ChartScenarioBudget1
                        instance.BtnScenario1.Text = My.Settings.ChartScenarioActual1
                        instance.BtnScenario2.Text = My.Settings.ChartScenarioPast1
                        instance.BtnScenario3.Text = My.Settings.ChartScenarioForecast1
                        instance.BtnScenario4.Text = My.Settings.ChartScenarioBudget1
                        instance.BtnAxis1.Text = My.Settings.ChartScenarioActual1
                        instance.BtnAxis2.Text = My.Settings.ChartScenarioPast1
                        instance.BtnAxis3.Text = My.Settings.ChartScenarioForecast1
                        instance.BtnAxis4.Text = My.Settings.ChartScenarioBudget1
                    Case 2
                        instance.BtnVar1.Text = My.Settings.ChartScenarioActual2
                        instance.BtnVar2.Text = My.Settings.ChartScenarioPast2
                        instance.BtnVar3.Text = My.Settings.ChartScenarioForecast2
                        instance.BtnVar4.Text = My.Settings.ChartScenarioBudget2
                        instance.BtnScenario1.Text = My.Settings.ChartScenarioActual2
                        instance.BtnScenario2.Text = My.Settings.ChartScenarioPast2
                        instance.BtnScenario3.Text = My.Settings.ChartScenarioForecast2
                        instance.BtnScenario4.Text = My.Settings.ChartScenarioBudget2
                        instance.BtnAxis1.Text = My.Settings.ChartScenarioActual2
                        instance.BtnAxis2.Text = My.Settings.ChartScenarioPast2
                        instance.BtnAxis3.Text = My.Settings.ChartScenarioForecast2
                        instance.BtnAxis4.Text = My.Settings.ChartScenarioBudget2
                    Case 3
                        instance.BtnVar1.Text = My.Settings.ChartScenarioActual3
                        instance.BtnVar2.Text = My.Settings.ChartScenarioPast3
                        instance.BtnVar3.Text = My.Settings.ChartScenarioForecast3
                        instance.BtnVar4.Text = My.Settings.ChartScenarioBudget3
                        instance.BtnScenario1.Text = My.Settings.ChartScenarioActual3
                        instance.BtnScenario2.Text = My.Settings.ChartScenarioPast3
                        instance.BtnScenario3.Text = My.Settings.ChartScenarioForecast3
                        instance.BtnScenario4.Text = My.Settings.ChartScenarioBudget3
                        instance.BtnAxis1.Text = My.Settings.ChartScenarioActual3
                        instance.BtnAxis2.Text = My.Settings.ChartScenarioPast3
                        instance.BtnAxis3.Text = My.Settings.ChartScenarioForecast3
                        instance.BtnAxis4.Text = My.Settings.ChartScenarioBudget3
                    Case 4
                        instance.BtnVar1.Text = My.Settings.ChartScenarioActual4
                        instance.BtnVar2.Text = My.Settings.ChartScenarioPast4
                        instance.BtnVar3.Text = My.Settings.ChartScenarioForecast4
                        instance.BtnVar4.Text = My.Settings.ChartScenarioBudget4
                        instance.BtnScenario1.Text = My.Settings.ChartScenarioActual4
                        instance.BtnScenario2.Text = My.Settings.ChartScenarioPast4
                        instance.BtnScenario3.Text = My.Settings.ChartScenarioForecast4
                        instance.BtnScenario4.Text = My.Settings.ChartScenarioBudget4
                        instance.BtnAxis1.Text = My.Settings.ChartScenarioActual4
                        instance.BtnAxis2.Text = My.Settings.ChartScenarioPast4
                        instance.BtnAxis3.Text = My.Settings.ChartScenarioForecast4
                        instance.BtnAxis4.Text = My.Settings.ChartScenarioBudget4
                End Select
            End If
        Catch ex As Exception
            Log.Error(ex, "Error inside AdxRBtnActiveStyle_OnChange")
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END")
    End Sub

#End Region

    '########################################################


    Private Sub AddinModule_OnRibbonLoaded(sender As Object, ribbon As ObroVik.MSO.IRibbonUI) Handles Me.OnRibbonLoaded
        Log.InfoExtended("BEG")

        ' Tooltips are localized once here, after the ribbon exists, and then LVverify is called
        ' with False. Any error in either step is logged.
        Try
            'Localize tooltips (loaded once when ribbon is loaded) (excluding tvbuttons that need filtering)

            RibbonButtonTooltipLoad()

            LVverify(False)

        Catch ex As Exception
            Log.Error(ex, "Error inside AddinModule_OnRibbonLoaded")
        End Try
        Log.InfoExtended("END")
    End Sub


End Class
