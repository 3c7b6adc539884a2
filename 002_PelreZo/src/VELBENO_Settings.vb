Imports System.ComponentModel
Imports System.Configuration

Partial Public Class VELBENO_Settings

    Private Shared ImportCtrShortcuts As Integer
    Private Shared ImportCtrProductivity As Integer
    Private Shared ImportCtrVisualizations As Integer
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Check if USER settings file exists, if not then force its creation.
    ''' </summary>
    Public Shared Sub CheckIfFileExists()
        Try
            ' The only write to this flag sets it to True, so reading False means no user settings
            ' file holding the flag was loaded. Once the file is saved, this branch is skipped on
            ' later starts.
            If Not My.Settings.SettingsFileExists Then
                Log.Info($"No user settings file.")
                ' FILE DOESN'T EXISTS - flag for xxx_Settings file existence is not written
                ' Write actual xxx_Settings to file (will raise settings file creation)
                My.Settings.SettingsFileExists = True
                ' The settings provider writes only values that changed, so the flag change above
                ' gives this Save something to write and makes it create the file.
                My.Settings.Save()
                ' Checking configuration instance file path
                Log.Info($"Checking if file exists after dummy data save.")
                ' The per-user roaming-and-local level resolves to the local user.config, the file
                ' that user-scoped settings are saved into. Checking that path shows whether the
                ' Save above really produced the file.
                Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
                Dim configFilePath$ = config.FilePath
                If My.Computer.FileSystem.FileExists(configFilePath) Then
                    ' FILE EXISTS - no changes in xxx_Settings will trigger saving
                    Log.Info($"User settings file exists.")
                Else
                    ' FILE DOESN'T EXISTS - persistent flag will be dropped
                    Log.Info($"No user settings file.")
                End If
            End If
        Catch ex As Exception
            ' Something went wrong during file existence check
            Log.Error(ex, $"Error while checking if settings file exists.")
        End Try
    End Sub
    ''' <summary>
    ''' Check if SettingsUpdateRequired is true, if so then update. Fallback code.
    ''' </summary>
    Public Shared Sub CheckIfUpgradeRequired()
        Try
            If My.Settings.SettingsUpdateRequired Then
                ' OLD version of settings file - settings to be upgraded from older version
                Log.Info($"Settings update required.")
                With My.Settings
                    ' Force settings file creation
                    .SettingsFileExists = True
                    ' This writes a file for the current version before Upgrade replaces the
                    ' in-memory values with those of the previous version.
                    .Save()
                    ' Update settings dataset
                    .Upgrade()
                    'Close operation
                    .SettingsUpdateRequired = False
                    .SettingsFileExists = True
                    .Save()
                    ' Checking configuration instance file path
                    Log.Info($"Checking if settings file exists after CheckIfUpgradeRequired.")
                    Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
                    Dim configFilePath$ = config.FilePath
                    If My.Computer.FileSystem.FileExists(configFilePath) Then
                        ' FILE UPGRADE SUCCESSFULL - settings file exists
                        Log.Info($"Settings updated.")
                    Else
                        ' NO FILE UPGRADE - settings file doesn't exists (upgrade failed)
                        Log.Info($"No user settings file. Settings upgrade not successfull!")
                    End If
                End With
            End If
        Catch ex As Exception
            ' Something went wrong during file upgrade
            Log.Error(ex, $"Error during settings upgrade.")
        End Try
    End Sub
    ''' <summary>
    ''' Reset all settings to default state.
    ''' </summary>
    Public Shared Sub ResetToDefault()

        Try
            ' Call to user by menu
            Log.Info($"Settings reset entry.")
            ' Store values of persistent visible settings (not to spoil user's data)
            Log.Info($"Storing persistent settings")
            ' Reset below discards every value, so each setting that must survive is copied into a
            ' local first. A new setting that should survive needs both a copy here and a matching
            ' restore after Reset.
            Dim LanguageSetting = My.Settings.Language
            Dim LCS_First_Run_Setting = My.Settings.LCS_First_Run
            Dim LCS_Mail_Setting = My.Settings.LCS_Mail
            Dim PathCustomLibExcel = My.Settings.PathCustomLibExcel
            Dim PathIsCustomLibSetExcel = My.Settings.PathIsCustomLibSetExcel
            Dim PathCustomLibPowerPoint = My.Settings.PathCustomLibPowerPoint
            Dim PathIsCustomLibSetPowerPoint = My.Settings.PathIsCustomLibSetPowerPoint
            Dim CustomColors = My.Settings.CustomColors
            Dim ChartsAutoScaleBoolean = My.Settings.ChartsAutoScaleBoolean
            Dim ChartsShowTaskPaneSTART = My.Settings.ChartsShowTaskPaneSTART
            Dim LibraryExcelSharedPath = My.Settings.LibraryExcelSharedPath
            Dim LibraryExcelSharedLogin = My.Settings.LibraryExcelSharedLogin
            Dim LibraryExcelSharedPassword = My.Settings.LibraryExcelSharedPassword
            Dim LibraryExcelSharedName = My.Settings.LibraryExcelSharedName
            Dim LibraryExcelPersonalName = My.Settings.LibraryExcelPersonalName
            Dim LibraryPowerPointPersonalPath = My.Settings.LibraryPowerPointPersonalPath
            Dim LibraryPowerPointSharedPath = My.Settings.LibraryPowerPointSharedPath
            Dim LibraryPowerPointSharedLogin = My.Settings.LibraryPowerPointSharedLogin
            Dim LibraryPowerPointSharedPassword = My.Settings.LibraryPowerPointSharedPassword
            Dim LibraryPowerPointSharedName = My.Settings.LibraryPowerPointSharedName
            Dim LibraryPowerPointPersonalName = My.Settings.LibraryPowerPointPersonalName
            Dim DataPointTrackTurnOFF = My.Settings.DataPointTrackTurnOFF
            Dim SkippedVersion = My.Settings.SkippedVersion
            ' Resetting all settings
            With My.Settings
                .Reset()
                ' Both flags are set explicitly so the reset file is not treated as missing or
                ' outdated on the next start. That keeps CheckIfUpgradeRequired from pulling back
                ' values from an older version.
                .SettingsFileExists = True
                .SettingsUpdateRequired = False
                ' Setting reverted persistent settings values
                Log.Info($"Reverting back persistent settings")
                ' The restores must come after Reset and before Save, or the defaults would be
                ' written over them.
                My.Settings.Language = LanguageSetting
                My.Settings.LCS_First_Run = LCS_First_Run_Setting
                My.Settings.LCS_Mail = LCS_Mail_Setting
                My.Settings.PathCustomLibExcel = PathCustomLibExcel
                My.Settings.PathIsCustomLibSetExcel = PathIsCustomLibSetExcel
                My.Settings.PathCustomLibPowerPoint = PathCustomLibPowerPoint
                My.Settings.PathIsCustomLibSetPowerPoint = PathIsCustomLibSetPowerPoint
                My.Settings.CustomColors = CustomColors
                My.Settings.ChartsAutoScaleBoolean = ChartsAutoScaleBoolean
                My.Settings.ChartsShowTaskPaneSTART = ChartsShowTaskPaneSTART
                My.Settings.LibraryExcelSharedPath = LibraryExcelSharedPath
                My.Settings.LibraryExcelSharedLogin = LibraryExcelSharedLogin
                My.Settings.LibraryExcelSharedPassword = LibraryExcelSharedPassword
                My.Settings.LibraryExcelSharedName = LibraryExcelSharedName
                My.Settings.LibraryExcelPersonalName = LibraryExcelPersonalName
                My.Settings.LibraryPowerPointPersonalPath = LibraryPowerPointPersonalPath
                My.Settings.LibraryPowerPointSharedPath = LibraryPowerPointSharedPath
                My.Settings.LibraryPowerPointSharedLogin = LibraryPowerPointSharedLogin
                My.Settings.LibraryPowerPointSharedPassword = LibraryPowerPointSharedPassword
                My.Settings.LibraryPowerPointSharedName = LibraryPowerPointSharedName
                My.Settings.LibraryPowerPointPersonalName = LibraryPowerPointPersonalName
                My.Settings.DataPointTrackTurnOFF = DataPointTrackTurnOFF
                My.Settings.SkippedVersion = SkippedVersion
                ' Save writes the restored values and flags to the file. Reload then re-reads it
                ' so the values in memory match what was stored.
                .Save()
                .Reload()
                ' Checking configuration instance file path
                Log.Info($"Checking if settings file exists after settings reset.")
                Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
                Dim configFilePath$ = config.FilePath
                If My.Computer.FileSystem.FileExists(configFilePath) Then
                    ' FILE RESET SUCCESSFULL - settings file exists
                    Log.Info($"Settings reset successfull.")
                    ' The confirmation is shown only when the file is found. A missing file is
                    ' only logged.
                    MsgBox(VELBENO_Language.MsgSettingsResetOK, vbInformation, VELBENO_Language.MsgBoxTITLE)
                Else
                    ' FILE RESET UNSUCCESSFULL - settings file doesn't exists
                    Log.Info($"No user settings file. Reset not successfull!")
                End If
            End With
        Catch ex As Exception
            ' Something went wrong during file reset
            Log.Error(ex, $"Error during settings reset.")
            MsgBox(VELBENO_Language.MsgSettingsResetError, vbExclamation, VELBENO_Language.MsgBoxTITLE)
        End Try

    End Sub

End Class
