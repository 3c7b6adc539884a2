Imports ObroVik.MSO
Imports ObroVik.XL
Imports System.IO
Imports System.Reflection
Imports NLog
Imports System.Runtime.InteropServices
Imports QlmLicenseLib
Imports PelreZo.QLM
Imports Microsoft.Office.Core
Imports System.Diagnostics


Partial Public Class AddinModule
    Inherits ADXAddinModule

    Private Sub AddinModule_AddinBeginShutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AddinBeginShutdown
        Try

            Log.InfoExtended("BEG", NameOf(AddinModule_AddinBeginShutdown))

            'Release the managed object
            If (Not (Me.HostApplication) Is Nothing) Then VELBENO_COM.Release(Me.HostApplication) ' skips a host that is not a COM object
        Catch ex As Exception
            Log.Error(ex, "Error while shutting down the addin")
        Finally
            ' Teardown order: listener, COM cleanup, then NLog. Nothing may log after
            ' LogManager.Shutdown.
            If Not (listener Is Nothing) Then
                listener.DestroyHandle()
                listener = Nothing
            End If
            VELBENO_COM.Clean()
            NLog.LogManager.Shutdown()
            If (Not uiThreadInvoker Is Nothing) Then uiThreadInvoker.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A missing or unreadable property counts as no pending links. The prompt appears only for an
    ''' unsaved workbook with the flag set; otherwise Excel's own close handling runs.
    ''' </summary>
    Private Sub AdxExcelAppEvents1_WorkbookBeforeClose(sender As Object, e As ADXHostBeforeActionEventArgs) Handles AdxExcelAppEvents1.WorkbookBeforeClose
        Dim wrkBk As Microsoft.Office.Interop.Excel.Workbook = Nothing

        Try
            wrkBk = TryCast(e.HostObject, Microsoft.Office.Interop.Excel.Workbook)
            If wrkBk Is Nothing Then
                Return
            End If

            Dim unsavedLinksPending As Boolean = False
            Try
                unsavedLinksPending = CBool(wrkBk.CustomDocumentProperties("UnsavedLinksPending").Value)
            Catch
                unsavedLinksPending = False
            End Try

            If Not wrkBk.Saved Then
                If unsavedLinksPending Then
                    Dim MsgBoxAnswer As DialogResult = MsgBox(VELBENO_Language.MsgPowerPointLinksDirty, MsgBoxStyle.OkCancel Or MsgBoxStyle.ApplicationModal Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE)

                    If MsgBoxAnswer = DialogResult.Yes Then

                        Try
                            wrkBk.CustomDocumentProperties("UnsavedLinksPending").Delete()
                        Catch
                        End Try

                        wrkBk.Save()
                        e.Cancel = False
                    ElseIf MsgBoxAnswer = DialogResult.Cancel Then
                        e.Cancel = True
                    Else
                        ' Marking the workbook as saved stops Excel asking again, so unsaved
                        ' changes are discarded on close.
                        wrkBk.Saved = True
                        e.Cancel = False
                    End If
                End If
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in WorkbookBeforeClose event")
        Finally
            ' Runs on every path, including the early Return, so the workbook reference is
            ' released even when an error occurs.
            VELBENO_COM.Release(wrkBk)
            VELBENO_COM.Clean()
        End Try
    End Sub

    Private Sub AdxExcelAppEvents1_WorkbookBeforeSave(sender As Object, e As ADXHostBeforeSaveEventArgs) Handles AdxExcelAppEvents1.WorkbookBeforeSave
        Dim wrkBk As Microsoft.Office.Interop.Excel.Workbook = Nothing

        Try
            wrkBk = TryCast(e.HostObject, Microsoft.Office.Interop.Excel.Workbook)
            If wrkBk Is Nothing Then
                Return
            End If

            ' Delete the property before saving to avoid version issues
            _wasPropertyDeleted = False
            Dim saveProperty As Microsoft.Office.Core.DocumentProperty = Nothing
            Try
                saveProperty = wrkBk.CustomDocumentProperties("UnsavedLinksPending")
            Catch
            End Try

            ' If the property is missing or cannot be read, the flag stays False and AfterSave
            ' will not add it back.
            If saveProperty IsNot Nothing Then
                ' Delete the custom property before saving
                saveProperty.Delete()
                _wasPropertyDeleted = True
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in WorkbookBeforeSave event")
        Finally

            VELBENO_COM.Release(wrkBk)
        End Try
    End Sub

    Private Sub AdxExcelAppEvents1_WorkbookAfterSave(sender As Object, workbook As Object, success As Boolean) Handles AdxExcelAppEvents1.WorkbookAfterSave
        Dim wrkBk As Microsoft.Office.Interop.Excel.Workbook = Nothing

        Try
            wrkBk = TryCast(workbook, Microsoft.Office.Interop.Excel.Workbook)
            If wrkBk Is Nothing Then
                Return
            End If

            ' If the save operation failed, we need to restore the property if it was deleted
            ' This is safer than checking custom property which might fail and leave the property permanently deleted
            If Not success AndAlso _wasPropertyDeleted Then
                Try
                    ' The property comes back as Boolean True, whatever its value was before the
                    ' delete. A failed Add is ignored.
                    wrkBk.CustomDocumentProperties.Add(Name:="UnsavedLinksPending", LinkToContent:=False, Type:=Microsoft.Office.Core.MsoDocProperties.msoPropertyTypeBoolean, Value:=True)
                Catch
                End Try
                ' Reset the flag after restoring the property
                _wasPropertyDeleted = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in WorkbookAfterSave event")
        Finally
            VELBENO_COM.Release(wrkBk)
        End Try
    End Sub

    Private Sub AddinModule_OnError(ByVal e As ObroVik.MSO.ADXErrorEventArgs) Handles Me.OnError
        Log.InfoExtended("BEG", NameOf(AddinModule_OnError))

        ' Errors only trigger COM cleanup here; nothing is rethrown.
        Try
            VELBENO_COM.Clean()
        Catch ex As Exception
            Log.Error(ex, "Error in AddinModule_OnError event")
        End Try

        Log.InfoExtended("END", NameOf(AddinModule_OnError))
    End Sub

    Private WithEvents TaskPanesManagerChart As ADXExcelTaskPanesManager


    Private Sub TaskPanesManagerChart_ADXInitialize(ByVal sender As System.Object, ByVal e As ObroVik.XL.ADXInitializeEventArgs) Handles TaskPanesManagerChart.ADXInitialize
        Log.InfoExtended("BEG", NameOf(TaskPanesManagerChart_ADXInitialize))

        ' Set the non-public ShowInAutomation property of the task panes manager to True.
        Try
            ' ShowInAutomation is not public, so it is set by reflection; if that fails, the error
            ' is logged and the pane keeps its default.
            Me.TaskPanesManagerChart.GetType().InvokeMember("ShowInAutomation", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.SetProperty, Nothing, Me.TaskPanesManagerChart, New Object() {True})
        Catch ex As Exception
            Log.Error(ex, "Error in Chart TP initialization event.")

        End Try

        Log.InfoExtended("END", NameOf(TaskPanesManagerChart_ADXInitialize))
    End Sub

#Region "Quick Learn V3: Verification"

    ' Keep a reference to the VELBENO_LV object to avoid multiple license checks
    ' Store any error message from license verification
    ' Track deactivation state to show welcome screen on re-activation

    ''' <summary>
    ''' A button click verifies synchronously and applies the result at once; startup hands off to
    ''' VerifyLicenseAsync.
    ''' </summary>
    Private Sub LVverify(ByVal isButtonClicked As Boolean)
        Log.InfoExtended("BEG", NameOf(LVverify))

        ' Perform license verification based on click or startup scenario
        If isButtonClicked Then
            ' Real-time verification when button clicked
            UpdateUIForLicense(VerifyLicenseCheck(isButtonClicked))
        Else
            ' Asynchronous verification for startup
            VerifyLicenseAsync(isButtonClicked)
        End If
        Log.InfoExtended("END", NameOf(LVverify))
    End Sub

    Private Sub UpdateUIForLicense(ByVal isLicensed As Boolean)
        ' Updates the UI based on the license validity.
        ' Takes a boolean indicating if the license is valid and updates accordingly.
        Try
            If isLicensed Then
                EnableFeatures()
            Else
                ' Why the check refused, on this (the UI) thread: at startup the check runs on a pool
                ' thread, where a message box crashes Mono's X11 windows.
                ' this is burdensome at start up but critical on button click
                If errorMessage <> String.Empty Then
                    MsgBox(VELBENO_Language.LicenseFailedReason & vbCrLf & vbCrLf & errorMessage, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                End If
                DisableFeatures()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in UpdateUIForLicense")
        End Try
    End Sub

    Private Function VerifyLicenseCheck(isButtonClick As Boolean) As Boolean
        Try
            Dim lv_file As String = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "PelreZo 1.0.lw.xml")
            ' lv is rebuilt on every check, and GetUniqueVMIdentifier, ValidateLicense and
            ' RegisterEvent all read it, so this must run before them.
            lv = New VELBENO_LV(lv_file)

            Dim needsActivation As Boolean = False
            Dim errorMsg As String = String.Empty

            Dim hw = New QlmHardware()

            Dim computerID As String = GetComputerID_NEW(hw)

            ' Cleared so the message box below only shows text set during this run.
            errorMessage = String.Empty

            ' Direct button click response - synchronous activation if needed
            If isButtonClick Then
                ' The wizard runs before validation, so a key entered there is seen by the
                ' validation below.
                DisplayLicenseWizard(computerID)
            End If

            If ValidateLicense(computerID, needsActivation, errorMsg) Then
                ' For valid license, check environment restrictions
                Dim lic As QlmLicense = lv.QlmLicenseObject

                If IsEnvironmentAllowed(hw, lic) Then

                    ' The welcome screen appears only on a button click after an earlier failure
                    ' or refusal; a startup check never shows it.
                    If isButtonClick And wasDeactivated Then

                        Dim welcome As New FrmWelcome
                        welcome.ShowDialog()
                    End If

                    wasDeactivated = False
                    Return True
                Else
                    ' Refusal due to the environment also counts as deactivation, so the next
                    ' accepted click shows the welcome screen.
                    wasDeactivated = True

                    Return False
                End If
            Else
                ' For invalid licenses, UpdateUIForLicense shows the reason in errorMessage
                wasDeactivated = True
                Return False
            End If
        Catch ex As Exception
            ' Any exception is treated as unlicensed.
            Log.Error(ex, "Error while verifying the license")
            MsgBox(VELBENO_Language.MsgLVerrorINFO & ex.Message, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            Return False
        End Try
    End Function

    Private Function GetComputerID_OLD(hw As QlmHardware) As String
        Dim computerID As String
        Dim loggedInUser As String
        Dim userDetail As String
        Dim machineID As String
        Dim vmID As String
        Dim tsID As String

        ' Build the computer ID from the logged-in user and the unique system identifier.
        loggedInUser = hw.GetLoggedInUser(userDetail)
        machineID = hw.GetUniqueSystemIdentifier2()
        computerID = loggedInUser & "@" & machineID
        vmID = GetUniqueVMIdentifier(hw)

        ' Retrieves a unique ID on terminal servers
        tsID = hw.GetTerminalServerUniqueIdentifier()
        ' The VM id is appended as "::id"; on a terminal server the ID is then replaced by the
        ' user name alone.
        If (vmID IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(vmID)) Then
            computerID &= "::" & vmID
        End If

        If (tsID IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(tsID)) Then
            computerID = loggedInUser
        End If
        Return Left(computerID.Replace(" ", ""), 250)
    End Function

    Private Function GetComputerID_NEW(hw As QlmHardware) As String
        Dim loggedInUser As String
        ' computerID here holds the return value of GetLoggedInUser; the full ID is built on the
        ' return line.
        Dim computerID As String = hw.GetLoggedInUser(loggedInUser)
        Dim machineID As String = hw.GetMachineName()

        ' Combine the logged-in user and machine name, then remove any spaces
        Return Left(($"{computerID}@{machineID}").Replace(" ", ""), 250)
    End Function

    ''' <summary>
    ''' Returns an empty string off a VM. On a VM the "qlm_uuid" cookie is reused, or a new GUID is
    ''' stored, so the ID stays the same across runs. lv must already be set.
    ''' </summary>
    Private Function GetUniqueVMIdentifier(hw As QlmHardware) As String
        Dim uniqueSession As String = String.Empty
        If hw.RunningOnVM() Then

            ' Retrieve or create a unique session ID for VM
            If Not lv.QlmLicenseObject.ReadCookie("qlm_uuid", 0, uniqueSession) Then

                uniqueSession = Guid.NewGuid().ToString()
                Dim firstRun As Boolean
                Dim permCookie As Boolean
                Dim errorMessage As String
                lv.QlmLicenseObject.StoreCookie(uniqueSession, "qlm_uuid", 0, firstRun, permCookie, errorMessage)
            End If

        End If
        Return uniqueSession
    End Function

    ''' <summary>
    ''' Offline validation runs first with server validation off. A licence with feature (0, 4) is
    ''' accepted from that result alone. Otherwise the result comes only from the online re-check,
    ''' and only if ValidateOnServer was on to begin with. A non-perpetual licence with server
    ''' validation off returns False.
    ''' </summary>
    Private Function ValidateLicense(computerID As String, needsActivation As Boolean, errorMsg As String) As Boolean
        Dim valid As Boolean = False

        ' Save the original ValidateOnServer setting
        Dim originalSeverCheck As Boolean = lv.QlmLicenseObject.ValidateOnServer

        ' Temporarily disable server validation
        lv.QlmLicenseObject.ValidateOnServer = False


        ' Attempt offline validation
        If lv.ValidateLicenseAtStartup(computerID, needsActivation, errorMsg) Then
            errorMessage = errorMsg
            If lv.QlmLicenseObject.IsFeatureEnabledEx(0, 4) Then

                ' License is perpetual
                'Set the offline validation period to unlimited
                lv.QlmLicenseObject.MaxDaysOffline = -1
                lv.QlmLicenseObject.OfflinePeriodExceededAction = -1
                valid = True
            Else
                If originalSeverCheck Then
                    ' Attempt online validation
                    RegisterEvent()

                    lv.QlmLicenseObject.ValidateOnServer = originalSeverCheck
                    ' The online result replaces the offline one, so a licence that passed offline
                    ' can still come back False here.
                    valid = lv.ValidateLicenseAtStartup(computerID, needsActivation, errorMsg)
                    Try
                        If valid Then

                            With lv.QlmLicenseObject
                                Dim xmlResult = String.Empty
                                Dim errorMessage = String.Empty
                                Dim result As Tuple(Of String, Boolean) = Nothing
                                Dim retrievedXml As String = String.Empty
                                Try
                                    ' Clear variables
                                    xmlResult = String.Empty
                                    errorMessage = String.Empty
                                    result = Nothing

                                    ' Retrieve the existing XML content and add a unique version if it doesn't exist
                                    result = AddUniqueVersion(.GetUserData(.DefaultWebServiceUrl, lv.ActivationKey, retrievedXml), VELBENO_Language.ApplicationVersion)
                                    ' Only store the XML if a change occurred
                                    If result.Item2 Then
                                        ' The version list is written back only when
                                        ' AddUniqueVersion reports a change, so repeated starts on
                                        ' the same version make no write. Each write has its own
                                        ' Try, so a failure on the licence-level data does not
                                        ' skip the per-computer activation log.
                                        .SetUserData(.DefaultWebServiceUrl, lv.ActivationKey, result.Item1, xmlResult)
                                    End If
                                Catch ex As Exception

                                    Try
                                        ' Errors in these writes are logged only when the host is
                                        ' an Excel Application; otherwise they are dropped and
                                        ' validation keeps its result.
                                        If TypeOf HostApplication Is Microsoft.Office.Interop.Excel.Application Then
                                            Log.Error(ex, "Error setting user data single")
                                        End If
                                    Catch ex2 As Exception
                                    End Try


                                End Try

                                ' Repeat the process for retrieving user data from the activation log
                                Try
                                    ' Clear variables
                                    xmlResult = String.Empty
                                    errorMessage = String.Empty
                                    result = Nothing

                                    ' Retrieve the existing XML content and add a unique version if it doesn't exist
                                    result = AddUniqueVersion(.GetUserDataFromActivationLog(.DefaultWebServiceUrl, lv.ActivationKey, computerID, retrievedXml), VELBENO_Language.ApplicationVersion)
                                    ' Only store the XML if a change occurred
                                    If result.Item2 Then
                                        .SetUserDataInActivationLog(.DefaultWebServiceUrl, lv.ActivationKey, computerID, result.Item1, xmlResult)
                                    End If
                                Catch ex As Exception
                                    Try
                                        If TypeOf HostApplication Is Microsoft.Office.Interop.Excel.Application Then
                                            Log.Error(ex, "Error setting user data multi")
                                        End If
                                    Catch ex2 As Exception
                                    End Try
                                End Try
                            End With
                        End If
                    Catch ex As Exception
                        Log.Error(ex, "Error setting user data general")
                    End Try

                    errorMessage = errorMsg
                End If
            End If
        Else
            errorMessage = errorMsg
            ' Prepare for online validation
            RegisterEvent()
            ' RegisterEvent forces ValidateOnServer to True, and this line puts back the saved
            ' setting, so only the event wiring remains.
            lv.QlmLicenseObject.ValidateOnServer = originalSeverCheck
        End If

        Return valid
    End Function

    ''' <summary>
    ''' Each call adds the handler to the current lv object and leaves ValidateOnServer True.
    ''' </summary>
    Private Sub RegisterEvent()
        ' Register an event to handle offline period exceeded - this avoids popup error on expiration
        lv.QlmLicenseObject.OfflinePeriodExceededAction = 1 ' Fire event
        ' Add an event handler to the OfflinePeriodExceeded_Event event
        AddHandler lv.QlmLicenseObject.OfflinePeriodExceeded_Event, AddressOf OnOfflinePeriodExceeded
        ' Set ValidateOnServer to enforce server-side license validation during startup and when enabling features.
        lv.QlmLicenseObject.ValidateOnServer = True
    End Sub

    Private Sub OnOfflinePeriodExceeded(sender As Object, e As OfflinePeriodExceeded_EventArgs)
        DisableFeatures()
    End Sub

    ''' <summary>
    ''' VM is checked before terminal server, so a VM that is also a terminal server needs only
    ''' feature (0, 1). Other machines pass without any feature. A message is shown before each
    ''' False.
    ''' </summary>
    Private Function IsEnvironmentAllowed(hw As QlmHardware, lic As QlmLicense) As Boolean
        If hw.RunningOnVM() Then
            If Not lic.IsFeatureEnabledEx(0, 1) Then
                MsgBox(VELBENO_Language.LicenseIsVM, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)

                Return False
            End If
        ElseIf hw.RunningOnTerminalServer() Then
            If Not lic.IsFeatureEnabledEx(0, 2) Then
                MsgBox(VELBENO_Language.LicenseIsTERMINAL, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub DisplayLicenseWizard(computerID As String)
        ' Displays the QlmLicenseWizard in a modal window.
        ' Takes the computerID as a parameter to assign it to the wizard.
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' Load licensing information from the specified LV file
            Dim lvPath = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "PelreZo 1.0.lw.xml")
            Dim licWizard As New QlmControls.QlmLicenseWizard(True, False)
            Dim errorMessage As String = ""

            If licWizard.LoadSettings(lvPath, errorMessage) Then
                Using g As Graphics = licWizard.CreateGraphics()
                    Dim scale As Single = VELBENO_DPI.DPI_check(licWizard.CreateGraphics)
                    ' The window is the wizard control's size divided by the DPI scale: a 900x600
                    ' control at scale 1.5 gives 600x400.
                    licWizard.Size = New Size(CInt(licWizard.qlmWizardControl.Size.Width / scale), CInt(licWizard.qlmWizardControl.Size.Height / scale))
                End Using
                licWizard.ComputerID = computerID
                ' ComputerID is assigned before PostInitialize so the wizard starts with it.
                licWizard.qlmWizardControl.PostInitialize()
                ' The cursor is reset before the modal dialog; Finally resets it again on the
                ' error path.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                licWizard.ShowDialog()
            Else
                MsgBox(errorMessage, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while displaying license wizard")
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns the XML and whether a version was added. Example:
    ''' "&lt;UserData&gt;&lt;Ver1&gt;1.0&lt;/Ver1&gt;&lt;/UserData&gt;" with "1.1" adds
    ''' &lt;Ver2&gt;1.1&lt;/Ver2&gt; and returns True; with "1.0" it returns False. The index counts
    ''' every child element, whatever its name. Malformed XML throws from Parse, and the callers
    ''' catch it.
    ''' </summary>
    Public Shared Function AddUniqueVersion(existingXml As String, newVersion As String) As Tuple(Of String, Boolean)
        ' If the XML is empty or solely whitespace, initialize with a default structure.
        Dim xDoc As XDocument
        If String.IsNullOrWhiteSpace(existingXml) Then
            xDoc = New XDocument(New XElement("UserData"))
        Else
            xDoc = XDocument.Parse(existingXml)
        End If

        ' Check for duplicate version entries (case-sensitive).
        Dim container = xDoc.Root
        If Not container.Elements().Any(Function(e) e.Value = newVersion) Then
            ' Compute the new index (incremental versioning).
            Dim newIndex As Integer = container.Elements().Count()
            Dim newElement As New XElement("Ver" & (newIndex + 1), newVersion)
            container.Add(newElement)
            Return Tuple.Create(xDoc.ToString(), True)
        Else
            Return Tuple.Create(xDoc.ToString(), False)
        End If
    End Function

#End Region

End Class
