Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Office.Interop.Excel
Imports NLog
''' <summary>
''' Acts as one process-wide store. Every member is Shared, so there is a single copy of each
''' message text, flag, size and counter, and the rest of the add-in reads and writes them directly
''' without creating an instance. Load assigns the fixed keys and then dispatches on the Language
''' setting to a routine of the nested Reload class, which assigns the display texts. Until that has
''' happened the String fields are Nothing. The Boolean, numeric and IntPtr fields hold their type
''' defaults or the initializers written further down.
''' </summary>
Public Class VELBENO_Language

#Region " Language dropdown menu "
    'DE,EN,ES,FR,IT,PL,PT RU 

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Written by Load on every call, ahead of the language switch, so it holds its value whichever
    ''' language is chosen. No Reload routine assigns it.
    ''' </summary>
    Public Shared ApplicationVersion As String 
    ''' <summary>
    ''' Load assigns this field and LVmac, SETmac and LVsalt below from literals before the Select
    ''' Case, so all four are set even when the chosen language routine fails. They are plain
    ''' strings with no conversion or validation in this class.
    ''' </summary>
    Public Shared LVphrase As String 
    Public Shared LVmac As String  
    ''' <summary>
    ''' Kept apart from LVmac. Both are filled by the same Load call, one line after the other, so
    ''' neither can be set without the other unless Load is bypassed.
    ''' </summary>
    Public Shared SETmac As String  
    Public Shared LVsalt As String
    ''' <summary>
    ''' Nothing in this class assigns it, so it stays Nothing until other code stores a form. Being
    ''' Shared, the reference then lives until it is reassigned, even after that form is closed, so
    ''' readers have to check it before use.
    ''' </summary>
    Public Shared ChartButtonsForm As Form
    ''' <summary>
    ''' These four coordinates start at 0.0 and are not written by Load or Reload. A stored position
    ''' of zero cannot be told apart from one that was never saved.
    ''' </summary>
    Public Shared ChtButtonsWindowLeft As Double
    Public Shared ChtButtonsWindowTop As Double
    Public Shared ChtButtonsChartLeft As Double
    Public Shared ChtButtonsChartTop As Double
    ''' <summary>
    ''' Explicitly Nothing at type initialization. While a shape is stored here, the Shared field
    ''' keeps that interop reference reachable from .NET until it is set back to Nothing.
    ''' </summary>
    Public Shared PowerPointRefreshedShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing
    ''' <summary>
    ''' Raw window handle that defaults to IntPtr.Zero. Nothing here checks it, so a handle stored
    ''' earlier may name a window that no longer exists when it is read.
    ''' </summary>
    Public Shared lastActiveWindow As IntPtr
    ''' <summary>
    ''' The message fields from here on are filled by Reload.EN, and before that they are Nothing.
    ''' VB's &amp; operator treats Nothing as an empty string, so a message built too early yields
    ''' blank text instead of an exception.
    ''' </summary>
    Public Shared MsgLVreactivate As String
    ''' <summary>
    ''' Reload.EN ends this text with two vbCrLf pairs, so any detail appended after it starts after
    ''' a blank line. For example, appending "timeout" gives the heading, an empty line, then
    ''' "timeout".
    ''' </summary>
    Public Shared MsgLVerrorINFO As String
    ''' <summary>
    ''' Worded as a Yes/No question. The statement and the question are joined by vbCrLf &amp;
    ''' vbCrLf, which puts a blank line between them in a message box.
    ''' </summary>
    Public Shared MsgUpdateDoYouWantToOpenWebsite As String
    ''' <summary>
    ''' Same first sentence as the field above but a different question: this one offers to install,
    ''' the other to open a website. A dialog that swaps one for the other changes what Yes means.
    ''' </summary>
    Public Shared MsgUpdateDoYouWantToUpdate As String
    Public Shared MsgUpdateNoPermission As String
    Public Shared MsgUpdateNotNetworkDeployed As String
    Public Shared MsgUpdateNotDetected As String
    ''' <summary>
    ''' Three paragraphs joined with double vbCrLf that end in a question, so the text suits a
    ''' dialog offering a yes/no choice rather than an OK-only box.
    ''' </summary>
    Public Shared MsgUpdateSkipConfirmation As String
    Public Shared MsgUpdateGeneralError As String
    ''' <summary>
    ''' The text names the 'Yes' and 'No' buttons and gives each a meaning. The dialog showing it
    ''' has to offer those buttons with that meaning, and changing the buttons means rewording this
    ''' text as well.
    ''' </summary>
    Public Shared MsgUpdateAvailable As String
    ''' <summary>
    ''' Body text for a support mail, with no line breaks. Any layout comes from the code that
    ''' places it in the mail.
    ''' </summary>
    Public Shared MailWithLogsBody As String
    Public Shared MailWithLogsOutlookNotRun As String
    Public Shared MailWithLogsErrorGeneral As String
    ''' <summary>
    ''' Unlike the other MailWithLogs texts, this one ends in a question: it asks whether to
    ''' continue without the log file, so it belongs in a yes/no dialog.
    ''' </summary>
    Public Shared MailWithLogsAttachmentNotFound As String
    ''' <summary>
    ''' The Lab* fields come in pairs: front/back columns, front/back bars, base/comparison,
    ''' low/high and left/right. Reload.EN gives several of them the same words as the matching
    ''' TPSeries* fields, but they are separate fields, so changing one leaves the other as it was.
    ''' </summary>
    Public Shared LabFrontColumns As String
    Public Shared LabBackColumns As String
    Public Shared LabFrontBars As String
    Public Shared LabBackBars As String
    Public Shared LabBaseData As String
    Public Shared LabComparisonData As String
    Public Shared LabFootballLow As String
    Public Shared LabFootballHigh As String
    Public Shared LabTornadoLeft As String
    Public Shared LabTornadoRight As String
    ''' <summary>
    ''' Built with Environment.NewLine instead of vbCrLf. On Windows both produce the same CR LF
    ''' pair, so its three paragraphs render like the vbCrLf-based texts. It ends with a yes/no
    ''' question about turning the option on.
    ''' </summary>
    Public Shared MsgScaleAutoWarning As String
    Public Shared MsgScaleAutoError As String
    ''' <summary>
    ''' MsgPivot* cover the pivot-table input path and MsgStandard* the plain-range path. Each ends
    ''' by asking the user to correct the input and retry, so none of them is phrased as a question.
    ''' </summary>
    Public Shared MsgPivotTableNameEmpty As String
    Public Shared MsgPivotDataEmpty As String
    Public Shared MsgPivotFormatEmpty As String
    Public Shared MsgStandardDataEmpty As String
    ''' <summary>
    ''' Holds the wording of the rule that a chart may not have more category labels than data
    ''' points. With five data points and six labels, the text asks the user to shorten the label
    ''' range.
    ''' </summary>
    Public Shared MsgStandardAxisTooLong As String
    ''' <summary>
    ''' Prompt for picking one destination cell. MsgTableCreatorRangeUsed is the matching yes/no
    ''' warning that the block needed from that cell already holds values or formulas.
    ''' </summary>
    Public Shared MsgTableCreatorInputBoxDest As String
    Public Shared MsgTableCreatorRangeUsed As String
    ''' <summary>
    ''' The title fits together as Beg, then a page number, then End. Beg ends with a space and End
    ''' starts with one, so page 2 reads "Table creator - page 2 out of 4" with single spaces. The
    ''' total of four is fixed inside the End text, not computed.
    ''' </summary>
    Public Shared TableCreatorTitleBeg As String
    Public Shared TableCreatorTitleEnd As String
    ''' <summary>
    ''' The TableSettingsRange* labels follow one scheme: each section (Header, Header gap, Data,
    ''' Sub totals, Grand total) has a Categories entry, a bare entry, and ABS and REL entries. Bare
    ''' entries end in " - " so a series name can follow; "Header - " &amp; "Budget" gives "Header -
    ''' Budget". TableSettingsRangeCategories is the one entry without a section prefix.
    ''' </summary>
    Public Shared TableSettingsRangeHeaderCategories As String
    Public Shared TableSettingsRangeHeader As String
    Public Shared TableSettingsRangeHeaderABS As String
    Public Shared TableSettingsRangeHeaderREL As String
    Public Shared TableSettingsRangeHeaderGapCategories As String
    Public Shared TableSettingsRangeHeaderGap As String
    Public Shared TableSettingsRangeHeaderGapABS As String
    Public Shared TableSettingsRangeHeaderGapREL As String
    Public Shared TableSettingsRangeCategories As String
    Public Shared TableSettingsRangeData As String
    Public Shared TableSettingsRangeABS As String
    Public Shared TableSettingsRangeREL As String
    Public Shared TableSettingsRangeTotalCategories As String
    Public Shared TableSettingsRangeTotal As String
    Public Shared TableSettingsRangeTotalABS As String
    Public Shared TableSettingsRangeTotalREL As String
    Public Shared TableSettingsRangeGrandTotalCategories As String
    Public Shared TableSettingsRangeGrandTotal As String
    Public Shared TableSettingsRangeGrandTotalABS As String
    Public Shared TableSettingsRangeGrandTotalREL As String
    ''' <summary>
    ''' The three Paint labels name the row kinds of a table (category, sub total, grand total).
    ''' They reuse the section names above without the " - " suffix.
    ''' </summary>
    Public Shared TableSettingsPaintCategory As String
    Public Shared TableSettingsPaintTotal As String
    Public Shared TableSettingsPaintGrandTotal As String
    ''' <summary>
    ''' Assigned inside Reload.EN rather than in Load, so unlike the keys above it is set only when
    ''' EN runs. It sits among the display texts but is not one of them.
    ''' </summary>
    Public Shared LibraryPass As String
    ''' <summary>
    ''' LibraryItemName, LibraryPathAppFolder and LibraryConfigName are also non-display values
    ''' assigned by Reload.EN, so whichever language routine runs decides what they hold.
    ''' LibraryConfigName receives an .xml file name.
    ''' </summary>
    Public Shared LibraryItemName As String
    Public Shared LibraryPathAppFolder As String
    Public Shared LibraryConfigName As String
    ''' <summary>
    ''' Success text for setting the library location. LibraryNotWritableMessage and
    ''' LibraryLibFileExists below are the two ways the same step can be refused.
    ''' </summary>
    Public Shared LibraryConfirmationMessage As String
    Public Shared LibraryNotWritableMessage As String
    Public Shared LibraryLibFileExists As String
    Public Shared LibraryConnectionDeleteQuestion As String
    Public Shared LibraryDisconnectConfirmation As String
    Public Shared LibraryWrongFileSelected As String
    ''' <summary>
    ''' PowerPoint counterpart of LibraryWrongFileSelected. The two texts differ only in the
    ''' application named and the expected library file name they quote.
    ''' </summary>
    Public Shared LibraryWrongFileSelectedPPT As String
    Public Shared LibraryIntegrityIssue As String
    ''' <summary>
    ''' Duplicate-name text for library entries. LibMsgTagDuplicateError, further down, is the
    ''' separate wording for duplicate tags.
    ''' </summary>
    Public Shared LibraryXMLFileNameUsed As String
    Public Shared LibraryInputQuestion As String
    Public Shared LibraryInputNote As String
    Public Shared LibraryInputNodeName As String
    ''' <summary>
    ''' Each of these confirmations has an error counterpart with the same stem: NodeDelete, Insert,
    ''' NameEdit, Note, FileImport and ItemAdd. The two lists are not in the same order, so match
    ''' them by name, not position.
    ''' </summary>
    Public Shared LibraryNodeDeleteConfirmation As String
    Public Shared LibraryInsertConfirmation As String
    Public Shared LibraryNameEditConfirmation As String
    Public Shared LibraryNoteConfirmation As String
    Public Shared LibraryFileImportConfirmation As String
    Public Shared LibraryItemAddConfirmation As String
    Public Shared LibraryNodeDeleteError As String
    Public Shared LibraryNoteError As String
    Public Shared LibraryNameEditError As String
    Public Shared LibraryInsertError As String
    Public Shared LibraryFileImportError As String
    Public Shared LibraryItemAddError As String
    ''' <summary>
    ''' Catch-all text for failures while working with the library location, with no detail slot.
    ''' Specific cases have their own fields above.
    ''' </summary>
    Public Shared LibraryErrorMessage As String
    ''' <summary>
    ''' The three tooltip prefixes end in ": " so the value is appended directly. "Created by: "
    ''' &amp; an author name gives a single space after the colon.
    ''' </summary>
    Public Shared LibraryTooltipCreatedBy As String
    Public Shared LibraryTooltipCreatedOn As String
    Public Shared LibraryTooltipNote As String
    ''' <summary>
    ''' Names .PNG, .JPG and .JPEG as the accepted image types. If the accepted types change, this
    ''' wording has to change with them.
    ''' </summary>
    Public Shared LibraryExtensionWrongImage As String
    ''' <summary>
    ''' Four type-check texts, one per kind of selection the library can take: range, shape, image,
    ''' and range as image. The kind is written in capitals inside each text.
    ''' </summary>
    Public Shared LibraryInsertTypeCheckRange As String
    Public Shared LibraryInsertTypeCheckShape As String
    Public Shared LibraryInsertTypeCheckImage As String
    Public Shared LibraryInsertTypeCheckImageRNG As String
    ''' <summary>
    ''' Export and import confirmations and errors. LibraryImportWrongExtensionMsg is the separate
    ''' case of a library file rejected because of its extension.
    ''' </summary>
    Public Shared LibraryExportConfirmationMsg As String
    Public Shared LibraryExportErrorMsg As String
    Public Shared LibraryImportConfirmationMsg As String
    Public Shared LibraryImportErrorMsg As String
    Public Shared LibraryImportWrongExtensionMsg As String
    ''' <summary>
    ''' Restore texts cover two failure cases (no backup, no library file), one success, one general
    ''' error and the confirmation question.
    ''' </summary>
    Public Shared LibraryRestoreNoBackupFile As String
    Public Shared LibraryRestoreNoLibraryFile As String
    Public Shared LibraryRestoreSuccessfull As String
    Public Shared LibraryRestoreError As String
    ''' <summary>
    ''' Uses Environment.NewLine twice to put the yes/no question in its own paragraph after the
    ''' warning that the restore cannot be undone and deletes custom items.
    ''' </summary>
    Public Shared LibraryRestoreQuestion As String
    ''' <summary>
    ''' Three protection texts: the workbook, a sheet items are added from, and a sheet items are
    ''' inserted into. The last two differ only in direction.
    ''' </summary>
    Public Shared LibraryWorkbookProtected As String
    Public Shared LibrarySheetProtected As String
    Public Shared LibrarySheetProtectedInsert As String
    ''' <summary>
    ''' Unlike the other protection texts, this one is a question whose wording refers to 'No' and
    ''' 'Yes' buttons, so it belongs in a Yes/No dialog where Yes means continue.
    ''' </summary>
    Public Shared LibraryPresentationProtected As String
    ''' <summary>
    ''' Tooltip texts for library buttons. Each is a short imperative phrase with no trailing
    ''' period, unlike the message texts.
    ''' </summary>
    Public Shared LibraryTooltipAdd As String
    Public Shared LibraryTooltipUp As String
    Public Shared LibraryTooltipDown As String
    Public Shared LibraryTooltipImport As String
    Public Shared LibraryTooltipExport As String
    Public Shared LibraryTooltipOpenFolder As String
    Public Shared LibraryTooltipDisconnect As String
    Public Shared LibraryTooltipSetCustomLib As String
    Public Shared LibraryTooltipConnectToLib As String
    Public Shared LibraryTooltipRestorePersonal As String
    ''' <summary>
    ''' The Add* tooltips come in two groups: workbook, range, shape and image variants for Excel,
    ''' and presentation and slide for PowerPoint.
    ''' </summary>
    Public Shared LibraryTooltipAddWorkbook As String
    Public Shared LibraryTooltipAddRange As String
    Public Shared LibraryTooltipAddShape As String
    Public Shared LibraryTooltipAddImageRange As String
    Public Shared LibraryTooltipAddImageSelected As String
    Public Shared LibraryTooltipAddImageExternal As String
    Public Shared LibraryTooltipAddPresentation As String
    Public Shared LibraryTooltipAddSlide As String
    ''' <summary>
    ''' The four CM tooltips share one stem and cover inserting, removing, renaming and adding a
    ''' note to a selected item.
    ''' </summary>
    Public Shared LibraryTooltipCMAdd As String
    Public Shared LibraryTooltipCMRemove As String
    Public Shared LibraryTooltipCMEdit As String
    Public Shared LibraryTooltipCMNote As String
    ''' <summary>
    ''' Excel and PowerPoint variants of the invalid-library text shown on import.
    ''' </summary>
    Public Shared LibraryImportExcelWrong As String
    Public Shared LibraryImportPowerPointWrong As String
    ''' <summary>
    ''' Input-box prompts for tags, folders and items. The Add/Edit and Add/Change pairs differ only
    ''' in wording.
    ''' </summary>
    Public Shared LibInputBoxAddTag As String
    Public Shared LibInputBoxEditTag As String
    Public Shared LibInputBoxAddFolder As String
    Public Shared LibInputBoxChangeFolder As String
    Public Shared LibInputBoxAddItem As String
    ''' <summary>
    ''' From here the LibMsg* texts mostly come in Successfully/Error pairs with the same stem:
    ''' folder add/delete/rename, item add/retrieve/remove, export, import, login and shared library
    ''' creation. Adding an operation usually means adding both halves.
    ''' </summary>
    Public Shared LibMsgDisconnectedFromLibrary As String
    Public Shared LibMsgDisconnectedFromLibraryError As String
    ''' <summary>
    ''' Three empty-field texts. Only the edit-user text explains that an empty password box keeps
    ''' the existing password.
    ''' </summary>
    Public Shared LibMsgNewLibCreateSomeFieldsEmpty As String
    Public Shared LibMsgNewLibCreateUserSomeFieldsEmpty As String
    Public Shared LibMsgNewLibEditUserSomeFieldsEmpty As String
    Public Shared LibMsgFolderAddedSuccessfully As String
    Public Shared LibMsgFolderDeletedSuccessfully As String
    Public Shared LibMsgFolderNameChangedSuccessfully As String
    Public Shared LibMsgFolderAddedError As String
    Public Shared LibMsgFolderDeletedError As String
    Public Shared LibMsgFolderNameChangedError As String
    Public Shared LibMsgItemAddedSuccessfully As String
    Public Shared LibMsgItemRetrievedSuccessfully As String
    Public Shared LibMsgItemRemovedSuccessfully As String
    Public Shared LibMsgItemAddedError As String
    Public Shared LibMsgItemRetrievedError As String
    Public Shared LibMsgItemRemovedError As String
    Public Shared LibMsgItemsExportedSuccessfully As String
    Public Shared LibMsgItemsExportedError As String
    Public Shared LibMsgItemsImportedSuccessfully As String
    Public Shared LibMsgItemsImportedError As String
    ''' <summary>
    ''' Plain prompt, not an error, for an action that needs items selected first.
    ''' </summary>
    Public Shared LibMsgPleaseSelectItemsFirst As String
    Public Shared LibMsgFileNotFound As String
    Public Shared LibMsgFileAlreadyExists As String
    Public Shared LibMsgFolderNotWritable As String
    Public Shared LibMsgFileInvalidPath As String
    ''' <summary>
    ''' Login texts: a success text, and a wrong-credentials text kept apart from the general login
    ''' error.
    ''' </summary>
    Public Shared LibMsgLoginSuccessfull As String
    Public Shared LibMsgLoginWrongCredentials As String
    Public Shared LibMsgLoginError As String
    ''' <summary>
    ''' The Created* pair and the CreatedLogin* pair separate creating a shared library from logging
    ''' in to it afterwards.
    ''' </summary>
    Public Shared LibMsgSharedLibraryCreatedSuccessfully As String
    Public Shared LibMsgSharedLibraryCreatedError As String
    Public Shared LibMsgSharedLibraryCreatedLoginSuccessfull As String
    Public Shared LibMsgSharedLibraryCreatedLoginError As String
    ''' <summary>
    ''' Tag texts: add, edit and remove errors, plus LibMsgTagDuplicateError, which states that
    ''' duplicate tags are not allowed.
    ''' </summary>
    Public Shared LibMsgTagAddError As String
    Public Shared LibMsgTagEditError As String
    Public Shared LibMsgTagRemoveError As String
    Public Shared LibMsgTagDuplicateError As String
    ''' <summary>
    ''' One success text and one general error text for saving item changes.
    ''' </summary>
    Public Shared LibMsgChangesSavedSuccessfully As String
    Public Shared LibMsgChangesSavedError As String
    ''' <summary>
    ''' These five texts are fragments of one message: BegMsg as the heading, then any of the Name,
    ''' Note and Tags lines, each starting with "- " as a bullet, then EndMsg. If name and tags
    ''' fail, they read heading, "- saving item name", "- saving item tags", closing line. The
    ''' fragments carry no line breaks, so separators come from whatever joins them.
    ''' </summary>
    Public Shared LibMsgChangesSavedBegMsgError As String
    Public Shared LibMsgChangesSavedNameError As String
    Public Shared LibMsgChangesSavedNoteError As String
    Public Shared LibMsgChangesSavedTagsError As String
    Public Shared LibMsgChangesSavedEndMsgError As String
    ''' <summary>
    ''' User-data texts: save, plus add, edit and remove, each with a success and an error version.
    ''' </summary>
    Public Shared LibMsgUserDataSaved As String
    Public Shared LibMsgUserDataSavedError As String
    Public Shared LibMsgUserAddSuccess As String
    Public Shared LibMsgUserAddError As String
    Public Shared LibMsgUserEditSuccess As String
    Public Shared LibMsgUserEditError As String
    Public Shared LibMsgUserRemoveSuccess As String
    Public Shared LibMsgUserRemoveError As String
    ''' <summary>
    ''' Triads by library kind (personal, shared, other file) for a missing file and for a wrong
    ''' extension. The 'Other' variants use generic wording for any selected file.
    ''' </summary>
    Public Shared LibMsgFileNotExistPersonal As String
    Public Shared LibMsgFileNotExistShared As String
    Public Shared LibMsgFileNotExistOther As String
    Public Shared LibMsgFileWrongExtensionPersonal As String
    Public Shared LibMsgFileWrongExtensionShared As String
    Public Shared LibMsgFileWrongExtensionOther As String
    ''' <summary>
    ''' General connection error. LibMsgConnectionCheckWrongApp is the separate text for a library
    ''' file of the wrong type.
    ''' </summary>
    Public Shared LibMsgConnectionGeneralError As String
    Public Shared LibMsgConnectionCheckWrongApp As String
    ''' <summary>
    ''' Both texts are yes/no questions about loading a library that was modified outside the
    ''' add-in, with paragraphs built from Environment.NewLine. The shared version adds that the
    ''' library administrator should check the file and that editing the library recalculates the
    ''' checksum.
    ''' </summary>
    Public Shared LibMsgTamperedWithLoadQuestionPersonal As String
    Public Shared LibMsgTamperedWithLoadQuestionShared As String
    ''' <summary>
    ''' Lists the characters Windows forbids in file names: &lt; &gt; : / \ | ? * and the double
    ''' quote, which the literal writes as "" to get one quote character.
    ''' </summary>
    Public Shared InputboxWrongCharacter As String
    ''' <summary>
    ''' Dialog title and failure text for image import, plus titles for opening and exporting
    ''' library files. The export titles come in Excel and PowerPoint forms.
    ''' </summary>
    Public Shared LibMsgImageImportDialog As String
    Public Shared LibMsgImageImportFileNotImage As String
    Public Shared LibMsgOpenExportedFile As String
    Public Shared LibMsgExportTitleExcel As String
    Public Shared LibMsgExportTitlePowerPoint As String
    ''' <summary>
    ''' Text for a library file that cannot be opened and is reported as corrupted.
    ''' </summary>
    Public Shared LibMsgLibDecryptError As String
    ''' <summary>
    ''' Long counter that starts at 0. Neither Load nor Reload.EN writes it, so its value survives
    ''' language reloads and changes only through other code.
    ''' </summary>
    Public Shared Cht_Ctr As Long
    ''' <summary>
    ''' Reload.EN gives Prefix and TagName identical text and gives PrefixCht that text with "V"
    ''' appended. Any code that matches names against Prefix with StartsWith would therefore also
    ''' match names built with PrefixCht.
    ''' </summary>
    Public Shared Prefix As String
    Public Shared PrefixCht As String
    Public Shared TagName As String
    ''' <summary>
    ''' Not assigned by Load or Reload.EN, so it stays Nothing until other code sets it.
    ''' </summary>
    Public Shared ChtPrevCodeName As String
    ''' <summary>
    ''' Caption text for message boxes. EN gives it the same text as Prefix and TagName.
    ''' </summary>
    Public Shared MsgBoxTITLE As String
    ''' <summary>
    ''' Protection texts: MsgCalcSheetProtected is about the workbook, MsgUsedSheetsProtected about
    ''' any of the selected sheets, and MsgCalcSheetUserProtection about the calculation engine
    ''' having been modified.
    ''' </summary>
    Public Shared MsgCalcSheetProtected As String
    Public Shared MsgUsedSheetsProtected As String
    Public Shared MsgCalcSheetUserProtection As String
    ''' <summary>
    ''' Worksheet name assigned by Reload.EN together with CalcSheetPassword, CalcSheetFirstRow and
    ''' CalcSheetFirstColumn. These values are set when the language routine runs, not in Load.
    ''' </summary>
    Public Shared CalcSheetName As String
    ''' <summary>
    ''' Set by Reload.EN next to CalcSheetName. Being Public Shared, any code in the add-in can read
    ''' or overwrite it.
    ''' </summary>
    Public Shared CalcSheetPassword As String
    ''' <summary>
    ''' Declared Long, and EN assigns Long literals with the L suffix, so no narrowing happens on
    ''' assignment. EN sets fixed numbers here rather than reading them from settings.
    ''' </summary>
    Public Shared CalcSheetFirstRow As Long
    Public Shared CalcSheetFirstColumn As Long
    ''' <summary>
    ''' EN assigns True on every run, overriding any value other code has stored since the previous
    ''' run.
    ''' </summary>
    Public Shared CalcSheetNamesVisible As Boolean
    ''' <summary>
    ''' Tells the user not to edit the calculation sheet and that they will be moved to another
    ''' sheet after clicking OK, so it fits an OK-only box.
    ''' </summary>
    Public Shared CalcSheetMoveOutMessage As String
    ''' <summary>
    ''' ChartRibbonVisibility, TaskPaneVisibility, TaskPaneStartVisibility and TaskPaneVisibilityPPT
    ''' are reset to False by every Reload.EN run. Reloading the language therefore also resets
    ''' these UI states, and code that reloads it while panes are shown has to restore them
    ''' afterwards.
    ''' </summary>
    Public Shared ChartRibbonVisibility As Boolean
    Public Shared TaskPaneVisibility As Boolean
    ''' <summary>
    ''' EN assigns it a one-character String, not a Char, and resets it on every run.
    ''' </summary>
    Public Shared TaskPaneChartNameCheck As String
    Public Shared TaskPaneStartVisibility As Boolean
    Public Shared TaskPaneVisibilityPPT As Boolean
    ''' <summary>
    ''' Both Integers are assigned CInt("11"), so they hold 11 after EN runs. EN overwrites any
    ''' scenario or style chosen since the previous run.
    ''' </summary>
    Public Shared CurrentScenario As Integer
    Public Shared CurrentStyle As Integer
    ''' <summary>
    ''' Reset to False on each Reload.EN run, together with the visibility flags.
    ''' </summary>
    Public Shared FrmLoaded As Boolean
    ''' <summary>
    ''' Integer sizes that neither Load nor Reload.EN writes, so they start at 0 and keep what other
    ''' code stores.
    ''' </summary>
    Public Shared ChtSizeHeight As Integer
    Public Shared ChtSizeWidth As Integer
    ''' <summary>
    ''' ChtSizeFront and ChtHeight are read from My.Settings on each EN run, and ChtSizeBack is
    ''' derived from ChtSizeFront. All three are Doubles, so fractional sizes from the settings are
    ''' kept.
    ''' </summary>
    Public Shared ChtSizeFront As Double
    Public Shared ChtSizeBack As Double
    Public Shared ChtHeight As Double
    ''' <summary>
    ''' MsgSettingsVarianceCustom and Custom below both receive "Custom" from EN. They are separate
    ''' fields, so they can carry different text if a routine assigns them differently.
    ''' </summary>
    Public Shared MsgSettingsVarianceFromScenario As String
    Public Shared MsgSettingsVarianceCustom As String
    Public Shared Custom As String
    ''' <summary>
    ''' Prompts for renaming a style or a scenario. MsgStyleNameChanged and MsgScenarioNameChanged
    ''' are the matching confirmations.
    ''' </summary>
    Public Shared MsgSettingsChartInputBoxStyle As String
    Public Shared MsgSettingsChartInputBoxScenario As String
    ''' <summary>
    ''' Two import confirmations: MsgSettingsImported asks for an application restart, while
    ''' MsgSettingsImportedCharts says the menu will close so information can be reloaded.
    ''' </summary>
    Public Shared MsgSettingsImported As String
    Public Shared MsgSettingsImportedCharts As String
    Public Shared MsgSettingsExported As String
    ''' <summary>
    ''' The missing-file and missing-folder texts both tell the user to change a few settings so the
    ''' file or path is written again.
    ''' </summary>
    Public Shared MsgSettingsNoSettingFile As String
    Public Shared MsgSettingsNoSettingFolder As String
    Public Shared MsgSettingsErrorExport As String
    Public Shared MsgSettingsErrorImport As String
    Public Shared MsgSettingsErrorImportChart As String
    Public Shared MsgSettingsWrongExtension As String
    ''' <summary>
    ''' Confirmation question stating that library paths and logins survive the reset. If the scope
    ''' of the reset changes, this wording has to change with it.
    ''' </summary>
    Public Shared MsgSettingsToDefaultQuestion As String
    Public Shared MsgSettingsResetOK As String
    Public Shared MsgSettingsResetError As String
    Public Shared MsgSettingsSaveError As String
    Public Shared MsgSettingsReload As String
    Public Shared MsgSettingsReloadError As String
    ''' <summary>
    ''' MsgSettingsWrongHMAC and MsgSettingsConfigHMACInvalid both concern a settings file whose
    ''' HMAC does not validate. The first says it may be the wrong file or tampered with, the second
    ''' that it is probably corrupt.
    ''' </summary>
    Public Shared MsgSettingsWrongHMAC As String
    ''' <summary>
    ''' Four path and file checks for a .config import: extension, existence, absolute path and
    ''' relative path. The texts name .config as the only accepted extension.
    ''' </summary>
    Public Shared MsgSettingsConfigInvalidExtension As String
    Public Shared MsgSettingsConfigFileNotExist As String
    Public Shared MsgSettingsConfigPathMustBeAbsolute As String
    Public Shared MsgSettingsConfigRelativePathsNotAllowed As String
    Public Shared MsgSettingsConfigHMACInvalid As String
    ''' <summary>
    ''' These texts fit together as GeneralBEG, then one or more item texts, then GeneralEND. BEG
    ''' ends with vbCrLf and each item starts with vbCrLf, so with Shortcuts alone "Shortcuts"
    ''' follows the heading after a blank line. END then adds two line breaks before the closing
    ''' question.
    ''' </summary>
    Public Shared MsgSettingImportQuestionGeneralBEG As String
    Public Shared MsgSettingImportQuestionGeneralEND As String
    Public Shared MsgSettingImportQuestionShortcuts As String
    Public Shared MsgSettingImportQuestionProductivity As String
    ''' <summary>
    ''' VisOne and VisAll carry an extra paragraph after the item name. It warns that imported
    ''' visuals overwrite the active style or all styles, which makes them longer than the other
    ''' items.
    ''' </summary>
    Public Shared MsgSettingImportQuestionVisOne As String
    Public Shared MsgSettingImportQuestionVisAll As String
    ''' <summary>
    ''' Import-error texts follow the same BEG, items, END pattern. Its END asks Yes to apply what
    ''' was imported or No to discard it, and GeneralENDFINAL is a separate follow-up question
    ''' offering to open the log file.
    ''' </summary>
    Public Shared MsgSettingsImportedErrorGeneralBEG As String
    Public Shared MsgSettingsImportedErrorGeneralEND As String
    Public Shared MsgSettingsImportedErrorShortcuts As String
    Public Shared MsgSettingsImportedErrorProductivity As String
    Public Shared MsgSettingsImportedErrorVisualizations As String
    Public Shared MsgSettingsImportedErrorGeneralENDFINAL As String
    ''' <summary>
    ''' Export-error pieces mirror the import ones. Here the item texts end with a trailing space,
    ''' and GeneralEND itself contains the offer to open the log file.
    ''' </summary>
    Public Shared MsgSettingsExportedErrorGeneralBEG As String
    Public Shared MsgSettingsExportedErrorGeneralEND As String
    Public Shared MsgSettingsExportedErrorShortcuts As String
    Public Shared MsgSettingsExportedErrorProductivity As String
    Public Shared MsgSettingsExportedErrorVisualizations As String
    ''' <summary>
    ''' A folder path fits between these two texts. Logs1 ends with two line breaks and Logs2 starts
    ''' with two, so the path stands on its own line with a blank line before and after it.
    ''' </summary>
    Public Shared MsgSettingsCannotOpenSettingsLogs1 As String
    Public Shared MsgSettingsCannotOpenSettingsLogs2 As String
    ''' <summary>
    ''' Log export texts: file missing, folder missing, success and error.
    ''' </summary>
    Public Shared MsgLogExportFileNotFound As String
    Public Shared MsgLogExportFolderNotFound As String
    Public Shared MsgLogExportExported As String
    Public Shared MsgLogExportError As String
    ''' <summary>
    ''' Prompt for a new business scenario name. Unlike the style and scenario prompts above, it has
    ''' no matching confirmation text.
    ''' </summary>
    Public Shared MsgIBPromptText As String
    ''' <summary>
    ''' MsgPointSelect asks for a single data point and MsgChartAreaSelect for a whole chart.
    ''' </summary>
    Public Shared MsgPointSelect As String
    Public Shared MsgChartAreaSelect As String
    ''' <summary>
    ''' Range-selection prompts, each ending with a colon, so they read as input-box questions.
    ''' </summary>
    Public Shared MsgInputTornadoTopLabel As String
    Public Shared MsgColumnInputBox As String
    Public Shared MsgColumnInputBoxDest As String
    Public Shared MsgCopyChartToRangeDest As String
    ''' <summary>
    ''' Selection-shape errors: one area only, or one row or column only. MsgTopLabelBox and
    ''' MsgDestBox both get the identical one-cell text from EN.
    ''' </summary>
    Public Shared MsgTextBoxArea As String
    Public Shared MsgTextBoxColRow As String
    Public Shared MsgTopLabelBox As String
    Public Shared MsgDestBox As String
    ''' <summary>
    ''' Short tokens rather than sentences. Reload.EN assigns them together with the message texts.
    ''' </summary>
    Public Shared DestCOMMON As String
    Public Shared XVAlueCOMMON As String
    ''' <summary>
    ''' Validation texts for chart input: protection, wrong range, wrong format, text found in data,
    ''' missing destination, empty range, and cell counts that differ for variance and football
    ''' inputs.
    ''' </summary>
    Public Shared MsgCreateWbProt As String
    Public Shared MsgRangeCheck As String
    Public Shared MsgFormatCheck As String
    Public Shared MsgTextCheck As String
    Public Shared MsgTextDEST As String
    Public Shared MsgTextBoxEmpty As String
    Public Shared MsgTextBoxNotEqualVarCellsNumber As String
    Public Shared MsgTextBoxNotEqualFootballCellsNumber As String
    ''' <summary>
    ''' Difference-marker validation texts, each ending with "Please try again.". The
    ''' Predefined/Custom pairs separate a missing list choice from an empty custom box, for both
    ''' absolute and relative labels.
    ''' </summary>
    Public Shared MsgVLIndexNotSelected As String
    Public Shared MsgVLFirstPointNotSelected As String
    Public Shared MsgVLSecondPointNotSelected As String
    Public Shared MsgVLabsPredefinedFormatNotSelected As String
    Public Shared MsgVLabsCustomFormatNotSelected As String
    Public Shared MsgVLrelPredefinedFormatNotSelected As String
    Public Shared MsgVLrelCustomFormatNotSelected As String
    ''' <summary>
    ''' Texts for a chart with no markers, a chart that cannot take one, and missing series or
    ''' points. The series texts separate having no series at all from having none for the first or
    ''' second point.
    ''' </summary>
    Public Shared MsgVLThereAreNoVarLines As String
    Public Shared MsgVLCannotAddVL As String
    Public Shared MsgVLNotSelectedSeries As String
    Public Shared MsgVLNotSelectedSeriesFirstPoint As String
    Public Shared MsgVLNotSelectedSeriesSecondPoint As String
    Public Shared MsgVLNotSelectedFirstPoint As String
    Public Shared MsgVLNotSelectedSecondPoint As String
    Public Shared MsgVLNotChosenLabel As String
    Public Shared MsgVLCannotCreate As String
    ''' <summary>
    ''' Texts for an invalid cumulative request and for invalid absolute or relative number formats.
    ''' </summary>
    Public Shared MsgCannotSumPreviousBars As String
    Public Shared MsgNumberFormatInvalidAbs As String
    Public Shared MsgNumberFormatInvalidRel As String
    ''' <summary>
    ''' Fragments for a size report. MsgSelectedChartSize ends with ": " but MsgHeight and MsgWidth
    ''' end with a bare colon, so a space is needed before each number.
    ''' </summary>
    Public Shared MsgSelectedChartSize As String
    Public Shared MsgHeight As String
    Public Shared MsgWidth As String
    ''' <summary>
    ''' Declared As Object while its neighbours are String. Reload.EN stores a String in it, so
    ''' readers get a String at runtime but need a conversion wherever a String type is required.
    ''' </summary>
    Public Shared MsgNumberOfChartsGreaterThanGrid As Object
    ''' <summary>
    ''' Outlier-cut texts for the positive and the negative side.
    ''' </summary>
    Public Shared MsgOutliersCutPos As String
    Public Shared MsgOutliersCutNeg As String
    Public Shared MsgCannotMakeCumulative As String
    ''' <summary>
    ''' Success texts for saving settings and for saving shortcuts.
    ''' </summary>
    Public Shared MsgSettingsSaveSuccess As String
    Public Shared MsgSettingsShortcutsSaved As String
    Public Shared MsgStyleNameChanged As String
    Public Shared MsgScenarioNameChanged As String
    ''' <summary>
    ''' Scale texts: a missing minimum or maximum, and an invalid minimum or maximum.
    ''' </summary>
    Public Shared MsgScaleNoMin As String
    Public Shared MsgScaleNoMax As String
    Public Shared MsgScaleMinWrong As String
    Public Shared MsgScaleMaxWrong As String
    ''' <summary>
    ''' Selection texts for features limited to the add-in's own charts: a single chart, multiple
    ''' charts, nothing selected, and a selection that mixes in other objects.
    ''' </summary>
    Public Shared MsgThisOnlyWorksWithVELBENOCharts As String
    Public Shared MsgThisOnlyWorksWithVELBENOChartsMultiple As String
    Public Shared MsgYouHaveNotSelectedChart As String
    Public Shared MsgThereAreOtherObjectsThanVELBENO As String
    ''' <summary>
    ''' Chart size and grid texts: wrong or missing width and height, missing or wrong column and
    ''' row counts, and too many charts for the grid, which the text answers by asking for more rows
    ''' or columns.
    ''' </summary>
    Public Shared MsgChartWidthWrong As String
    Public Shared MsgChartHeightWrong As String
    Public Shared MsgChartWidthNotSpecified As String
    Public Shared MsgChartHeightNotSpecified As String
    Public Shared MsgChartHowManyCols As String
    Public Shared MsgChartHowManyRows As String
    Public Shared MsgChartColumnsNumberWrong As String
    Public Shared MsgChartRowsNumberWrong As String
    Public Shared MsgChartTooManyForGrid As String
    ''' <summary>
    ''' Number-format rejection text, plus the two variance texts for a failed save and a failed
    ''' undo.
    ''' </summary>
    Public Shared MsgNumberFormatCannotUse As String
    Public Shared MsgVarianceMainCannotSave As String
    Public Shared MsgVarianceMainCannotUndo As String
    ''' <summary>
    ''' Not a display text. Reload.EN assigns it together with the message fields.
    ''' </summary>
    Public Shared General_code_name As String
    ''' <summary>
    ''' The prompt asks for English number-format conventions, the same en-US culture that Reload.EN
    ''' sets on the thread before any other assignment.
    ''' </summary>
    Public Shared NumberFormatPrompt As String
    ''' <summary>
    ''' Prompts for the size used by row and column cycling and for comment text.
    ''' </summary>
    Public Shared RowColSizeCyclePrompt As String
    Public Shared CommentPrompt As String
    ''' <summary>
    ''' Yes/no question warning that replacing named ranges may take a while with many names or
    ''' cells.
    ''' </summary>
    Public Shared MsgUnapplyNames As String
    ''' <summary>
    ''' Variance type names: absolute, relative and line.
    ''' </summary>
    Public Shared VarNameAbs As String
    Public Shared VarNameRel As String
    Public Shared VarNameLine As String
    ''' <summary>
    ''' Task-pane series names: column and bar front/back, six numbered lines, football
    ''' lower/higher/main, tornado left/right, area base/comparable and a general main series.
    ''' TPSeriesFootMainSeries and TPSeriesGeneral both get "Main series" from EN.
    ''' </summary>
    Public Shared TPSeriesColNameFront As String
    Public Shared TPSeriesColNameBack As String
    Public Shared TPSeriesBarNameFront As String
    Public Shared TPSeriesBarNameBack As String
    Public Shared TPSeriesLineName1 As String
    Public Shared TPSeriesLineName2 As String
    Public Shared TPSeriesLineName3 As String
    Public Shared TPSeriesLineName4 As String
    Public Shared TPSeriesLineName5 As String
    Public Shared TPSeriesLineName6 As String
    Public Shared TPSeriesFootNameFront As String
    Public Shared TPSeriesFootNameBack As String
    Public Shared TPSeriesFootMainSeries As String
    ''' <summary>
    ''' The stack suffixes begin with a space so they can be appended to a series name. "Front
    ''' columns" &amp; " (bottom)" gives "Front columns (bottom)".
    ''' </summary>
    Public Shared TPSeriesStackNameBot As String
    Public Shared TPSeriesStackNameTop As String
    Public Shared TPSeriesTorNameFront As String
    Public Shared TPSeriesTorNameBack As String
    Public Shared TPSeriesAreaInputNameFront As String
    Public Shared TPSeriesAreaInputNameBack As String
    Public Shared TPSeriesGeneral As String
    ''' <summary>
    ''' Nine label-selection options, from all to none. TPLabelsName1 and TPLabelsAll both receive
    ''' "All" from EN but are separate fields.
    ''' </summary>
    Public Shared TPLabelsName1 As String
    Public Shared TPLabelsName2 As String
    Public Shared TPLabelsName3 As String
    Public Shared TPLabelsName4 As String
    Public Shared TPLabelsName5 As String
    Public Shared TPLabelsName6 As String
    Public Shared TPLabelsName7 As String
    Public Shared TPLabelsName8 As String
    Public Shared TPLabelsName9 As String
    Public Shared TPLabelsAll As String
    ''' <summary>
    ''' Unit names for difference-marker label formats: clean, thousands, millions, billions,
    ''' percent, percentage points and basis points.
    ''' </summary>
    Public Shared TPVLEditFormatClean As String
    Public Shared TPVLEditFormatThousand As String
    Public Shared TPVLEditFormatMillion As String
    Public Shared TPVLEditFormatBillion As String
    Public Shared TPVLEditFormatPercent As String
    Public Shared TPVLEditFormatPP As String
    Public Shared TPVLEditFormatBPS As String
    ''' <summary>
    ''' Yes/no question warning that new links not yet saved will break on close, and asking to save
    ''' now.
    ''' </summary>
    Public Shared MsgPowerPointLinksDirty As String
    ''' <summary>
    ''' Running-state texts: Excel source files not open, and PowerPoint not running.
    ''' </summary>
    Public Shared MsgExcelNotRunning As String
    Public Shared MsgPowerPointNotRunning As String
    ''' <summary>
    ''' Preconditions for export: the workbook is saved, the workbook is not read-only, the
    ''' presentation is not read-only, and a single chart or range is selected.
    ''' </summary>
    Public Shared MsgPowerPointWorkbookUnsaved As String
    Public Shared MsgPowerPointWorkbookReadOnly As String
    Public Shared MsgPowerPointPresentationReadOnly As String
    Public Shared MsgPowerPointWrongSelection As String
    ''' <summary>
    ''' Export success and error texts. The error lists what to check: presentation open, active and
    ''' not locked, with at least one slide.
    ''' </summary>
    Public Shared MsgPowerPointExportSuccessful As String
    Public Shared MsgPowerPointExportError As String
    ''' <summary>
    ''' Link removal texts: a yes/no question stating the action cannot be undone, then success and
    ''' error texts.
    ''' </summary>
    Public Shared MsgPowerPointLinkRemoveQuestion As String
    Public Shared MsgPowerPointLinkRemoveSuccess As String
    Public Shared MsgPowerPointLinkRemoveError As String
    ''' <summary>
    ''' Refresh texts separate full success, partial failure, a source mismatch, manual-refresh
    ''' variants that point to a refresh manager, and a fatal error.
    ''' </summary>
    Public Shared MsgPowerPointRefreshSuccessful As String
    Public Shared MsgPowerPointManualRefreshInfo As String
    Public Shared MsgPowerPointManualRefreshError As String
    Public Shared MsgPowerPointRefreshInfo As String
    Public Shared MsgPowerPointRefreshError As String
    Public Shared MsgPowerPointRefreshErrorFatal As String
    ''' <summary>
    ''' Connection-state texts: an object without a source, Excel not launchable, no linked shapes,
    ''' connections removed, and single or multiple cases with no connection. The launch text ends
    ''' with a colon and no space, so a path appended after it needs its own separator.
    ''' </summary>
    Public Shared MsgPowerPointNotCreatedWith As String
    Public Shared MsgPowerPointCouldNotLaunchExcel As String
    Public Shared MsgPowerPointNoShapes As String
    Public Shared MsgPowerPointConnectionRemoved As String
    Public Shared MsgPowerPointNoConnection As String
    Public Shared MsgPowerPointNoConnections As String
    ''' <summary>
    ''' Selection texts for refresh and delete with nothing chosen, and for the case that needs
    ''' exactly one image.
    ''' </summary>
    Public Shared MsgPowerPointRefreshNoSelection As String
    Public Shared MsgPowerPointDeleteLinksNoSelection As String
    Public Shared MsgPowerPointSelectOnlyOneImage As String
    ''' <summary>
    ''' Ends with Environment.NewLine and the label "Location of files:". Locations appended after
    ''' it follow the colon directly, so any line break before them has to come from the caller.
    ''' </summary>
    Public Shared MsgPowerPointExcelDoesNotExist As String
    Public Shared MsgPowerPointExcelLaunchSuccess As String
    ''' <summary>
    ''' Three-way question whose text maps Yes to opening files, No to opening the folders and
    ''' Cancel to doing nothing. It needs a Yes/No/Cancel dialog read with that mapping.
    ''' </summary>
    Public Shared MsgPowerPointOpenFolderOrFile As String
    ''' <summary>
    ''' Source-change and replacement-link texts: success, nothing selected, and an update error.
    ''' </summary>
    Public Shared MsgPowerPointSourceChangedSuccessfully As String
    Public Shared MsgPowerPointSourceChangeNotSelected As String
    Public Shared MsgPowerPointNoReplacementLinkSelected As String
    Public Shared MsgPowerPointReplacementLinkUpdated As String
    Public Shared MsgPowerPointReplacementLinkUpdateError As String
    ''' <summary>
    ''' Diagnosis texts, one per failure in resolving a link: no match in open files, range deleted,
    ''' range missing, chart identifier missing, chart sheet deleted, and chart object missing.
    ''' </summary>
    Public Shared MsgPowerPointTagGeneralError As String
    Public Shared MsgPowerPointTagMessageRangeBroken As String
    Public Shared MsgPowerPointTagMessageRangeMissing As String
    Public Shared MsgPowerPointTagMessageChartRangeMissing As String
    Public Shared MsgPowerPointTagMessageChartSheetBroken As String
    Public Shared MsgPowerPointTagMessageChartMissing As String
    ''' <summary>
    ''' Composite format string for String.Format with three slots: a count, the old source and the
    ''' new source. With 3, "A.xlsx" and "B.xlsx" it reads "We found 3 other links pointing to:",
    ''' then 'A.xlsx' on its own line, a blank line, and the question naming 'B.xlsx'. Literal
    ''' braces added in a future edit have to be doubled, or String.Format throws a FormatException.
    ''' </summary>
    Public Shared MsgPowerPointBulkUpdatePrompt As String
    ''' <summary>
    ''' General link-update problem text that asks the user to check the results and refresh if
    ''' needed.
    ''' </summary>
    Public Shared MsgPowerPointLinkError As String
    ''' <summary>
    ''' Outlook state texts: Outlook not running, its add-in not registered, and its add-in not
    ''' enabled.
    ''' </summary>
    Public Shared MsgMailOutlookNotRunning As String
    Public Shared MsgMailOutlookNotRegistered As String
    Public Shared MsgMailOutlookNotEnabled As String
    ''' <summary>
    ''' Selection-shape texts for mailing: multiple ranges, multiple rows and columns, and manual
    ''' entry of a mail or name across several rows.
    ''' </summary>
    Public Shared MsgMailOutlookMultipleRanges As String
    Public Shared MsgMailOutlookMultipleCells As String
    ''' <summary>
    ''' Two yes/no questions about invalid addresses: plural for a range, singular for one typed
    ''' address.
    ''' </summary>
    Public Shared MsgMailOutlookWrongMails As String
    Public Shared MsgMailOutlookWrongMail As String
    Public Shared MsgMailOutlookMailMultipleRows As String
    Public Shared MsgMailOutlookNameMultipleRows As String
    ''' <summary>
    ''' Texts asking the user to select the mail first, to type a file name, and to choose between
    ''' together and separately, plus a yes/no question for an empty recipient list.
    ''' </summary>
    Public Shared MsgMailOutlookNameMailSelect As String
    Public Shared MsgMailOutlookFileName As String
    Public Shared MsgMailOutlookMailTogetherSeparately As String
    Public Shared MsgMailOutlookRecipientListEmpty As String
    ''' <summary>
    ''' Input-box prompts, each ending in a colon: data with addresses, header, footer, ranges of
    ''' e-mails or names, and a typed e-mail or name.
    ''' </summary>
    Public Shared MsgMailOutlookAddRangeMail As String
    Public Shared MsgMailOutlookAddRangeHeader As String
    Public Shared MsgMailOutlookAddRangeFooter As String
    Public Shared MsgMailInputSelectRangeWithEmails As String
    Public Shared MsgMailInputSelectRangeWithNames As String
    Public Shared MsgMailInputTypeTheEmail As String
    Public Shared MsgMailInputTypeTheName As String
    ''' <summary>
    ''' Note texts: the single-cell requirement, plus yes/no questions for formatting all notes and
    ''' for deleting all or only empty comments on the selected or active sheets.
    ''' </summary>
    Public Shared MsgNotesAddInput As String
    Public Shared MsgNotesFormatInput As String
    Public Shared MsgNotesDelete As String
    Public Shared MsgNotesDeleteEmpty As String
    Public Shared MsgNotesDeleteEmptyActive As String
    ''' <summary>
    ''' The counter suffixes start with a space so a number can be put in front. 5 &amp;
    ''' MsgNotesDeleteCounter gives "5 comments have been deleted".
    ''' </summary>
    Public Shared MsgNotesDeleteCounter As String
    Public Shared MsgNotesDeleteEmptyCounter As String
    Public Shared MsgNotesDeleteInfo As String
    ''' <summary>
    ''' Count prompts for comments, comment numbers and markings. The matching TooLarge texts state
    ''' a limit of 10 in their wording.
    ''' </summary>
    Public Shared MsgInputComment As String
    Public Shared MsgInputCommentNumber As String
    Public Shared MsgInputCommentMarking As String
    Public Shared MsgInputCommentTooLarge As String
    Public Shared MsgInputCommentNumberTooLarge As String
    Public Shared MsgInputCommentMarkingTooLarge As String
    ''' <summary>
    ''' Sample text for a newly created comment.
    ''' </summary>
    Public Shared MsgCommentText As String
    ''' <summary>
    ''' Confirmation that the support address has been copied to the clipboard.
    ''' </summary>
    Public Shared MsgCopyToClipboard As String
    ''' <summary>
    ''' Rejects a pivot table as destination. MsgChartCreationError and MsgVLCreationError are the
    ''' general failure texts for chart and marker creation.
    ''' </summary>
    Public Shared MsgPivotInRngDest As String
    Public Shared MsgChartCreationError As String
    Public Shared MsgVLCreationError As String
    ''' <summary>
    ''' Shortcut validation: at least one of CTRL, SHIFT or ALT must be used, both in general and
    ''' per shortcut. MsgShortcutsDuplicateSave introduces a list of duplicates and
    ''' MsgShortcutsDuplicateSaveEnd closes it with a yes/no question.
    ''' </summary>
    Public Shared MsgShortcutsAtLeastOneButton As String
    Public Shared MsgShortcutsNoButtonInListView As String
    Public Shared MsgShortcutsDuplicateSave As String
    Public Shared MsgShortcutsDuplicateSaveEnd As String
    ''' <summary>
    ''' File-analysis texts: file not found, not a valid Office file, then nine numbered issue
    ''' texts, each describing one finding in a full sentence.
    ''' </summary>
    Public Shared MsgBLOBFileNotFound As String
    Public Shared MsgBLOBFileNotValid As String
    Public Shared MsgBLOBissue1 As String
    Public Shared MsgBLOBissue2 As String
    Public Shared MsgBLOBissue3 As String
    Public Shared MsgBLOBissue4 As String
    Public Shared MsgBLOBissue5 As String
    Public Shared MsgBLOBissue6 As String
    Public Shared MsgBLOBissue7 As String
    Public Shared MsgBLOBissue8 As String
    Public Shared MsgBLOBissue9 As String
    ''' <summary>
    ''' Structural findings. MacroEnabledParts, differentTypeOfFile, MainContentNotFound and
    ''' ErrorAnalyzingFile end with ": " so a detail can follow. FileNotMatchExpectedFormat ends
    ''' with an open parenthesis, so whatever follows has to supply the closing one.
    ''' </summary>
    Public Shared MsgBLOBMissingManifest As String
    Public Shared MsgBLOBcontainsMacroEnabledParts As String
    Public Shared MsgBLOBdifferentTypeOfFile As String
    Public Shared MsgBLOBMainContentNotFound As String
    Public Shared MsgBLOBFileNotMatchExpectedFormat As String
    Public Shared MsgBLOBErrorAnalyzingFile As String
    ''' <summary>
    ''' MessageFirst heads a list of findings and MessageLast closes it with a yes/no question about
    ''' opening the file anyway.
    ''' </summary>
    Public Shared MsgBLOBMessageFirst As String
    Public Shared MsgBLOBMessageLast As String
    ''' <summary>
    ''' Texts for an invalid format and for a general loading failure of a library item.
    ''' </summary>
    Public Shared MsgBLOBFileInvalidFormat As String
    Public Shared MsgBLOBGeneralError As String
    ''' <summary>
    ''' Rejects bulk formatting when stacked charts are in the selection.
    ''' </summary>
    Public Shared MsgMultipleStackedChartsNotAllowed As String
    ''' <summary>
    ''' Window titles for the chart creator forms, in horizontal/vertical pairs for variance,
    ''' waterfall and football charts, plus two area variants.
    ''' </summary>
    Public Shared UserformNameVarianceHorAbs As String
    Public Shared UserformNameVarianceHorRel As String
    Public Shared UserformNameVarianceVerAbs As String
    Public Shared UserformNameVarianceVerRel As String
    Public Shared UserformNameWaterfallHor As String
    Public Shared UserformNameWaterfallVer As String
    Public Shared UserformNameVarianceWaterfallHor As String
    Public Shared UserformNameVarianceWaterfallVer As String
    Public Shared UserformNameVarianceAreaZero As String
    Public Shared UserformNameVarianceArea As String
    Public Shared UserformNameFootballHor As String
    Public Shared UserformNameFootballVer As String
    ''' <summary>
    ''' ShortcutText ends with ": " so a key combination can follow it. ShortcutDisabledText is the
    ''' complete text for a shortcut that is turned off.
    ''' </summary>
    Public Shared ShortcutText As String
    Public Shared ShortcutDisabledText As String
    ''' <summary>
    ''' Labels for the four special buttons. ButtonTipSpecial1 to 4 hold their tooltips in the same
    ''' order: active style, settings, license, auto scaling.
    ''' </summary>
    Public Shared ShortcutTextActiveStyle As String
    Public Shared ShortcutTextSettings As String
    Public Shared ShortcutTextLicense As String
    Public Shared ShortcutTextAutoScale As String
    ''' <summary>
    ''' ShortcutCategory, ShortcutName and ButtonTip each run from 1 to 182 and are aligned by
    ''' index. In EN, ShortcutName114 "Add column chart", ButtonTip114 "Creates a columns chart" and
    ''' ShortcutCategory114 "Charts - timeline" describe one command. EN places 178 and 179 among
    ''' the timeline entries, 180 and 181 among the structure entries, and 182 among the PowerPoint
    ''' exports, so index order is not category order. A new command takes the next free index in
    ''' all three families.
    ''' </summary>
    Public Shared ShortcutCategory1 As String
    Public Shared ShortcutCategory2 As String
    Public Shared ShortcutCategory3 As String
    Public Shared ShortcutCategory4 As String
    Public Shared ShortcutCategory5 As String
    Public Shared ShortcutCategory6 As String
    Public Shared ShortcutCategory7 As String
    Public Shared ShortcutCategory8 As String
    Public Shared ShortcutCategory9 As String
    Public Shared ShortcutCategory10 As String
    Public Shared ShortcutCategory11 As String
    Public Shared ShortcutCategory12 As String
    Public Shared ShortcutCategory13 As String
    Public Shared ShortcutCategory14 As String
    Public Shared ShortcutCategory15 As String
    Public Shared ShortcutCategory16 As String
    Public Shared ShortcutCategory17 As String
    Public Shared ShortcutCategory18 As String
    Public Shared ShortcutCategory19 As String
    Public Shared ShortcutCategory20 As String
    Public Shared ShortcutCategory21 As String
    Public Shared ShortcutCategory22 As String
    Public Shared ShortcutCategory23 As String
    Public Shared ShortcutCategory24 As String
    Public Shared ShortcutCategory25 As String
    Public Shared ShortcutCategory26 As String
    Public Shared ShortcutCategory27 As String
    Public Shared ShortcutCategory28 As String
    Public Shared ShortcutCategory29 As String
    Public Shared ShortcutCategory30 As String
    Public Shared ShortcutCategory31 As String
    Public Shared ShortcutCategory32 As String
    Public Shared ShortcutCategory33 As String
    Public Shared ShortcutCategory34 As String
    Public Shared ShortcutCategory35 As String
    Public Shared ShortcutCategory36 As String
    Public Shared ShortcutCategory37 As String
    Public Shared ShortcutCategory38 As String
    Public Shared ShortcutCategory39 As String
    Public Shared ShortcutCategory40 As String
    Public Shared ShortcutCategory41 As String
    Public Shared ShortcutCategory42 As String
    Public Shared ShortcutCategory43 As String
    Public Shared ShortcutCategory44 As String
    Public Shared ShortcutCategory45 As String
    Public Shared ShortcutCategory46 As String
    Public Shared ShortcutCategory47 As String
    Public Shared ShortcutCategory48 As String
    Public Shared ShortcutCategory49 As String
    Public Shared ShortcutCategory50 As String
    Public Shared ShortcutCategory51 As String
    Public Shared ShortcutCategory52 As String
    Public Shared ShortcutCategory53 As String
    Public Shared ShortcutCategory54 As String
    Public Shared ShortcutCategory55 As String
    Public Shared ShortcutCategory56 As String
    Public Shared ShortcutCategory57 As String
    Public Shared ShortcutCategory58 As String
    Public Shared ShortcutCategory59 As String
    Public Shared ShortcutCategory60 As String
    Public Shared ShortcutCategory61 As String
    Public Shared ShortcutCategory62 As String
    Public Shared ShortcutCategory63 As String
    Public Shared ShortcutCategory64 As String
    Public Shared ShortcutCategory65 As String
    Public Shared ShortcutCategory66 As String
    Public Shared ShortcutCategory67 As String
    Public Shared ShortcutCategory68 As String
    Public Shared ShortcutCategory69 As String
    Public Shared ShortcutCategory70 As String
    Public Shared ShortcutCategory71 As String
    Public Shared ShortcutCategory72 As String
    Public Shared ShortcutCategory73 As String
    Public Shared ShortcutCategory74 As String
    Public Shared ShortcutCategory75 As String
    Public Shared ShortcutCategory76 As String
    Public Shared ShortcutCategory77 As String
    Public Shared ShortcutCategory78 As String
    Public Shared ShortcutCategory79 As String
    Public Shared ShortcutCategory80 As String
    Public Shared ShortcutCategory81 As String
    Public Shared ShortcutCategory82 As String
    Public Shared ShortcutCategory83 As String
    Public Shared ShortcutCategory84 As String
    Public Shared ShortcutCategory85 As String
    Public Shared ShortcutCategory86 As String
    Public Shared ShortcutCategory87 As String
    Public Shared ShortcutCategory88 As String
    Public Shared ShortcutCategory89 As String
    Public Shared ShortcutCategory90 As String
    Public Shared ShortcutCategory91 As String
    Public Shared ShortcutCategory92 As String
    Public Shared ShortcutCategory93 As String
    Public Shared ShortcutCategory94 As String
    Public Shared ShortcutCategory95 As String
    Public Shared ShortcutCategory96 As String
    Public Shared ShortcutCategory97 As String
    Public Shared ShortcutCategory98 As String
    Public Shared ShortcutCategory99 As String
    Public Shared ShortcutCategory100 As String
    Public Shared ShortcutCategory101 As String
    Public Shared ShortcutCategory102 As String
    Public Shared ShortcutCategory103 As String
    Public Shared ShortcutCategory104 As String
    Public Shared ShortcutCategory105 As String
    Public Shared ShortcutCategory106 As String
    Public Shared ShortcutCategory107 As String
    Public Shared ShortcutCategory108 As String
    Public Shared ShortcutCategory109 As String
    Public Shared ShortcutCategory110 As String
    Public Shared ShortcutCategory111 As String
    Public Shared ShortcutCategory112 As String
    Public Shared ShortcutCategory113 As String
    Public Shared ShortcutCategory114 As String
    Public Shared ShortcutCategory115 As String
    Public Shared ShortcutCategory116 As String
    Public Shared ShortcutCategory117 As String
    Public Shared ShortcutCategory118 As String
    Public Shared ShortcutCategory119 As String
    Public Shared ShortcutCategory120 As String
    Public Shared ShortcutCategory121 As String
    Public Shared ShortcutCategory122 As String
    Public Shared ShortcutCategory123 As String
    Public Shared ShortcutCategory124 As String
    Public Shared ShortcutCategory125 As String
    Public Shared ShortcutCategory126 As String
    Public Shared ShortcutCategory127 As String
    Public Shared ShortcutCategory128 As String
    Public Shared ShortcutCategory129 As String
    Public Shared ShortcutCategory130 As String
    Public Shared ShortcutCategory131 As String
    Public Shared ShortcutCategory132 As String
    Public Shared ShortcutCategory133 As String
    Public Shared ShortcutCategory134 As String
    Public Shared ShortcutCategory135 As String
    Public Shared ShortcutCategory136 As String
    Public Shared ShortcutCategory137 As String
    Public Shared ShortcutCategory138 As String
    Public Shared ShortcutCategory139 As String
    Public Shared ShortcutCategory140 As String
    Public Shared ShortcutCategory141 As String
    Public Shared ShortcutCategory142 As String
    Public Shared ShortcutCategory143 As String
    Public Shared ShortcutCategory144 As String
    Public Shared ShortcutCategory145 As String
    Public Shared ShortcutCategory146 As String
    Public Shared ShortcutCategory147 As String
    Public Shared ShortcutCategory148 As String
    Public Shared ShortcutCategory149 As String
    Public Shared ShortcutCategory150 As String
    Public Shared ShortcutCategory151 As String
    Public Shared ShortcutCategory152 As String
    Public Shared ShortcutCategory153 As String
    Public Shared ShortcutCategory154 As String
    Public Shared ShortcutCategory155 As String
    Public Shared ShortcutCategory156 As String
    Public Shared ShortcutCategory157 As String
    Public Shared ShortcutCategory158 As String
    Public Shared ShortcutCategory159 As String
    Public Shared ShortcutCategory160 As String
    Public Shared ShortcutCategory161 As String
    Public Shared ShortcutCategory162 As String
    Public Shared ShortcutCategory163 As String
    Public Shared ShortcutCategory164 As String
    Public Shared ShortcutCategory165 As String
    Public Shared ShortcutCategory166 As String
    Public Shared ShortcutCategory167 As String
    Public Shared ShortcutCategory168 As String
    Public Shared ShortcutCategory169 As String
    Public Shared ShortcutCategory170 As String
    Public Shared ShortcutCategory171 As String
    Public Shared ShortcutCategory172 As String
    Public Shared ShortcutCategory173 As String
    Public Shared ShortcutCategory174 As String
    Public Shared ShortcutCategory175 As String
    Public Shared ShortcutCategory176 As String
    Public Shared ShortcutCategory177 As String
    Public Shared ShortcutCategory178 As String
    Public Shared ShortcutCategory179 As String
    Public Shared ShortcutCategory180 As String
    Public Shared ShortcutCategory181 As String
    Public Shared ShortcutCategory182 As String
    ''' <summary>
    ''' Display names for the same 182 commands, indexed like ShortcutCategory and ButtonTip. EN
    ''' gives each a short imperative label.
    ''' </summary>
    Public Shared ShortcutName1 As String
    Public Shared ShortcutName2 As String
    Public Shared ShortcutName3 As String
    Public Shared ShortcutName4 As String
    Public Shared ShortcutName5 As String
    Public Shared ShortcutName6 As String
    Public Shared ShortcutName7 As String
    Public Shared ShortcutName8 As String
    Public Shared ShortcutName9 As String
    Public Shared ShortcutName10 As String
    Public Shared ShortcutName11 As String
    Public Shared ShortcutName12 As String
    Public Shared ShortcutName13 As String
    Public Shared ShortcutName14 As String
    Public Shared ShortcutName15 As String
    Public Shared ShortcutName16 As String
    Public Shared ShortcutName17 As String
    Public Shared ShortcutName18 As String
    Public Shared ShortcutName19 As String
    Public Shared ShortcutName20 As String
    Public Shared ShortcutName21 As String
    Public Shared ShortcutName22 As String
    Public Shared ShortcutName23 As String
    Public Shared ShortcutName24 As String
    Public Shared ShortcutName25 As String
    Public Shared ShortcutName26 As String
    Public Shared ShortcutName27 As String
    Public Shared ShortcutName28 As String
    Public Shared ShortcutName29 As String
    Public Shared ShortcutName30 As String
    Public Shared ShortcutName31 As String
    Public Shared ShortcutName32 As String
    Public Shared ShortcutName33 As String
    Public Shared ShortcutName34 As String
    Public Shared ShortcutName35 As String
    Public Shared ShortcutName36 As String
    Public Shared ShortcutName37 As String
    Public Shared ShortcutName38 As String
    Public Shared ShortcutName39 As String
    Public Shared ShortcutName40 As String
    Public Shared ShortcutName41 As String
    Public Shared ShortcutName42 As String
    Public Shared ShortcutName43 As String
    Public Shared ShortcutName44 As String
    Public Shared ShortcutName45 As String
    Public Shared ShortcutName46 As String
    Public Shared ShortcutName47 As String
    Public Shared ShortcutName48 As String
    Public Shared ShortcutName49 As String
    Public Shared ShortcutName50 As String
    Public Shared ShortcutName51 As String
    Public Shared ShortcutName52 As String
    Public Shared ShortcutName53 As String
    Public Shared ShortcutName54 As String
    Public Shared ShortcutName55 As String
    Public Shared ShortcutName56 As String
    Public Shared ShortcutName57 As String
    Public Shared ShortcutName58 As String
    Public Shared ShortcutName59 As String
    Public Shared ShortcutName60 As String
    Public Shared ShortcutName61 As String
    Public Shared ShortcutName62 As String
    Public Shared ShortcutName63 As String
    Public Shared ShortcutName64 As String
    Public Shared ShortcutName65 As String
    Public Shared ShortcutName66 As String
    Public Shared ShortcutName67 As String
    Public Shared ShortcutName68 As String
    Public Shared ShortcutName69 As String
    Public Shared ShortcutName70 As String
    Public Shared ShortcutName71 As String
    Public Shared ShortcutName72 As String
    Public Shared ShortcutName73 As String
    Public Shared ShortcutName74 As String
    Public Shared ShortcutName75 As String
    Public Shared ShortcutName76 As String
    Public Shared ShortcutName77 As String
    Public Shared ShortcutName78 As String
    Public Shared ShortcutName79 As String
    Public Shared ShortcutName80 As String
    Public Shared ShortcutName81 As String
    Public Shared ShortcutName82 As String
    Public Shared ShortcutName83 As String
    Public Shared ShortcutName84 As String
    Public Shared ShortcutName85 As String
    Public Shared ShortcutName86 As String
    Public Shared ShortcutName87 As String
    Public Shared ShortcutName88 As String
    Public Shared ShortcutName89 As String
    Public Shared ShortcutName90 As String
    Public Shared ShortcutName91 As String
    Public Shared ShortcutName92 As String
    Public Shared ShortcutName93 As String
    Public Shared ShortcutName94 As String
    Public Shared ShortcutName95 As String
    Public Shared ShortcutName96 As String
    Public Shared ShortcutName97 As String
    Public Shared ShortcutName98 As String
    Public Shared ShortcutName99 As String
    Public Shared ShortcutName100 As String
    Public Shared ShortcutName101 As String
    Public Shared ShortcutName102 As String
    Public Shared ShortcutName103 As String
    Public Shared ShortcutName104 As String
    Public Shared ShortcutName105 As String
    Public Shared ShortcutName106 As String
    Public Shared ShortcutName107 As String
    Public Shared ShortcutName108 As String
    Public Shared ShortcutName109 As String
    Public Shared ShortcutName110 As String
    Public Shared ShortcutName111 As String
    Public Shared ShortcutName112 As String
    Public Shared ShortcutName113 As String
    Public Shared ShortcutName114 As String
    Public Shared ShortcutName115 As String
    Public Shared ShortcutName116 As String
    Public Shared ShortcutName117 As String
    Public Shared ShortcutName118 As String
    Public Shared ShortcutName119 As String
    Public Shared ShortcutName120 As String
    Public Shared ShortcutName121 As String
    Public Shared ShortcutName122 As String
    Public Shared ShortcutName123 As String
    Public Shared ShortcutName124 As String
    Public Shared ShortcutName125 As String
    Public Shared ShortcutName126 As String
    Public Shared ShortcutName127 As String
    Public Shared ShortcutName128 As String
    Public Shared ShortcutName129 As String
    Public Shared ShortcutName130 As String
    Public Shared ShortcutName131 As String
    Public Shared ShortcutName132 As String
    Public Shared ShortcutName133 As String
    Public Shared ShortcutName134 As String
    Public Shared ShortcutName135 As String
    Public Shared ShortcutName136 As String
    Public Shared ShortcutName137 As String
    Public Shared ShortcutName138 As String
    Public Shared ShortcutName139 As String
    Public Shared ShortcutName140 As String
    Public Shared ShortcutName141 As String
    Public Shared ShortcutName142 As String
    Public Shared ShortcutName143 As String
    Public Shared ShortcutName144 As String
    Public Shared ShortcutName145 As String
    Public Shared ShortcutName146 As String
    Public Shared ShortcutName147 As String
    Public Shared ShortcutName148 As String
    Public Shared ShortcutName149 As String
    Public Shared ShortcutName150 As String
    Public Shared ShortcutName151 As String
    Public Shared ShortcutName152 As String
    Public Shared ShortcutName153 As String
    Public Shared ShortcutName154 As String
    Public Shared ShortcutName155 As String
    Public Shared ShortcutName156 As String
    Public Shared ShortcutName157 As String
    Public Shared ShortcutName158 As String
    Public Shared ShortcutName159 As String
    Public Shared ShortcutName160 As String
    Public Shared ShortcutName161 As String
    Public Shared ShortcutName162 As String
    Public Shared ShortcutName163 As String
    Public Shared ShortcutName164 As String
    Public Shared ShortcutName165 As String
    Public Shared ShortcutName166 As String
    Public Shared ShortcutName167 As String
    Public Shared ShortcutName168 As String
    Public Shared ShortcutName169 As String
    Public Shared ShortcutName170 As String
    Public Shared ShortcutName171 As String
    Public Shared ShortcutName172 As String
    Public Shared ShortcutName173 As String
    Public Shared ShortcutName174 As String
    Public Shared ShortcutName175 As String
    Public Shared ShortcutName176 As String
    Public Shared ShortcutName177 As String
    Public Shared ShortcutName178 As String
    Public Shared ShortcutName179 As String
    Public Shared ShortcutName180 As String
    Public Shared ShortcutName181 As String
    Public Shared ShortcutName182 As String
    ''' <summary>
    ''' Tooltips for the same 182 commands, indexed like ShortcutName. EN phrases each as a
    ''' third-person sentence such as "Selects..." or "Creates...".
    ''' </summary>
    Public Shared ButtonTip1 As String
    Public Shared ButtonTip2 As String
    Public Shared ButtonTip3 As String
    Public Shared ButtonTip4 As String
    Public Shared ButtonTip5 As String
    Public Shared ButtonTip6 As String
    Public Shared ButtonTip7 As String
    Public Shared ButtonTip8 As String
    Public Shared ButtonTip9 As String
    Public Shared ButtonTip10 As String
    Public Shared ButtonTip11 As String
    Public Shared ButtonTip12 As String
    Public Shared ButtonTip13 As String
    Public Shared ButtonTip14 As String
    Public Shared ButtonTip15 As String
    Public Shared ButtonTip16 As String
    Public Shared ButtonTip17 As String
    Public Shared ButtonTip18 As String
    Public Shared ButtonTip19 As String
    Public Shared ButtonTip20 As String
    Public Shared ButtonTip21 As String
    Public Shared ButtonTip22 As String
    Public Shared ButtonTip23 As String
    Public Shared ButtonTip24 As String
    Public Shared ButtonTip25 As String
    Public Shared ButtonTip26 As String
    Public Shared ButtonTip27 As String
    Public Shared ButtonTip28 As String
    Public Shared ButtonTip29 As String
    Public Shared ButtonTip30 As String
    Public Shared ButtonTip31 As String
    Public Shared ButtonTip32 As String
    Public Shared ButtonTip33 As String
    Public Shared ButtonTip34 As String
    Public Shared ButtonTip35 As String
    Public Shared ButtonTip36 As String
    Public Shared ButtonTip37 As String
    Public Shared ButtonTip38 As String
    Public Shared ButtonTip39 As String
    Public Shared ButtonTip40 As String
    Public Shared ButtonTip41 As String
    Public Shared ButtonTip42 As String
    Public Shared ButtonTip43 As String
    Public Shared ButtonTip44 As String
    Public Shared ButtonTip45 As String
    Public Shared ButtonTip46 As String
    Public Shared ButtonTip47 As String
    Public Shared ButtonTip48 As String
    Public Shared ButtonTip49 As String
    Public Shared ButtonTip50 As String
    Public Shared ButtonTip51 As String
    Public Shared ButtonTip52 As String
    Public Shared ButtonTip53 As String
    Public Shared ButtonTip54 As String
    Public Shared ButtonTip55 As String
    Public Shared ButtonTip56 As String
    Public Shared ButtonTip57 As String
    Public Shared ButtonTip58 As String
    Public Shared ButtonTip59 As String
    Public Shared ButtonTip60 As String
    Public Shared ButtonTip61 As String
    Public Shared ButtonTip62 As String
    Public Shared ButtonTip63 As String
    Public Shared ButtonTip64 As String
    Public Shared ButtonTip65 As String
    Public Shared ButtonTip66 As String
    Public Shared ButtonTip67 As String
    Public Shared ButtonTip68 As String
    Public Shared ButtonTip69 As String
    Public Shared ButtonTip70 As String
    Public Shared ButtonTip71 As String
    Public Shared ButtonTip72 As String
    Public Shared ButtonTip73 As String
    Public Shared ButtonTip74 As String
    Public Shared ButtonTip75 As String
    Public Shared ButtonTip76 As String
    Public Shared ButtonTip77 As String
    Public Shared ButtonTip78 As String
    Public Shared ButtonTip79 As String
    Public Shared ButtonTip80 As String
    Public Shared ButtonTip81 As String
    Public Shared ButtonTip82 As String
    Public Shared ButtonTip83 As String
    Public Shared ButtonTip84 As String
    Public Shared ButtonTip85 As String
    Public Shared ButtonTip86 As String
    Public Shared ButtonTip87 As String
    Public Shared ButtonTip88 As String
    Public Shared ButtonTip89 As String
    Public Shared ButtonTip90 As String
    Public Shared ButtonTip91 As String
    Public Shared ButtonTip92 As String
    Public Shared ButtonTip93 As String
    Public Shared ButtonTip94 As String
    Public Shared ButtonTip95 As String
    Public Shared ButtonTip96 As String
    Public Shared ButtonTip97 As String
    Public Shared ButtonTip98 As String
    Public Shared ButtonTip99 As String
    Public Shared ButtonTip100 As String
    Public Shared ButtonTip101 As String
    Public Shared ButtonTip102 As String
    Public Shared ButtonTip103 As String
    Public Shared ButtonTip104 As String
    Public Shared ButtonTip105 As String
    Public Shared ButtonTip106 As String
    Public Shared ButtonTip107 As String
    Public Shared ButtonTip108 As String
    Public Shared ButtonTip109 As String
    Public Shared ButtonTip110 As String
    Public Shared ButtonTip111 As String
    Public Shared ButtonTip112 As String
    Public Shared ButtonTip113 As String
    Public Shared ButtonTip114 As String
    Public Shared ButtonTip115 As String
    Public Shared ButtonTip116 As String
    Public Shared ButtonTip117 As String
    Public Shared ButtonTip118 As String
    Public Shared ButtonTip119 As String
    Public Shared ButtonTip120 As String
    Public Shared ButtonTip121 As String
    Public Shared ButtonTip122 As String
    Public Shared ButtonTip123 As String
    Public Shared ButtonTip124 As String
    Public Shared ButtonTip125 As String
    Public Shared ButtonTip126 As String
    Public Shared ButtonTip127 As String
    Public Shared ButtonTip128 As String
    Public Shared ButtonTip129 As String
    Public Shared ButtonTip130 As String
    Public Shared ButtonTip131 As String
    Public Shared ButtonTip132 As String
    Public Shared ButtonTip133 As String
    Public Shared ButtonTip134 As String
    Public Shared ButtonTip135 As String
    Public Shared ButtonTip136 As String
    Public Shared ButtonTip137 As String
    Public Shared ButtonTip138 As String
    Public Shared ButtonTip139 As String
    Public Shared ButtonTip140 As String
    Public Shared ButtonTip141 As String
    Public Shared ButtonTip142 As String
    Public Shared ButtonTip143 As String
    Public Shared ButtonTip144 As String
    Public Shared ButtonTip145 As String
    Public Shared ButtonTip146 As String
    Public Shared ButtonTip147 As String
    Public Shared ButtonTip148 As String
    Public Shared ButtonTip149 As String
    Public Shared ButtonTip150 As String
    Public Shared ButtonTip151 As String
    Public Shared ButtonTip152 As String
    Public Shared ButtonTip153 As String
    Public Shared ButtonTip154 As String
    Public Shared ButtonTip155 As String
    Public Shared ButtonTip156 As String
    Public Shared ButtonTip157 As String
    Public Shared ButtonTip158 As String
    Public Shared ButtonTip159 As String
    Public Shared ButtonTip160 As String
    Public Shared ButtonTip161 As String
    Public Shared ButtonTip162 As String
    Public Shared ButtonTip163 As String
    Public Shared ButtonTip164 As String
    Public Shared ButtonTip165 As String
    Public Shared ButtonTip166 As String
    Public Shared ButtonTip167 As String
    Public Shared ButtonTip168 As String
    Public Shared ButtonTip169 As String
    Public Shared ButtonTip170 As String
    Public Shared ButtonTip171 As String
    Public Shared ButtonTip172 As String
    Public Shared ButtonTip173 As String
    Public Shared ButtonTip174 As String
    Public Shared ButtonTip175 As String
    Public Shared ButtonTip176 As String
    Public Shared ButtonTip177 As String
    Public Shared ButtonTip178 As String
    Public Shared ButtonTip179 As String
    Public Shared ButtonTip180 As String
    Public Shared ButtonTip181 As String
    Public Shared ButtonTip182 As String
    ''' <summary>
    ''' Tooltips for the four special buttons whose labels are ShortcutTextActiveStyle,
    ''' ShortcutTextSettings, ShortcutTextLicense and ShortcutTextAutoScale.
    ''' </summary>
    Public Shared ButtonTipSpecial1 As String
    Public Shared ButtonTipSpecial2 As String
    Public Shared ButtonTipSpecial3 As String
    Public Shared ButtonTipSpecial4 As String
    ''' <summary>
    ''' One text per environment kind named in the field, all ending with the same sentence about
    ''' needing the correct license type.
    ''' </summary>
    Public Shared LicenseIsVM As String
    Public Shared LicenseIsTERMINAL As String
    Public Shared LicenseIsDOCKER As String
    Public Shared LicenseIsHYPERV As String
    Public Shared LicenseIsKVM As String
    Public Shared LicenseIsVIRTUALBOX As String
    Public Shared LicenseIsVMWARE As String
    Public Shared LicenseIsUWP As String
    ''' <summary>
    ''' Composite format string with one {0} slot for the error detail, placed after two line breaks
    ''' and " Error: ". String.Format with "E42" makes it end in " Error: E42", including the
    ''' leading space EN writes before "Error".
    ''' </summary>
    Public Shared LicenseOfflinePeriodExceeded As String
    ''' <summary>
    ''' Prefix ending in ": " for the failure reason that follows it.
    ''' </summary>
    Public Shared LicenseFailedReason As String
    ''' <summary>
    ''' Starts False. Load does not set it, so it does not signal that Load has run.
    ''' </summary>
    Public Shared loaded As Boolean
    
#End Region

#Region " Language Class Loader "
    'Class Loader
    Public Shared Sub Load()
        ' Load assigns the version and the fixed keys, then calls one Reload routine chosen by
        ' My.Settings.Language. Everything sits in one Try, so no exception reaches the caller and
        ' a failure shows only in the log. Fields assigned before the failure keep their new
        ' values and later ones keep their old values.
        Try
            ' Plain literal assigned on every Load call, before the language switch.
            ApplicationVersion = "v1.01.1093"
            ' These keys are literals assigned before any setting is read, so they are in place
            ' even if reading the Language setting throws.
            LVphrase = "YOUR_LICENSE_PHRASE"
            LVmac = "YOUR_LICENSE_MAC_KEY"
            SETmac = "YOUR_SETTINGS_MAC_KEY"
            LVsalt = "YOUR_LICENSE_SALT"
            ' CStr turns the setting value into a String before matching. A value equal to none of
            ' the Case texts, including an empty setting, lands in Case Else. The Case texts are
            ' full English language names, so a setting that stored a code such as "en" would
            ' always fall to Case Else.
            Select Case CStr(My.Settings.Language)
                Case "English"
                    ' Same routine as Case Else. EN serves both the "English" value and any
                    ' unmatched one.
                    Reload.EN()
                Case "Polish"
                    ' Each Case forwards to the Reload routine of the same language. Adding a
                    ' language needs a Case text equal to the stored setting value and a matching
                    ' Reload routine.
                    Reload.PL()
                Case "French"
                    Reload.FR()
                Case "Spanish"
                    Reload.ES()
                Case "Portuguese"
                    Reload.PT()
                Case "Italian"
                    Reload.IT()
                Case "German"
                    Reload.DE()
                Case "Russian"
                    Reload.RU()
                Case Else
                    Reload.EN() ' Default language if the selected language is not recognized    
            End Select
        Catch ex As Exception
            ' Reload.EN catches and logs its own errors, so a failure inside it is reported under
            ' EN's message, not here. This handler logs failures from reading the setting, or from
            ' a called routine that does not catch its own errors, and then returns normally.
            Log.Error(ex, "Error while setting language property from settings file.")
        End Try
    End Sub

#End Region

#Region "Class"
        ''' <summary>
        ''' Shared Booleans initialized to False at type initialization. Load and Reload.EN do not
        ''' touch them, so they keep whatever other code last wrote and survive a language reload.
        ''' </summary>
        Public Shared isTaskPaneSTARTmulti As Boolean = False
        Public Shared isCheckSelectionTrue As Boolean = False
        Public Shared TPSourceChangeHOLD As Boolean = False
        Public Shared isSpecialProcedureOn As Boolean = False
   
    'Number Format Group Counters
        Public Shared NumberFormatGeneralCtr As Integer = 0
        ''' <summary>
        ''' These counters, like NumberFormatGeneralCtr above, start at 0 and are not reset by Load
        ''' or Reload.EN, so each keeps its position across language reloads. VB checks Integer
        ''' overflow by default, so incrementing one past Integer.MaxValue without wrapping throws
        ''' an OverflowException.
        ''' </summary>
        Public Shared NumberFormatCurrencyCtr As Integer = 0
        Public Shared NumberFormatPercentCtr As Integer = 0
        Public Shared NumberFormatMultipleCtr As Integer = 0
        Public Shared NumberFormatDateCtr As Integer = 0
        Public Shared NumberFormatRatioCtr As Integer = 0
        Public Shared NumberFormatCustomCtr As Integer = 0

#End Region

#Region " Userform show bool"
    ''' <summary>
    ''' Form and button flags that start False. Neither Load nor Reload.EN changes them.
    ''' </summary>
    Public Shared IsFormLoadedVELBENO As Boolean = False
    Public Shared IsButtonLoadedVELBENO As Boolean = False
    ''' <summary>
    ''' Holds text, not a number, and starts as "0". Comparing it with a numeric value relies on
    ''' VB's implicit conversion, and under Option Strict On that needs an explicit conversion.
    ''' </summary>
    Public Shared ButtonChartLocation As String = "0"
    'Boolean signals for LVerror proceture three step messages
    Public Shared LibBoolSaveNameError As Boolean = False
    ''' <summary>
    ''' Like LibBoolSaveNameError above, it starts False and is not reset by Load or Reload.EN. Once
    ''' other code sets it True it stays True until that code clears it.
    ''' </summary>
    Public Shared LibBoolSaveNoteError As Boolean = False
    ''' <summary>
    ''' Third of the three flags. Together they correspond to the name, note and tags lines of the
    ''' LibMsgChangesSaved texts.
    ''' </summary>
    Public Shared LibBoolSaveTagsError As Boolean = False
    ''' <summary>
    ''' Initialized to an empty String, not Nothing. Load and Reload.EN do not change it.
    ''' </summary>
    Public Shared LibraryConnectionString As String = ""
    ''' <summary>
    ''' Two more flags that start False and are left alone by Load and Reload.EN.
    ''' </summary>
    Public Shared MaxViewBool As Boolean = False
    Public Shared boolLibraryAddInsert As Boolean = False


#End Region

#Region "Language Class Changer"
    ''' <summary>
    ''' Nested so its routines can use the containing class's private Log and assign its Shared
    ''' fields without qualification. Every routine is Shared, so callers invoke them as Reload.EN()
    ''' without creating an instance.
    ''' </summary>
    Public Class Reload

        ''' <summary>
        ''' Copies the five chart-style names and the active style name from My.Settings onto ribbon
        ''' controls of the running add-in. Load does not call it, so ribbon captions change only
        ''' when other code calls it. The index is offset by one: setting ChartStyleName0 goes to
        ''' AdxRibbonChartStyle1, and so on up to ChartStyleName4 on AdxRibbonChartStyle5.
        ''' </summary>
        Public Shared Sub Ribbon()
            ' There is no Try here. If CurrentInstance is Nothing, the first property access
            ' throws a NullReferenceException straight to the caller, and no caption is changed.
            Dim addin As AddinModule = AddinModule.CurrentInstance
            addin.AdxRibbonChartStyle1.Caption = My.Settings.ChartStyleName0
            addin.AdxRibbonChartStyle2.Caption = My.Settings.ChartStyleName1
            addin.AdxRibbonChartStyle3.Caption = My.Settings.ChartStyleName2
            addin.AdxRibbonChartStyle4.Caption = My.Settings.ChartStyleName3
            addin.AdxRibbonChartStyle5.Caption = My.Settings.ChartStyleName4
            ' The active-style control takes Text instead of Caption. Its value comes from
            ' ChartStyleActiveName, a setting separate from the five names above.
            addin.AdxRBtnActiveStyle.Text = My.Settings.ChartStyleActiveName
        End Sub

        ''' <summary>
        ''' Target of Load's "German" case.
        ''' </summary>
        Public Shared Sub DE()
        End Sub

        ''' <summary>
        ''' Target of Load's "Spanish" case.
        ''' </summary>
        Public Shared Sub ES()
        End Sub

        ''' <summary>
        ''' Sets the thread culture to en-US, then assigns English text to the message fields along
        ''' with several non-text values: CalcSheet values, prefixes, visibility flags reset to
        ''' False, scenario and style, chart sizes read from My.Settings, and library values. Each
        ''' call repeats every assignment, so calling it again both restores the English texts and
        ''' resets those UI flags.
        ''' </summary>
        Public Shared Sub EN()
            ' One Try surrounds all assignments. An exception on any line skips the rest, so later
            ' fields keep their earlier values (Nothing on the first run) while earlier ones are
            ' already set, and the log entry is the only trace.
            Try
                ' The culture is set first so that every later line, including CInt("11") below,
                ' runs under en-US. Only the current thread changes: 1234.5.ToString("N1") then
                ' gives "1,234.5" and Double.Parse("1.5") reads one and a half on this thread,
                ' while other threads keep their own culture.
                Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("en-US")
                ' The UI culture is the one .NET resource lookup uses. Setting both keeps
                ' formatting and resource selection on the same language.
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
                MsgLVreactivate = "If you have just activated your license, please restart the application to complete the activation process. This will ensure that all licensed features are fully enabled."
                MsgLVerrorINFO = "There was an error during license verification." & vbCrLf & vbCrLf
                ' The name EN assigns to Prefix also appears spelled out inside this and many
                ' other texts, so changing it means editing each text, not only Prefix.
                MsgUpdateDoYouWantToOpenWebsite = "A new version of the add-in was detected." & vbCrLf & vbCrLf & "Would you like to open the PelreZo website where you can find and download the latest version?"
                MsgUpdateDoYouWantToUpdate = "A new version of the add-in was detected." & vbCrLf & vbCrLf & "Would you like to install the update?"
                MsgUpdateNoPermission = "You have no permissions to install an update. Please contact your administrator for help. If the issue persists, please uninstall the current version and install the new one manually."
                MsgUpdateNotNetworkDeployed = "Add-in deployment method does not allow for automatic updates. Uninstall the existing version and install the new one manually."
                MsgUpdateNotDetected = "There is no new add-in version available. You are using the most recent version already."
                MsgUpdateSkipConfirmation = "If you skip this version, we will not automatically remind you about it. We will notify you about the next new version." & vbCrLf & vbCrLf & "Even if you skip this version, you can still install it if you wish." & vbCrLf & vbCrLf & "Do you want to skip the latest version?"
                MsgUpdateGeneralError = "There was an error during update checking procedure. Please check that you are connected to the internet and try again."
                MsgUpdateAvailable = "There is a new version of the add-in available." & vbCrLf & vbCrLf & "Click 'Yes' to close this box and open the PelreZo website to download the new installer." & vbCrLf & vbCrLf & "Click 'No' to skip the new version (you will NOT be reminded again until another new version is available)."
                MailWithLogsBody = "We created this mail with logs attached. Please describe the issue you are experiencing in as much detail as possible. The more specific you are - what happened, what you were doing, and when - the better we can assist you. We are here to help!"
                MailWithLogsOutlookNotRun = "To use this feature you need to have an Outlook running. Please launch it first and try again."
                MailWithLogsErrorGeneral = "There was an error during support mail creation. Please try again or contact us directly at support@helpdesk.example"
                MailWithLogsAttachmentNotFound = "We could not retrieve the logs file. Please go to 'Settings' and export the file manually. Would you like to create a support mail without log file?"
                LabFrontColumns = "Front columns"
                LabBackColumns = "Back columns"
                LabFrontBars = "Front bars"
                LabBackBars = "Back bars"
                LabBaseData = "Base data"
                LabComparisonData = "Comparison data"
                LabFootballLow = "Low data"
                LabFootballHigh = "High data"
                LabTornadoLeft = "Left bars"
                LabTornadoRight = "Right bars"
                MsgScaleAutoWarning = "This Option will regularly trigger automatic scaling of all charts built Using PelreZo. If there are many charts to scale it may slightly slow down Excel app. In addition, each auto scale will remove any 'undo' options." & Environment.NewLine & Environment.NewLine & "It is recommended to use it for presentation or analysis purposes and turn it off while working with large data sets, depending on your hardware configuration." & Environment.NewLine & Environment.NewLine & "Are you sure you want to turn it on?"
                MsgScaleAutoError = "There was an error while trying to set auto scaling for the charts. Please try again."
                MsgTableCreatorInputBoxDest = "Please select the destination cell for your table:"
                MsgTableCreatorRangeUsed = "Based on the selected destination cell, the range needed to create a table contains values or formulas. Creating a table in a range with data may result in it being deleted or the final result will be different than expected. Any existing formatting may also distort the expected result." & vbCrLf & vbCrLf & "Are you sure you want to create a table?"
                MsgPivotTableNameEmpty = "You have not selected any pivot table as source data to create your chart. Please select a valid pivot table and try again."
                MsgPivotDataEmpty = "At least one of the required data fields has not been selected correctly. Please correct the error and try again."
                MsgPivotFormatEmpty = "At least one of the required formatting settings has not been selected correctly. Please correct the error and try again."
                MsgStandardDataEmpty = "At least one of the required data ranges has not been selected correctly. Remember that the original series need to have some data selected before updating. Please correct the error and try again."
                MsgStandardAxisTooLong = "You have selected more category labels in your ranges than data points. It is not allowed to plot more category labels than data points. Please adjust the ranges and try again."
                TableCreatorTitleBeg = "Table creator - page "
                TableCreatorTitleEnd = " out of 4"
                TableSettingsRangeHeaderCategories = "Header - Categories"
                TableSettingsRangeHeader = "Header - "
                TableSettingsRangeHeaderABS = "Header - Absolute variance"
                TableSettingsRangeHeaderREL = "Header - Relative variance"
                TableSettingsRangeHeaderGapCategories = "Header gap - Categories"
                TableSettingsRangeHeaderGap = "Header gap - "
                TableSettingsRangeHeaderGapABS = "Header gap - Absolute variance"
                TableSettingsRangeHeaderGapREL = "Header gap - Relative variance"
                TableSettingsRangeCategories = "Categories"
                TableSettingsRangeData = "Data - "
                TableSettingsRangeABS = "Data - Absolute variance"
                TableSettingsRangeREL = "Data - Relative variance"
                TableSettingsRangeTotalCategories = "Sub totals - Categories"
                TableSettingsRangeTotal = "Sub totals - "
                TableSettingsRangeTotalABS = "Sub totals - Absolute variance"
                TableSettingsRangeTotalREL = "Sub totals - Relative variance"
                TableSettingsRangeGrandTotalCategories = "Grand total - Categories"
                TableSettingsRangeGrandTotal = "Grand total - "
                TableSettingsRangeGrandTotalABS = "Grand total - Absolute variance"
                TableSettingsRangeGrandTotalREL = "Grand total - Relative variance"
                TableSettingsPaintCategory = "Category"
                TableSettingsPaintTotal = "Sub total"
                TableSettingsPaintGrandTotal = "Grand total"
                ' Assigned here rather than in Load, so its value depends on EN having run. An
                ' exception on an earlier line of this Try leaves it unset.
                LibraryPass = "YOUR_LIBRARY_PASSWORD"
                LibraryItemName = "LibraryItem"
                LibraryPathAppFolder = "asdasd"
                LibraryConfigName = "LibraryConfig.xml"
                LibraryConfirmationMessage = "Library location has been set successfully."
                LibraryNotWritableMessage = "Library cannot be stored in the selected location. You probably have no access to it. Contact your administrator to get permissions to use this folder or choose different one and try again."
                LibraryLibFileExists = "There is already an active library file in the specified folder. Please try again and select another location."
                LibraryConnectionDeleteQuestion = "You are about to disconnect from the currently assigned shared library. Are you sure you want to do it?"
                LibraryDisconnectConfirmation = "You have disconnected from the shared library."
                LibraryWrongFileSelected = "The selected file is not a valid Excel Shared Library file. You either selected the wrong file, or the file has wrong name (it should be called ExcelSharedLibrary.lbr), or the file has been corrupt. Please try again after making sure that the file is OK or create a new library file."
                LibraryWrongFileSelectedPPT = "The selected file is not a valid PowerPoint Shared Library file. You either selected the wrong file, or the file has wrong name (it should be called PowerPointSharedLibrary.lbr), or the file has been corrupt. Please try again after making sure that the file is OK or create a new library file."
                LibraryIntegrityIssue = "The selected Excel Shared Library is corrupt - connection cannot be established. Try again, choose different file or create a new shared library."
                LibraryXMLFileNameUsed = "Entry with such name already exists in the library. Choose another name for the element and try again."
                LibraryInputQuestion = "Under what name should the entry be saved in the library?"
                LibraryInputNote = "Type the note that you want to add to the selected library item:"
                LibraryInputNodeName = "Type the new name for the library item:"
                LibraryNodeDeleteConfirmation = "The selected item has been successfully deleted from the library."
                LibraryInsertConfirmation = "Your selected item has been successfully imported from the library."
                LibraryNameEditConfirmation = "You have successfully changed a name of the selected library item."
                LibraryNoteConfirmation = "You have successfully changed the note for the selected library item."
                LibraryFileImportConfirmation = "Selected item has been successfully imported to the library."
                LibraryItemAddConfirmation = "Selected item has been successfully added to the library."
                LibraryNodeDeleteError = "There was an error while deleting a selected item from the library. If it is still visible, please try again."
                LibraryNoteError = "There was an error while adding a note to the selected item. Please check if the note is visible and if not, please try again."
                LibraryNameEditError = "There was an error while changing the name of the selected item. Please check if the name has changed and if not, please try again."
                LibraryInsertError = "There was an issue while importing a selected item from the library. It might not function properly. In case of issues please try to import it again."
                LibraryFileImportError = "There was an issue while importing a selected item to the library. It might not function properly. In case of issues please try to import it again."
                LibraryItemAddError = "There was an issue while adding a selected item to the library. It might not function properly. In case of issues please try to add it again."
                LibraryErrorMessage = "There was an error while working with a library location. Please try again."
                LibraryTooltipCreatedBy = "Created by: "
                LibraryTooltipCreatedOn = "Created on: "
                LibraryTooltipNote = "Note: "
                LibraryExtensionWrongImage = "The selected file has wrong extension. Only .PNG, .JPG or .JPEG files are allowed. Please try again."
                LibraryInsertTypeCheckRange = "You need to select a valid RANGE to add it to the library. Please try again."
                LibraryInsertTypeCheckShape = "You need to select a valid SHAPE to add it to the library. Please try again."
                LibraryInsertTypeCheckImage = "You need to select a valid IMAGE to add it to the library. Please try again."
                LibraryInsertTypeCheckImageRNG = "You need to select a valid RANGE to add it as an image to the library. Please try again."
                LibraryExportConfirmationMsg = "Your selected items have been successfully exported."
                LibraryExportErrorMsg = "There was an error during the export. Please try again."
                LibraryImportConfirmationMsg = "Your selected items have been successfully imported."
                LibraryImportErrorMsg = "There was an error during the import. Please try again."
                LibraryImportWrongExtensionMsg = "You have selected invalid library file, the file extension is wrong. Please try again."
                LibraryRestoreNoBackupFile = "It appears that original library cannot be restored. Try again. If the problem persist, contact support."
                LibraryRestoreNoLibraryFile = "There is no personal library file, it could be deleted. Contact support for the assistance."
                LibraryRestoreSuccessfull = "Library has been restored to the default state."
                LibraryRestoreError = "There was an error during library restore. Please try again."
                LibraryRestoreQuestion = "You are about to restore the library to its default state. This action cannot be undone. Your custom items will be deleted - consider exporting them first before proceeding." & Environment.NewLine & Environment.NewLine & "Are you sure that you want to continue and restore the library?"
                LibraryWorkbookProtected = "Your active workbook appears to be password protected. We cannot add such workbooks to the library. Please remove the password from the file and try again."
                LibrarySheetProtected = "Your active sheet appears to be password protected. We cannot add items to the library from the protected sheet. Please remove the password from the active sheet and try again."
                LibrarySheetProtectedInsert = "Your active sheet appears to be password protected. We cannot add items to the protected sheet. Please remove the password from the active sheet and try again."
                LibraryPresentationProtected = "This feature requires that the active presentation is not locked with a password." & Environment.NewLine & Environment.NewLine & "If the file is protected with password, click 'No' and unprotect it first - otherwise you risk an error during the process." & Environment.NewLine & Environment.NewLine & "If the file is not locked, please 'Yes' to continue."
                LibraryTooltipAdd = "Add a new item to the library"
                LibraryTooltipUp = "Move the selected library item higher"
                LibraryTooltipDown = "Move the selected library item lower"
                LibraryTooltipImport = "Import library items"
                LibraryTooltipExport = "Export library items"
                LibraryTooltipOpenFolder = "Open library directory"
                LibraryTooltipDisconnect = "Disconnect from the active shared library"
                LibraryTooltipSetCustomLib = "Set a new shared library"
                LibraryTooltipConnectToLib = "Connect to the shared library"
                LibraryTooltipRestorePersonal = "Restore your personal library"
                LibraryTooltipAddWorkbook = "Add active workbook to the library"
                LibraryTooltipAddRange = "Add selected range to the library"
                LibraryTooltipAddShape = "Add selected shape to the library"
                LibraryTooltipAddImageRange = "Add selected range as image to the library"
                LibraryTooltipAddImageSelected = "Add selected image to the library"
                LibraryTooltipAddImageExternal = "Import external image file to the library"
                LibraryTooltipAddPresentation = "Add active presentation to the library"
                LibraryTooltipAddSlide = "Add active slide to the library"
                LibraryTooltipCMAdd = "Insert selected item into active document"
                LibraryTooltipCMRemove = "Remove selected item from the library"
                LibraryTooltipCMEdit = "Edit name of the selected item"
                LibraryTooltipCMNote = "Add note to the selected item"
                LibraryImportExcelWrong = "The selected file is not a valid Excel library. Please select a correct file and try again."
                LibraryImportPowerPointWrong = "The selected file is not a valid PowerPoint library. Please select a correct file and try again."
                LibInputBoxAddTag = "Type your new tag below:"
                LibInputBoxEditTag = "Change the name of your tag:"
                LibInputBoxAddFolder = "How would you like to call your new folder?"
                LibInputBoxChangeFolder = "Change the name of your folder below:"
                LibInputBoxAddItem = "How would you like to call your new library item?"
                LibMsgDisconnectedFromLibrary = "You have been disconnected from the shared library"
                LibMsgDisconnectedFromLibraryError = "There was an error while disconnecting from the shared library. Please see if everything went OK and if not, try again."
                LibMsgNewLibCreateSomeFieldsEmpty = "Some of the fields are empty. You need to fill all the fields to create a new library. Please try again."
                LibMsgNewLibCreateUserSomeFieldsEmpty = "At least one of the fields is empty. You need to fill all the fields to create a new user. Please try again."
                LibMsgNewLibEditUserSomeFieldsEmpty = "At least one of the fields is empty. You need to fill all the fields (except password) to edit the existing user. If you leave the password textbox empty, the existing password will be kept intact. Please try again."
                LibMsgFolderAddedSuccessfully = "New folder created successfully."
                LibMsgFolderDeletedSuccessfully = "Selected folder has been removed successfully."
                LibMsgFolderNameChangedSuccessfully = "Selected folder's name has been changed successfully."
                LibMsgFolderAddedError = "There was an error while creating a new folder. Please try again."
                LibMsgFolderDeletedError = "There was an error while removing the selected folder. Please try again."
                LibMsgFolderNameChangedError = "There was an error while changing the selected folder's name. Please try again."
                LibMsgItemAddedSuccessfully = "Item has been successfully added to the library."
                LibMsgItemRetrievedSuccessfully = "Item has been successfully retrieved from the library."
                LibMsgItemRemovedSuccessfully = "Item has been successfully removed from the library."
                LibMsgItemAddedError = "There was an error while adding a new item to the library. Please try again."
                LibMsgItemRetrievedError = "There was an error while retrieving the selected item from the library. Please try again."
                LibMsgItemRemovedError = "There was an error while removing the selected item from the library. Please try again."
                LibMsgItemsExportedSuccessfully = "Selected items have been successfully exported."
                LibMsgItemsExportedError = "There was an error while exporting selected items. Please try again."
                LibMsgItemsImportedSuccessfully = "Selected items have been successfully imported."
                LibMsgItemsImportedError = "There was an error while importing selected items. Please try again."
                LibMsgPleaseSelectItemsFirst = "Please select some items first."
                LibMsgFileNotFound = "Selected file not found."
                LibMsgFileAlreadyExists = "File already exists. Please try again."
                LibMsgFolderNotWritable = "You have no permissions to write to the selected location. Please another one and try again."
                LibMsgFileInvalidPath = "Selected path is invalid. Please try again."
                LibMsgLoginSuccessfull = "Login successfull."
                LibMsgLoginWrongCredentials = "Login failed. Please check your credentials and try again."
                LibMsgLoginError = "There was an error while logging in. Please try again."
                LibMsgSharedLibraryCreatedSuccessfully = "Shared library created successfully."
                LibMsgSharedLibraryCreatedError = "There was an error while creating a new shared library. Please try again."
                LibMsgSharedLibraryCreatedLoginSuccessfull = "Login to the new shared library successfull."
                LibMsgSharedLibraryCreatedLoginError = "There was an error while logging in to the new shared library. Please try again."
                LibMsgTagAddError = "There was an error while adding a new tag. Please try again."
                LibMsgTagEditError = "There was an error while editing the selected tag. Please try again."
                LibMsgTagRemoveError = "There was an error while removing the selected tag. Please try again."
                LibMsgTagDuplicateError = "This tag already exists in the list. Duplicate tags are not allowed. Please try again."
                LibMsgChangesSavedSuccessfully = "Changes saved successfully."
                LibMsgChangesSavedError = "There was a general error in saving procedure. Please try again."
                LibMsgChangesSavedBegMsgError = "There was an error during:"
                LibMsgChangesSavedNameError = "- saving item name"
                LibMsgChangesSavedNoteError = "- saving item note"
                LibMsgChangesSavedTagsError = "- saving item tags"
                LibMsgChangesSavedEndMsgError = "Please check if these elements were saved and try again."
                LibMsgUserDataSaved = "User data saved successfully."
                LibMsgUserDataSavedError = "There was an error while saving user data. Please try again."
                LibMsgUserAddSuccess = "User added successfully."
                LibMsgUserAddError = "There was an error while adding a new user. Please try again."
                LibMsgUserEditSuccess = "User data edited successfully."
                LibMsgUserEditError = "There was an error while editing user data. Please try again."
                LibMsgUserRemoveSuccess = "User removed successfully."
                LibMsgUserRemoveError = "There was an error while removing user. Please try again."
                LibMsgFileNotExistPersonal = "Personal library file was not found. Please make sure that the library file is in the correct location."
                LibMsgFileNotExistShared = "Shared library file was not found. Please make sure that the library file is in the correct location."
                LibMsgFileNotExistOther = "File was not found. Please make sure that the selected file is in the correct location."
                LibMsgFileWrongExtensionPersonal = "Personal library file has wrong extension, PelreZo cannot proceed."
                LibMsgFileWrongExtensionShared = "Shared library file has wrong extension, PelreZo cannot proceed."
                LibMsgFileWrongExtensionOther = "Selected file has wrong extension, PelreZo cannot proceed."
                LibMsgConnectionGeneralError = "There was a general error with connection to the library. Please try again."
                LibMsgConnectionCheckWrongApp = "Library file, which you are trying to connect to, is of a wrong type. Please choose a correct file type and try again."
                ' In a VB string literal "" produces one double-quote character, so the listed
                ' characters end with a single quote mark followed by two line breaks.
                InputboxWrongCharacter = "Proposed name contains one or more invalid characters. You cannot use the following characters:" & vbCrLf & vbCrLf & "< > :  / \ | ? * """ & vbCrLf & vbCrLf & "Please try again."
                LibMsgTamperedWithLoadQuestionPersonal = "It looks like your personal library was modified outside the PelreZo — maybe by accident, another program, or someone else intentionally." & Environment.NewLine & Environment.NewLine & "This might be risky, but it could also be nothing to worry about." & Environment.NewLine & "If you're sure the file is safe and hasn't been leaked or tampered with, we’ll do our best to fix things if you choose to continue." & Environment.NewLine & Environment.NewLine & "Would you like to load the personal library?"
                LibMsgTamperedWithLoadQuestionShared = "It looks like the shared library was modified outside the PelreZo — maybe by accident, another program, or someone else intentionally." & Environment.NewLine & Environment.NewLine & "This might be risky, but it could also be nothing to worry about. Please notify your library administrator to verify it and check the file. If the file is OK, editing the library will recalculate the checksum." & Environment.NewLine & "If you're sure the file is safe and hasn't been leaked or tampered with, you can decide to continue." & Environment.NewLine & Environment.NewLine & "Would you like to load the shared library?"
                LibMsgImageImportDialog = "Select an image file to import"
                LibMsgImageImportFileNotImage = "The selected file is not a valid image."
                LibMsgOpenExportedFile = "Open exported library file"
                LibMsgExportTitleExcel = "Export Excel library items"
                LibMsgExportTitlePowerPoint = "Export PowerPoint library items"
                LibMsgLibDecryptError = "There was an error while opening the file. It seems to be corrupted. Please try again."
                MsgBoxTITLE = "PelreZo"
                MsgCalcSheetProtected = "Workbook is in a protected state. Please unprotect the workbook and try again."
                MsgUsedSheetsProtected = "At least one of the selected sheets is in a protected state. Please unprotect the used sheets and try again."
                MsgCalcSheetUserProtection = "It appears that somebody has modified the underlying calculation engine - it has to be cleaned up and as a result, all VELBENO charts will stop working. Your action will be stopped. Please try again after a few seconds."
                CalcSheetName = "PelreZo_chart_data"
                CalcSheetPassword = "123"
                Prefix = "PelreZo"
                PrefixCht = "PelreZoV"
                TagName = "PelreZo"
                ' The L suffix makes these Long literals to match the Long fields. EN assigns the
                ' same fixed values on every run rather than reading them from settings.
                CalcSheetFirstRow = 1200L
                CalcSheetFirstColumn = 173L
                ' Set back to True on every EN run, whatever other code stored in between.
                CalcSheetNamesVisible = True
                CalcSheetMoveOutMessage = "You should NOT make any modifications to that sheet. Any changes will result in the loss of data necessary for the proper functioning of the charts. You will be redirected to another sheet after clicking OK."
                General_code_name = "LASD87ASDASNDKAS"
                ' Resets all four visibility flags to False on every EN run, whatever their
                ' current state.
                ChartRibbonVisibility = False
                TaskPaneVisibility = False
                TaskPaneChartNameCheck = "™"
                TaskPaneStartVisibility = False
                TaskPaneVisibilityPPT = False
                ' CInt parses the text "11" under the en-US culture set at the top of this routine
                ' and gives 11. The same happens for CurrentStyle on the next line.
                CurrentScenario = CInt("11")
                CurrentStyle = CInt("11")
                ' Reset to False on every EN run, like the visibility flags above.
                FrmLoaded = False
                ' Reads the setting on every EN run, so a change to StyleActiveChartSize takes
                ' effect at the next reload. If reading settings throws here, every later
                ' assignment in this routine is skipped.
                ChtSizeFront = My.Settings.StyleActiveChartSize
                ' Has to stay after the line above because it reads ChtSizeFront. A setting of 50
                ' gives 60, and 0 stays 0. The multiplication is floating-point, so some values
                ' pick up a rounding error: 3 gives 3.5999999999999996.
                ChtSizeBack = ChtSizeFront * 1.2
                ' Read from its own setting, independent of the two sizes above.
                ChtHeight = My.Settings.StyleActiveChartHeightWidth
                MsgSettingsVarianceFromScenario = "From scenario"
                MsgSettingsVarianceCustom = "Custom"
                Custom = "Custom"
                MsgSettingsChartInputBoxStyle = "Please type new style name:"
                MsgSettingsChartInputBoxScenario = "Please type new scenario name:"
                MsgSettingsImported = "Settings imported successfully. Please restart the application for changes to have full effect."
                MsgSettingsImportedCharts = "Settings imported successfully. The menu will close now to load all necessary information."
                MsgSettingsExported = "Settings exported successfully."
                MsgSettingsNoSettingFile = "Settings file could not be located. Please change a few settings to reset it and try again."
                MsgSettingsNoSettingFolder = "Settings folder could not be located. Please change a few settings to reset the path and try again."
                MsgSettingsErrorExport = "An error occurred while exporting the file. Please try again."
                MsgSettingsErrorImport = "An error occurred while importing the file. Please try again."
                MsgSettingsErrorImportChart = "An error occurred during the chart settings import. Please try again."
                MsgSettingsWrongExtension = "Selected settings file cannot be imported. The file might be corrupt. Please select the correct .config file and try again."
                MsgSettingsToDefaultQuestion = "You are about to reset ALMOST ALL settings to their default state - only Library paths and logins will be kept. This action cannot be undone. Are you sure that you want to reset all settings to their default states?"
                MsgSettingsResetOK = "Settings have been successfully set to default. Please restart the application for changes to have full effect."
                MsgSettingsResetError = "An error occured while resetting the settings to their default state. Please try again."
                MsgSettingsSaveSuccess = "Settings saved successfully."
                MsgSettingsSaveError = "There was an error while saving your settings. Please try again."
                MsgSettingsShortcutsSaved = "Shortcuts saved."
                MsgSettingsReload = "Settings have been successfully reloaded to the last saved version."
                MsgSettingsReloadError = "There was an error while reloading your settings to the last saved version. Please try again."
                MsgSettingsWrongHMAC = "We cannot validate the provided settings file. It is either a wrong file, or it has been tampered with. Please select another file."
                MsgSettingsConfigInvalidExtension = "Invalid file extension. Please select a .config file."
                MsgSettingsConfigFileNotExist = "Imported .config files does not exist. Please try again."
                MsgSettingsConfigPathMustBeAbsolute = "The file path must be absolute. Please select the .config file directly."
                MsgSettingsConfigRelativePathsNotAllowed = "Relative paths are not allowed. Please select the .config file directly."
                MsgSettingsConfigHMACInvalid = "There was an error while validating the .config file. The file is probably corrupt. Please verify and try again or select another file."
                ' The leading and trailing vbCrLf in these pieces are part of the values. Trimming
                ' them would run the list items into the heading and the closing question.
                MsgSettingImportQuestionGeneralBEG = "You are about to import custom settings from a file for the following elements:" & vbCrLf
                MsgSettingImportQuestionGeneralEND = vbCrLf & vbCrLf & "These actions can not be undone. Do you want to proceed?"
                MsgSettingImportQuestionShortcuts = vbCrLf & "Shortcuts"
                MsgSettingImportQuestionProductivity = vbCrLf & "Productivity tools"
                MsgSettingImportQuestionVisOne = vbCrLf & "Visualizations - single style." & vbCrLf & vbCrLf & "In addition, the imported visualization settings will overwrite currently active style."
                MsgSettingImportQuestionVisAll = vbCrLf & "Visualizations - all styles." & vbCrLf & vbCrLf & "In addition, the imported visualization settings will overwrite all visual styles."
                MsgSettingsImportedErrorGeneralBEG = "There were some issues during the import process for:" & vbCrLf
                MsgSettingsImportedErrorGeneralEND = vbCrLf & vbCrLf & "We have not saved the settings, which we managed to import. Click 'Yes' to apply what we managed to import or 'No' to discard the changes and leave your current settings as they are."
                MsgSettingsImportedErrorShortcuts = vbCrLf & "Shortcuts"
                MsgSettingsImportedErrorProductivity = vbCrLf & "Productivity tools"
                MsgSettingsImportedErrorVisualizations = vbCrLf & "Visualizations"
                MsgSettingsImportedErrorGeneralENDFINAL = "We have stored logs of issues that occured in a dedicated log file. Would you like to open it to review it?" & vbCrLf & vbCrLf & "In case the problem persists please copy this file and send it to our support e-mail - we will help you resolve your issues."
                MsgSettingsExportedErrorGeneralBEG = "There were some issues during the export process for:" & vbCrLf
                MsgSettingsExportedErrorGeneralEND = vbCrLf & vbCrLf & "We have stored logs of issues that occured in a dedicated log file. Would you like to open it to review it?" & vbCrLf & vbCrLf & "In case the problem persists please copy this file and send it to our support e-mail - we will help you resolve your issues."
                MsgSettingsExportedErrorShortcuts = vbCrLf & "Shortcuts "
                MsgSettingsExportedErrorProductivity = vbCrLf & "Productivity tools "
                MsgSettingsExportedErrorVisualizations = vbCrLf & "Visualizations "
                MsgSettingsCannotOpenSettingsLogs1 = "Unfortunately we can not open the settings log file. It is named 'SettingsLogs.log' and should be in the following localization: " & vbCrLf & vbCrLf
                MsgSettingsCannotOpenSettingsLogs2 = vbCrLf & vbCrLf & "If your issue persists, please contact support."
                MsgLogExportFileNotFound = "Log file was not found. Please try again."
                MsgLogExportFolderNotFound = "We could not find a folder where logs should be stored. Please try again."
                MsgLogExportExported = "Log file has been successfully exproted to the chosen location."
                MsgLogExportError = "An error occured while exporting the log file. Please try again."
                MsgInputTornadoTopLabel = "Please select the data for top label:"
                MsgColumnInputBox = "Please select the data for your chart:"
                MsgColumnInputBoxDest = "Please select the destination cell:"
                MsgCopyChartToRangeDest = "Please select the destination range:"
                MsgTextBoxArea = "Please select only one area of cells."
                MsgTextBoxColRow = "Please select only one row or one column. You cannot select multiple rows and columns at the same time."
                MsgTopLabelBox = "Please select only one cell."
                MsgDestBox = "Please select only one cell."
                DestCOMMON = "DEST"
                XVAlueCOMMON = "X"
                MsgCreateWbProt = "It appears that the active workbook or active worksheet is protected. Unprotect the workbook/worksheet and try again."
                MsgRangeCheck = "One of your selected ranges is wrong. Please correct the error and try again."
                MsgFormatCheck = "One of your formatting selections is wrong. Please correct the error and try again."
                MsgTextCheck = "There is a text somewhere in the selected chart data. Please correct the error and try again."
                MsgTextDEST = "You have not selected a destination cell. Please select one and try again."
                MsgTextBoxEmpty = "At least one of the required data ranges is empty. Please correct the error and try again."
                MsgTextBoxNotEqualVarCellsNumber = "The number of cells being compared must be identical. Please correct the error and try again."
                MsgTextBoxNotEqualFootballCellsNumber = "The number of cells in lower and higher values series must be identical. Please correct the error and try again."
                MsgVLIndexNotSelected = "Difference marker index has not been selected. Please try again."
                MsgVLFirstPointNotSelected = "The first point has not been selected. Please try again."
                MsgVLSecondPointNotSelected = "The second point has not been selected. Please try again."
                MsgVLabsPredefinedFormatNotSelected = "Predefined absolute label format has not been selected. Please try again."
                MsgVLabsCustomFormatNotSelected = "Custom absolute format box is empty. Please try again."
                MsgVLrelPredefinedFormatNotSelected = "Predefined relative label format has not been selected. Please try again."
                MsgVLrelCustomFormatNotSelected = "Custom relative format box is empty. Please try again."
                MsgVLThereAreNoVarLines = "There are no difference markers in your chart. Please try again."
                MsgVLCannotAddVL = "You cannot add a difference marker to the selected chart. Please try again."
                MsgVLNotSelectedSeries = "You have not selected a series. Please try again."
                MsgVLNotSelectedSeriesFirstPoint = "You have not selected a series for the first point. Please try again."
                MsgVLNotSelectedSeriesSecondPoint = "You have not selected a series for the second point. Please try again."
                MsgVLNotSelectedFirstPoint = "You have not selected a first point. Please try again."
                MsgVLNotSelectedSecondPoint = "You have not selected a second point. Please try again."
                MsgVLNotChosenLabel = "You have not chosen a label type. Please try again."
                MsgVLCannotCreate = "Difference marker cannot be created for this chart."
                MsgCannotSumPreviousBars = "You cannot sum previous bars for the first point. Please try again."
                MsgNumberFormatInvalidAbs = "Absolute number format is invalid. Please try again."
                MsgNumberFormatInvalidRel = "Relative number format is invalid. Please try again."
                MsgSelectedChartSize = "The selected chart has the following size: "
                MsgHeight = "Height:"
                MsgWidth = "Width:"
                ' Stores a String into the Object-typed field. No conversion happens; the field
                ' simply holds the String reference.
                MsgNumberOfChartsGreaterThanGrid = "Number of charts is greater than the grid size. Cannot proceed."
                MsgOutliersCutPos = "You have entered invalid value for cutting the positive outliers. Please try again."
                MsgOutliersCutNeg = "You have entered invalid value for cutting the negative outliers. Please try again."
                MsgCannotMakeCumulative = "You cannot make all columns/bars cumulative. Please try again."
                MsgStyleNameChanged = "Style name has been changed."
                MsgScenarioNameChanged = "Scenario name has been changed."
                MsgScaleNoMin = "You have not specified a minimum scale. Please try again."
                MsgScaleNoMax = "You have not specified a maximum scale. Please try again."
                MsgScaleMinWrong = "Minimum scale value is wrong. Please correct the error and try again."
                MsgScaleMaxWrong = "Maximum scale value is wrong. Please correct the error and try again."
                MsgThisOnlyWorksWithVELBENOCharts = "This feature works only with PelreZo's charts. Please try again."
                MsgThisOnlyWorksWithVELBENOChartsMultiple = "This feature works only with multiple PelreZo's charts. Please try again."
                MsgYouHaveNotSelectedChart = "You have not selected a PelreZo's chart. Please try again."
                MsgThereAreOtherObjectsThanVELBENO = "There are other objects than PelreZo's charts in the selection. Please select only the PelreZo's charts and try again."
                MsgChartWidthWrong = "Chart width value is wrong. Please try again."
                MsgChartHeightWrong = "Chart height value is wrong. Please try again."
                MsgChartWidthNotSpecified = "You have not specified chart width. Please try again."
                MsgChartHeightNotSpecified = "You have not specified chart height. Please try again."
                MsgChartHowManyCols = "You have not specified how many columns should your grid have. Please try again."
                MsgChartHowManyRows = "You have not specified how many rows should your grid have. Please try again."
                MsgChartColumnsNumberWrong = "Number of columns is wrong. Please try again."
                MsgChartRowsNumberWrong = "Number of rows is wrong. Please try again."
                MsgChartTooManyForGrid = "There are too many charts for the grid size selected. Please add columns and/or rows and try again."
                MsgNumberFormatCannotUse = "You cannot use this format as custom number format in Excel. Please try again."
                MsgVarianceMainCannotSave = "Cannot save your settings. Please try again."
                MsgVarianceMainCannotUndo = "Cannot undo your recent changes. Please try again."
                MsgPointSelect = "Please select a single data point."
                MsgChartAreaSelect = "Please select a whole chart."
                MsgIBPromptText = "Please enter a new name for the business scenario:"
                CommentPrompt = "Type your comment below:"
                MsgUnapplyNames = "Do you want to replace all named ranges in the selection? It may take some time depending on the number of named ranges in the worksheet and how many cells you have selected."
                NumberFormatPrompt = "Change your number format below (remember to use English format convention):"
                RowColSizeCyclePrompt = "Please type the size below:"
                VarNameAbs = "Absolute"
                VarNameRel = "Relative"
                VarNameLine = "Line"
                TPSeriesColNameFront = "Front columns"
                TPSeriesColNameBack = "Back columns"
                TPSeriesBarNameFront = "Front bars"
                TPSeriesBarNameBack = "Back bars"
                TPSeriesStackNameBot = " (bottom)"
                TPSeriesStackNameTop = " (top)"
                TPSeriesLineName1 = "First line"
                TPSeriesLineName2 = "Second line"
                TPSeriesLineName3 = "Third line"
                TPSeriesLineName4 = "Fourth line"
                TPSeriesLineName5 = "Fifth line"
                TPSeriesLineName6 = "Sixth line"
                TPSeriesFootNameFront = "Lower series"
                TPSeriesFootNameBack = "Higher series"
                TPSeriesFootMainSeries = "Main series"
                TPSeriesTorNameFront = "Left series"
                TPSeriesTorNameBack = "Right series"
                TPSeriesAreaInputNameFront = "Base series"
                TPSeriesAreaInputNameBack = "Comparable series"
                TPSeriesGeneral = "Main series"
                TPLabelsName1 = "All"
                TPLabelsName2 = "Min"
                TPLabelsName3 = "Max"
                TPLabelsName4 = "Min and Max"
                TPLabelsName5 = "Every other"
                TPLabelsName6 = "First"
                TPLabelsName7 = "Last"
                TPLabelsName8 = "First and Last"
                TPLabelsName9 = "None"
                TPLabelsAll = "All"
                TPVLEditFormatClean = "Clean"
                TPVLEditFormatThousand = "k (thousands)"
                TPVLEditFormatMillion = "M (millions)"
                TPVLEditFormatBillion = "B (billions)"
                TPVLEditFormatPercent = "%"
                TPVLEditFormatPP = "pp"
                TPVLEditFormatBPS = "bps"
                MsgPowerPointLinksDirty = "You have created new PowerPoint links that have not been saved to disk yet." & vbCrLf & vbCrLf & "If you close without saving, these links will most likely break." & vbCrLf & vbCrLf & "Do you want to SAVE the file now to preserve the links?"
                MsgExcelNotRunning = "It looks like the source Excel files are not opened. You need to open the source Excel files first to be able to update your links." & Environment.NewLine & Environment.NewLine & "Please open the source files and try again."
                MsgPowerPointNotRunning = "Looks like PowerPoint is not running. Please launch it first, open a presentation and try again."
                MsgPowerPointWorkbookUnsaved = "Workbook has not been saved. Save it first and try again."
                MsgPowerPointWorkbookReadOnly = "Workbook appears to be in 'Read only' state. Open it in 'Standard' mode and try again."
                MsgPowerPointPresentationReadOnly = "Active presentation appears to be in 'Read only' state. Open it in 'Standard' mode and try again."
                MsgPowerPointWrongSelection = "This feature requires you to select a single chart or range to export it to PowerPoint. Please do so and try again."
                MsgPowerPointExportSuccessful = "Export to Power Point successful."
                MsgPowerPointExportError = "There was an error during export. Please check if your PowerPoint presentation is open, active and NOT locked. In addition, please make sure there is at least one slide in your presentation. Once verified, please try again."
                MsgPowerPointLinkRemoveQuestion = "You are about to remove all PowerPoint links from active workbook. This action cannot be undone. Do you want to continue?"
                MsgPowerPointLinkRemoveSuccess = "All links removed successfully."
                MsgPowerPointLinkRemoveError = "There was an error during link removal. Please try again."
                MsgPowerPointRefreshSuccessful = "Update complete. All links refreshed successfully."
                MsgPowerPointRefreshError = "We could not refresh all links. Please review the marked links for error logs or try updating them manually."
                MsgPowerPointRefreshInfo = "Source mismatch detected. Some links reference sources that may have moved or changed. Please click on specific links to review and fix the connection."
                MsgPowerPointManualRefreshInfo = "Looks like some links require the fix. Please try again using Refresh Manager."
                MsgPowerPointManualRefreshError = "We could not refresh all links. Please try again or use Refresh Manager."
                MsgPowerPointRefreshErrorFatal = "There was a fatal error during refresh. Please try again."
                MsgPowerPointNotCreatedWith = "This object is not connected to any source data."
                MsgPowerPointCouldNotLaunchExcel = "The Excel file could not be opened. It might not be accessible right now or has been deleted. Please try again or open the file manually from the following path:"
                MsgPowerPointNoShapes = "There are no linked objects in the presentation."
                MsgPowerPointConnectionRemoved = "Connections to the source files have been removed."
                MsgPowerPointNoConnection = "Selected image has no connection."
                MsgPowerPointNoConnections = "Selected links have no connections."
                MsgPowerPointRefreshNoSelection = "No links have been selected to refresh. Select some links first and then try again."
                MsgPowerPointDeleteLinksNoSelection = "No links have been selected. Select some links first and then try again."
                MsgPowerPointSelectOnlyOneImage = "Please select only one image to proceed."
                MsgPowerPointExcelDoesNotExist = "It seems that the source Excel files do not exist. Verify that the files exist and try again." & Environment.NewLine & "Location of files:"
                MsgPowerPointExcelLaunchSuccess = "Source Excel files have been opened successfully."
                MsgPowerPointOpenFolderOrFile = "You are about to open single or multiple Excel files. This might be risky if the files are not known to you." & Environment.NewLine & Environment.NewLine & "Click 'Yes' to open files, 'No' to open the folders (safer), or 'Cancel' to do nothing."
                MsgPowerPointSourceChangedSuccessfully = "Source file changed successfully."
                MsgPowerPointSourceChangeNotSelected = "Please select a link to change the source."
                MsgPowerPointNoReplacementLinkSelected = "Please select the link, which you would like to use for update."
                MsgPowerPointReplacementLinkUpdated = "Link has been updated and refreshed successfully."
                MsgPowerPointReplacementLinkUpdateError = "There was unexpected error during link update process. Please try again."
                MsgPowerPointTagGeneralError = "We could not find a correct source for this connection within open files. Please try again."
                MsgPowerPointTagMessageRangeBroken = "The original source inside Excel is broken - it was probably deleted. Please create a new link."
                MsgPowerPointTagMessageRangeMissing = "The source link could not be found in any open file. Please open the correct file or create a new link."
                MsgPowerPointTagMessageChartRangeMissing = "The connection identifier coult not be found in the workbook. Please open another file or create a new link."
                MsgPowerPointTagMessageChartSheetBroken = "The Excel Worksheet containing this chart appears to be deleted. Please open another file or create a new link."
                MsgPowerPointTagMessageChartMissing = "The specific Chart object could not be found on the sheet. Please open another file or create a new link."
                ' The slots {0}, {1} and {2} are filled by String.Format. The single quotes around
                ' {1} and {2} are literal text that appears in the output.
                MsgPowerPointBulkUpdatePrompt = "We found {0} other links pointing to:" & vbCrLf & "'{1}'" & vbCrLf & vbCrLf & "Do you want to update them to:" & vbCrLf & "'{2}'?"
                MsgPowerPointLinkError = "We ran into a problem while updating your links. To ensure accuracy, please check the results and refresh if necessary."
                MsgMailOutlookNotRunning = "Outlook is not running. Please launch it first and try again."
                MsgMailOutlookNotRegistered = "Outlook PelreZo add-in is not registered. Please make sure it has been installed correctly and try again."
                MsgMailOutlookNotEnabled = "Outlook add-in is not enabled. Please enable it first and try again."
                MsgMailOutlookMultipleRanges = "You cannot mail multiple ranges. Please try again."
                MsgMailOutlookMultipleCells = "You cannot select multiple rows and columns at the same time. Please try again."
                MsgMailOutlookWrongMails = "Some of the emails from the selected range look invalid. Do you want to continue?"
                MsgMailOutlookWrongMail = "Email looks invalid. Do you want to continue?"
                MsgMailOutlookMailMultipleRows = "You cannot add an email address manually to multiple rows at once. Please try again."
                MsgMailOutlookNameMultipleRows = "You cannot add a name manually to multiple rows at once. Please try again."
                MsgMailOutlookNameMailSelect = "Please select the mail, which you want to add a name to and try again."
                MsgMailOutlookFileName = "Please type the file name to proceed."
                MsgMailOutlookMailTogetherSeparately = "You have to choose if you want to create an email to all recipients together or to each one separately. Please try again."
                MsgMailOutlookRecipientListEmpty = "The recipient list is empty. Do you want to generate emails with no recipient specified?"
                MsgMailOutlookAddRangeMail = "Select the range with data and e-mail addresses:"
                MsgMailOutlookAddRangeHeader = "Select the header:"
                MsgMailOutlookAddRangeFooter = "Select the footer:"
                MsgMailInputSelectRangeWithEmails = "Please select range with e-mails:"
                MsgMailInputSelectRangeWithNames = "Please select range with names:"
                MsgMailInputTypeTheEmail = "Please type the e-mail below:"
                MsgMailInputTypeTheName = "Please type the name below:"
                MsgNotesAddInput = "Select only one cell to add a note. Please try again."
                MsgNotesFormatInput = "Do you want to change formatting on all notes in selected sheets?"
                MsgNotesDelete = "Do you want to delete ALL comments from the selected sheets?"
                MsgNotesDeleteEmpty = "Do you want to delete ALL empty comments from the selected sheets?"
                MsgNotesDeleteEmptyActive = "Do you want to delete ALL empty comments from the active sheet?"
                MsgNotesDeleteCounter = " comments have been deleted"
                MsgNotesDeleteEmptyCounter = " empty comments have been deleted"
                MsgNotesDeleteInfo = "All comments from the selected range have been deleted."
                MsgInputComment = "How many comments you want to create?"
                MsgInputCommentNumber = "How many comment numbers you want to create?"
                MsgInputCommentMarking = "How many markings you want to create?"
                MsgInputCommentTooLarge = "You cannot create more than 10 comments at once. Please try again."
                MsgInputCommentNumberTooLarge = "You cannot create more than 10 comment numbers at once. Please try again."
                MsgInputCommentMarkingTooLarge = "You cannot create more than 10 markings at once. Please try again."
                MsgCommentText = "Example comment..."
                MsgCopyToClipboard = "Support email address has been copied to the clipboard."
                MsgPivotInRngDest = "It is not allowed to select a pivot table as the destination for your chart. Please select another cell and try again."
                MsgChartCreationError = "There was an error during your chart creation. Please try again."
                MsgVLCreationError = "There was an error during your difference marker creation. Please try again."
                MsgShortcutsAtLeastOneButton = "You need to have at least one button selected for shortcuts to function correctly - either CTRL, SHIFT or ALT. Please try again."
                MsgShortcutsNoButtonInListView = "At least one of your shortcuts does not contain CTRL, SHIFT or ALT. Each shortcut needs at least one of these buttons to function correctly. Please correct the error and try again."
                MsgShortcutsDuplicateSave = "Some of the shortcuts are duplicated. Such a situation may cause activation of only one procedure out of several assigned to that one shortcut. It is recommended to change the shortcuts so that there are no duplicates. Below you will find a list of duplicated shortcuts."
                MsgShortcutsDuplicateSaveEnd = "Do you want to save your shortcuts anyway?"
                MsgBLOBFileNotFound = "File not found."
                MsgBLOBFileNotValid = "Not a valid MS Office file."
                MsgBLOBissue1 = "File contains macros (vbaproject.bin)."
                MsgBLOBissue2 = "Contains ActiveX controls."
                MsgBLOBissue3 = "Contains embedded OLE objects."
                MsgBLOBissue4 = "Contains embedded files (e.g., executables)."
                MsgBLOBissue5 = "Has external data connections."
                MsgBLOBissue6 = "References external files or links."
                MsgBLOBissue7 = "Has query tables (linked to external sources)."
                MsgBLOBissue8 = "Contains custom UI/ribbon definitions."
                MsgBLOBissue9 = "Contains custom XML (could hide payloads)."
                MsgBLOBMissingManifest = "Missing content type manifest."
                MsgBLOBcontainsMacroEnabledParts = "File contains macro-enabled parts: "
                MsgBLOBdifferentTypeOfFile = "File is a different Office type than expected: "
                MsgBLOBMainContentNotFound = "Expected main content part not found. This may not be a valid file of type: "
                MsgBLOBFileNotMatchExpectedFormat = "File type doesn't match the expected format ("
                MsgBLOBErrorAnalyzingFile = "Error while analyzing file: "
                MsgBLOBMessageFirst = "This file may contain potentially unsafe elements:"
                MsgBLOBMessageLast = "Do you want to open it anyway?"
                MsgBLOBFileInvalidFormat = "File is invalid or not a supported Office format."
                MsgBLOBGeneralError = "There was an error while loading your library item. Please try again."
                MsgMultipleStackedChartsNotAllowed = "You cannot use bulk formatting with stacked charts. Please try again."
                UserformNameVarianceHorAbs = "Horizontal absolute variance chart creator"
                UserformNameVarianceHorRel = "Horizontal relative variance chart creator"
                UserformNameVarianceVerAbs = "Vertical absolute variance chart creator"
                UserformNameVarianceVerRel = "Vertical relative variance chart creator"
                UserformNameWaterfallHor = "Horizontal waterfall chart creator"
                UserformNameWaterfallVer = "Vertical waterfall chart creator"
                UserformNameVarianceWaterfallHor = "Horizontal waterfall variance chart creator"
                UserformNameVarianceWaterfallVer = "Vertical waterfall variance chart creator"
                UserformNameVarianceAreaZero = "Area variance chart creator (zero based)"
                UserformNameVarianceArea = "Area variance chart creator"
                UserformNameFootballHor = "Horizontal football field chart creator"
                UserformNameFootballVer = "Vertical football field chart creator"
                ShortcutText = "Shortcut: "
                ShortcutDisabledText = "Shortcut: disabled"
                ShortcutTextActiveStyle = "Active style"
                ShortcutTextSettings = "Settings"
                ShortcutTextLicense = "License manager"
                ShortcutTextAutoScale = "Auto scaling"
                ShortcutCategory1 = "Sheets - selection"
                ShortcutCategory2 = "Sheets - selection"
                ShortcutCategory3 = "Sheets - selection"
                ShortcutCategory4 = "Sheets - selection"
                ShortcutCategory5 = "Sheets - selection"
                ShortcutCategory6 = "Sheets - movement"
                ShortcutCategory7 = "Sheets - movement"
                ShortcutCategory8 = "Sheets - visibility"
                ShortcutCategory9 = "Sheets - visibility"
                ShortcutCategory10 = "Sheets - visibility"
                ShortcutCategory11 = "Sheets - visibility"
                ShortcutCategory12 = "Sheets - visibility"
                ShortcutCategory13 = "Rows - add/remove"
                ShortcutCategory14 = "Rows - add/remove"
                ShortcutCategory15 = "Rows - add/remove"
                ShortcutCategory16 = "Rows - grouping"
                ShortcutCategory17 = "Rows - grouping"
                ShortcutCategory18 = "Rows - grouping"
                ShortcutCategory19 = "Rows - grouping"
                ShortcutCategory20 = "Rows - visibility"
                ShortcutCategory21 = "Rows - visibility"
                ShortcutCategory22 = "Rows - visibility"
                ShortcutCategory23 = "Rows - visibility"
                ShortcutCategory24 = "Rows - visibility"
                ShortcutCategory25 = "Rows - visibility"
                ShortcutCategory26 = "Rows - general"
                ShortcutCategory27 = "Rows - general"
                ShortcutCategory28 = "Columns - add/remove"
                ShortcutCategory29 = "Columns - add/remove"
                ShortcutCategory30 = "Columns - add/remove"
                ShortcutCategory31 = "Columns - grouping"
                ShortcutCategory32 = "Columns - grouping"
                ShortcutCategory33 = "Columns - grouping"
                ShortcutCategory34 = "Columns - grouping"
                ShortcutCategory35 = "Columns - visibility"
                ShortcutCategory36 = "Columns - visibility"
                ShortcutCategory37 = "Columns - visibility"
                ShortcutCategory38 = "Columns - visibility"
                ShortcutCategory39 = "Columns - visibility"
                ShortcutCategory40 = "Columns - visibility"
                ShortcutCategory41 = "Columns - general"
                ShortcutCategory42 = "Columns - general"
                ShortcutCategory43 = "Fills"
                ShortcutCategory44 = "Fills"
                ShortcutCategory45 = "Fills"
                ShortcutCategory46 = "Fills"
                ShortcutCategory47 = "Fonts"
                ShortcutCategory48 = "Fonts"
                ShortcutCategory49 = "Fonts"
                ShortcutCategory50 = "Fonts"
                ShortcutCategory51 = "Fonts"
                ShortcutCategory52 = "Fonts"
                ShortcutCategory53 = "Fonts"
                ShortcutCategory54 = "Fonts"
                ShortcutCategory55 = "Fonts"
                ShortcutCategory56 = "Borders"
                ShortcutCategory57 = "Borders"
                ShortcutCategory58 = "Borders"
                ShortcutCategory59 = "Borders"
                ShortcutCategory60 = "Borders"
                ShortcutCategory61 = "Borders"
                ShortcutCategory62 = "Borders"
                ShortcutCategory63 = "Borders"
                ShortcutCategory64 = "Alignments"
                ShortcutCategory65 = "Alignments"
                ShortcutCategory66 = "Alignments"
                ShortcutCategory67 = "Alignments"
                ShortcutCategory68 = "Alignments"
                ShortcutCategory69 = "Decimal points"
                ShortcutCategory70 = "Decimal points"
                ShortcutCategory71 = "Decimal points"
                ShortcutCategory72 = "Decimal points"
                ShortcutCategory73 = "Number formats"
                ShortcutCategory74 = "Number formats"
                ShortcutCategory75 = "Number formats"
                ShortcutCategory76 = "Number formats"
                ShortcutCategory77 = "Number formats"
                ShortcutCategory78 = "Number formats"
                ShortcutCategory79 = "Number formats"
                ShortcutCategory80 = "Footnotes"
                ShortcutCategory81 = "Footnotes"
                ShortcutCategory82 = "Footnotes"
                ShortcutCategory83 = "Footnotes"
                ShortcutCategory84 = "View"
                ShortcutCategory85 = "View"
                ShortcutCategory86 = "View"
                ShortcutCategory87 = "View"
                ShortcutCategory88 = "View"
                ShortcutCategory89 = "View"
                ShortcutCategory90 = "View"
                ShortcutCategory91 = "Fast fill"
                ShortcutCategory92 = "Fast fill"
                ShortcutCategory93 = "Formula audit"
                ShortcutCategory94 = "Formula audit"
                ShortcutCategory95 = "Formula audit"
                ShortcutCategory96 = "Misc"
                ShortcutCategory97 = "Misc"
                ShortcutCategory98 = "Misc"
                ShortcutCategory99 = "Misc"
                ShortcutCategory100 = "Misc"
                ShortcutCategory101 = "Misc"
                ShortcutCategory102 = "Notes"
                ShortcutCategory103 = "Notes"
                ShortcutCategory104 = "Notes"
                ShortcutCategory105 = "Notes"
                ShortcutCategory106 = "Notes"
                ShortcutCategory107 = "Notes"
                ShortcutCategory108 = "Notes"
                ShortcutCategory109 = "Notes"
                ShortcutCategory110 = "Page settings"
                ShortcutCategory111 = "Page settings"
                ShortcutCategory112 = "Page settings"
                ShortcutCategory113 = "Page settings"
                ShortcutCategory114 = "Charts - timeline"
                ShortcutCategory115 = "Charts - timeline"
                ShortcutCategory116 = "Charts - timeline"
                ShortcutCategory117 = "Charts - timeline"
                ShortcutCategory118 = "Charts - timeline"
                ShortcutCategory119 = "Charts - timeline"
                ShortcutCategory120 = "Charts - timeline"
                ShortcutCategory121 = "Charts - timeline"
                ShortcutCategory122 = "Charts - timeline"
                ShortcutCategory123 = "Charts - timeline"
                ' 178 and 179 are written here among the timeline categories, out of numeric
                ' order. When editing, search by index, not by position.
                ShortcutCategory178 = "Charts - timeline"
                ShortcutCategory179 = "Charts - timeline"
                ' The structure block starts at 124 and also includes 180 and 181, written after
                ' 130.
                ShortcutCategory124 = "Charts - structure"
                ShortcutCategory125 = "Charts - structure"
                ShortcutCategory126 = "Charts - structure"
                ShortcutCategory127 = "Charts - structure"
                ShortcutCategory128 = "Charts - structure"
                ShortcutCategory129 = "Charts - structure"
                ShortcutCategory130 = "Charts - structure"
                ShortcutCategory180 = "Charts - structure"
                ShortcutCategory181 = "Charts - structure"
                ShortcutCategory131 = "Chart scaling"
                ShortcutCategory132 = "Chart scaling"
                ShortcutCategory133 = "Chart scaling"
                ShortcutCategory134 = "Chart scaling - groups"
                ShortcutCategory135 = "Chart scaling - groups"
                ShortcutCategory136 = "Chart scaling - groups"
                ShortcutCategory137 = "Chart scaling - groups"
                ShortcutCategory138 = "Chart scaling - groups"
                ShortcutCategory139 = "Chart scaling - groups"
                ShortcutCategory140 = "Chart scaling - groups"
                ShortcutCategory141 = "Chart scaling - groups"
                ShortcutCategory142 = "Chart scaling - groups"
                ShortcutCategory143 = "Chart scaling - groups"
                ShortcutCategory144 = "Chart scaling - groups"
                ShortcutCategory145 = "Chart scaling - groups"
                ShortcutCategory146 = "Chart scaling - groups"
                ShortcutCategory147 = "Chart scaling - groups"
                ShortcutCategory148 = "Chart scaling - groups"
                ShortcutCategory149 = "Chart scaling - groups"
                ShortcutCategory150 = "Chart scaling - groups"
                ShortcutCategory151 = "Chart scaling - groups"
                ShortcutCategory152 = "Chart scaling - groups"
                ShortcutCategory153 = "Chart scaling - groups"
                ShortcutCategory154 = "Chart selection"
                ShortcutCategory155 = "Chart data source"
                ShortcutCategory156 = "Chart sizing"
                ShortcutCategory157 = "Chart sizing"
                ShortcutCategory158 = "Chart sizing"
                ShortcutCategory159 = "Chart sizing"
                ShortcutCategory160 = "Chart sizing"
                ShortcutCategory161 = "Chart sizing"
                ShortcutCategory162 = "Chart sizing"
                ShortcutCategory163 = "Chart formats"
                ShortcutCategory164 = "Chart labels"
                ShortcutCategory165 = "Difference marker"
                ShortcutCategory166 = "Difference marker"
                ShortcutCategory167 = "Tables"
                ShortcutCategory168 = "Exports to files"
                ShortcutCategory169 = "Exports to files"
                ShortcutCategory170 = "Export to PPT"
                ShortcutCategory171 = "Export to PPT"
                ' 182 is placed with the PowerPoint export entries, after 171.
                ShortcutCategory182 = "Export to PPT"
                ShortcutCategory172 = "Visual comments"
                ShortcutCategory173 = "Visual comments"
                ShortcutCategory174 = "Visual comments"
                ShortcutCategory175 = "Visual comments"
                ShortcutCategory176 = "Visual comments"
                ' Last category entry. By this point each index from 1 to 182 has been assigned
                ' exactly once.
                ShortcutCategory177 = "Template library"
                ShortcutName1 = "Select first sheet"
                ShortcutName2 = "Select last sheet"
                ShortcutName3 = "Select next sheet"
                ShortcutName4 = "Select previous sheet"
                ShortcutName5 = "Select particular sheet"
                ShortcutName6 = "Move sheet forward"
                ShortcutName7 = "Move sheet backward"
                ShortcutName8 = "Show all sheets"
                ShortcutName9 = "Hide selected sheets"
                ShortcutName10 = "Hide very hidden sheets"
                ShortcutName11 = "Very hide selected sheets"
                ShortcutName12 = "Very hide hidden sheets"
                ShortcutName13 = "Insert row"
                ShortcutName14 = "Delete row"
                ShortcutName15 = "Delete blank rows"
                ShortcutName16 = "Group rows"
                ShortcutName17 = "Ungroup rows"
                ShortcutName18 = "Expand rows"
                ShortcutName19 = "Collapse rows"
                ShortcutName20 = "Hide rows"
                ShortcutName21 = "Unhide rows"
                ShortcutName22 = "Replace hidden rows with grouped (all)"
                ShortcutName23 = "Replace hidden rows with grouped (selected)"
                ShortcutName24 = "Replace grouped rows with hidden (all)"
                ShortcutName25 = "Replace grouped rows with hidden (selected)"
                ShortcutName26 = "Rows height cycle"
                ShortcutName27 = "Autofit rows"
                ShortcutName28 = "Insert column"
                ShortcutName29 = "Delete column"
                ShortcutName30 = "Delete blank columns"
                ShortcutName31 = "Group columns"
                ShortcutName32 = "Ungroup columns"
                ShortcutName33 = "Expand columns"
                ShortcutName34 = "Collapse columns"
                ShortcutName35 = "Hide columns"
                ShortcutName36 = "Unhide columns"
                ShortcutName37 = "Replace hidden columns with grouped (all)"
                ShortcutName38 = "Replace hidden columns with grouped (selected)"
                ShortcutName39 = "Replace grouped columns with hidden (all)"
                ShortcutName40 = "Replace grouped columns with hidden (selected)"
                ShortcutName41 = "Columns width cycle"
                ShortcutName42 = "Autofit columns"
                ShortcutName43 = "Fill color cycle"
                ShortcutName44 = "Remove fill"
                ShortcutName45 = "Fill alternate columns"
                ShortcutName46 = "Fill alternate rows"
                ShortcutName47 = "Font color cycle"
                ShortcutName48 = "Font default color"
                ShortcutName49 = "Font style cycle"
                ShortcutName50 = "Font size cycle"
                ShortcutName51 = "Font increase size"
                ShortcutName52 = "Font decrease size"
                ShortcutName53 = "Font underline cycle"
                ShortcutName54 = "Font case style cycle"
                ShortcutName55 = "Wrap text"
                ShortcutName56 = "Border top cycle"
                ShortcutName57 = "Border bottom cycle"
                ShortcutName58 = "Border left cycle"
                ShortcutName59 = "Border right cycle"
                ShortcutName60 = "Border around cycle"
                ShortcutName61 = "Clear borders"
                ShortcutName62 = "Border color cycle"
                ShortcutName63 = "Border default color"
                ShortcutName64 = "Alignment - horizontal cycle"
                ShortcutName65 = "Alignment - vertical cycle"
                ShortcutName66 = "Alignment - center cycle"
                ShortcutName67 = "Indent left"
                ShortcutName68 = "Indent right"
                ShortcutName69 = "Add decimal point"
                ShortcutName70 = "Remove decimal point"
                ShortcutName71 = "Shift decimal to the left"
                ShortcutName72 = "Shift decimal to the right"
                ShortcutName73 = "General format cycle"
                ShortcutName74 = "Currency format cycle"
                ShortcutName75 = "Percentage format cycle"
                ShortcutName76 = "Multiple format cycle"
                ShortcutName77 = "Date format cycle"
                ShortcutName78 = "Ratio format cycle"
                ShortcutName79 = "Custom format cycle"
                ShortcutName80 = "Footnotes insert cycle"
                ShortcutName81 = "Footnotes delete"
                ShortcutName82 = "Footnotes show"
                ShortcutName83 = "Footnotes hide"
                ShortcutName84 = "Zoom In"
                ShortcutName85 = "Zoom Out"
                ShortcutName86 = "Gridlines"
                ShortcutName87 = "Maximize view"
                ShortcutName88 = "Reset view"
                ShortcutName89 = "Freeze/Unfreeze panes"
                ShortcutName90 = "Split/Unsplit window"
                ShortcutName91 = "Fast fill right"
                ShortcutName92 = "Fast fill down"
                ShortcutName93 = "Show all precedents"
                ShortcutName94 = "Show all dependents"
                ShortcutName95 = "Clear arrows"
                ShortcutName96 = "If error wrap"
                ShortcutName97 = "Anchor formulas"
                ShortcutName98 = "Comment out cell"
                ShortcutName99 = "Remove unnecessary spaces"
                ShortcutName100 = "Flip sign"
                ShortcutName101 = "Replace named ranges"
                ShortcutName102 = "Add note"
                ShortcutName103 = "Format notes"
                ShortcutName104 = "Delete notes"
                ShortcutName105 = "Delete empty notes"
                ShortcutName106 = "Show notes on all sheets"
                ShortcutName107 = "Show notes on selected sheets"
                ShortcutName108 = "Hide notes on all sheets"
                ShortcutName109 = "Hide notes on selected sheets"
                ShortcutName110 = "Set print area (active sheet)"
                ShortcutName111 = "Set print area (selected sheets)"
                ShortcutName112 = "Remove print area"
                ShortcutName113 = "Show/Hide page breaks"
                ShortcutName114 = "Add column chart"
                ShortcutName115 = "Add line chart"
                ShortcutName116 = "Add step chart"
                ShortcutName117 = "Add waterfall chart (horizontal)"
                ShortcutName118 = "Add absolute variance chart (horizontal)"
                ShortcutName119 = "Add relative variance chart (horizontal)"
                ShortcutName120 = "Add waterfall variance chart (horizontal)"
                ShortcutName121 = "Add area variance chart (zero based)"
                ShortcutName122 = "Add area variance chart"
                ShortcutName123 = "Add football field chart (horizontal)"
                ' Same out-of-order placement as in the category block, so names and categories
                ' stay aligned by index.
                ShortcutName178 = "Add stacked column chart"
                ShortcutName179 = "Add 100% stacked column chart"
                ShortcutName124 = "Add bar chart"
                ShortcutName125 = "Add waterfall chart (vertical)"
                ShortcutName126 = "Add absolute variance chart (vertical)"
                ShortcutName127 = "Add relative variance chart (vertical)"
                ShortcutName128 = "Add waterfall variance chart (vertical)"
                ShortcutName129 = "Add football field chart (vertical)"
                ShortcutName130 = "Add tornado chart"
                ShortcutName180 = "Add stacked bar chart"
                ShortcutName181 = "Add 100% stacked bar chart"
                ShortcutName131 = "Change chart scale"
                ShortcutName132 = "Reset chart scale"
                ShortcutName133 = "Unify scale between charts"
                ShortcutName134 = "Set scale group '1' - relative"
                ShortcutName135 = "Set scale group '1' - fixed"
                ShortcutName136 = "Set scale group '2' - relative"
                ShortcutName137 = "Set scale group '2' - fixed"
                ShortcutName138 = "Set scale group '3' - relative"
                ShortcutName139 = "Set scale group '3' - fixed"
                ShortcutName140 = "Set scale group '4' - relative"
                ShortcutName141 = "Set scale group '4' - fixed"
                ShortcutName142 = "Set scale group '5' - relative"
                ShortcutName143 = "Set scale group '5' - fixed"
                ShortcutName144 = "Set scale group '6' - relative"
                ShortcutName145 = "Set scale group '6' - fixed"
                ShortcutName146 = "Set scale group '7' - relative"
                ShortcutName147 = "Set scale group '7' - fixed"
                ShortcutName148 = "Set scale group '8' - relative"
                ShortcutName149 = "Set scale group '8' - fixed"
                ShortcutName150 = "Set scale group '9' - relative"
                ShortcutName151 = "Set scale group '9' - fixed"
                ShortcutName152 = "Remove scale group"
                ShortcutName153 = "Unify scale between scale groups"
                ShortcutName154 = "Select all charts"
                ShortcutName155 = "Change charts data source"
                ShortcutName156 = "Copy selected chart to range"
                ShortcutName157 = "Check chart size"
                ShortcutName158 = "Set chart custom size"
                ShortcutName159 = "Resize chart to default size"
                ShortcutName160 = "Resize chart to custom size and align left"
                ShortcutName161 = "Resize chart to custom size and align top"
                ShortcutName162 = "Resize chart to custom size and stack"
                ShortcutName163 = "Change chart formatting"
                ShortcutName164 = "Change chart labels formatting"
                ShortcutName165 = "Add difference marker to chart"
                ShortcutName166 = "Edit difference marker"
                ShortcutName167 = "Launch a table creator"
                ShortcutName168 = "Export as PDF"
                ShortcutName169 = "Export as Image"
                ShortcutName170 = "Export as image to PPT"
                ShortcutName171 = "Export as linked image to PPT"
                ' Index 182 is again placed with the PowerPoint exports.
                ShortcutName182 = "Remove PowerPoint links"
                ShortcutName172 = "Add whole comment"
                ShortcutName173 = "Add comment number only"
                ShortcutName174 = "Add comment marking only"
                ShortcutName175 = "Align all comments to the left"
                ShortcutName176 = "Align all comments to the top"
                ShortcutName177 = "Launch the library"
                ' Tooltips use the same index layout as ShortcutName, including 178 to 182 placed
                ' within their groups.
                ButtonTip1 = "Selects the first sheet"
                ButtonTip2 = "Selects the last sheet"
                ButtonTip3 = "Selects the next sheet"
                ButtonTip4 = "Selects the previous sheet"
                ButtonTip5 = "Shows small context menu and allows to choose one of the sheets"
                ButtonTip6 = "Moves the active sheet forward"
                ButtonTip7 = "Moves the active sheet backward"
                ButtonTip8 = "Shows all sheets"
                ButtonTip9 = "Hides all very hidden sheets"
                ButtonTip10 = "Changes the state of all very hidden sheets to hidden"
                ButtonTip11 = "Changes the state of all selected sheets to very hidden"
                ButtonTip12 = "Changes the state of all hidden sheets to very hidden"
                ButtonTip13 = "Inserts rows"
                ButtonTip14 = "Deletes rows"
                ButtonTip15 = "Deletes blank rows from selection"
                ButtonTip16 = "Groups all selected rows"
                ButtonTip17 = "Ungroups all rows in selection"
                ButtonTip18 = "Expands all selected rows"
                ButtonTip19 = "Collapses all selected rows"
                ButtonTip20 = "Hides selected rows"
                ButtonTip21 = "Unhide hidden rows in selection"
                ButtonTip22 = "Replaces all hidden rows with grouped"
                ButtonTip23 = "Replaces selected hidden rows with grouped"
                ButtonTip24 = "Hides all grouped rows"
                ButtonTip25 = "Hides selected grouped rows"
                ButtonTip26 = "Cycles through user-defined row heights"
                ButtonTip27 = "Autofit selected rows"
                ButtonTip28 = "Inserts columns"
                ButtonTip29 = "Deletes columns"
                ButtonTip30 = "Deletes blank columns from selection"
                ButtonTip31 = "Groups all selected columns"
                ButtonTip32 = "Ungroups all columns in selection"
                ButtonTip33 = "Expands all selected columns"
                ButtonTip34 = "Collapses all selected columns"
                ButtonTip35 = "Hides selected columns"
                ButtonTip36 = "Unhide hidden columns in selection"
                ButtonTip37 = "Replaces all hidden columns with grouped"
                ButtonTip38 = "Replaces selected hidden columns with grouped"
                ButtonTip39 = "Hides all grouped columns"
                ButtonTip40 = "Hides selected grouped columns"
                ButtonTip41 = "Cycles through user-defined column widths"
                ButtonTip42 = "Autofit selected columns"
                ButtonTip43 = "Cycles through different fill colors"
                ButtonTip44 = "Removes fill from the selected range"
                ButtonTip45 = "Fills alternate columns"
                ButtonTip46 = "Fills alternate rows"
                ButtonTip47 = "Cycles through user-defined font colors"
                ButtonTip48 = "Changes font color to default"
                ButtonTip49 = "Cycles through user-defined font styles"
                ButtonTip50 = "Cycles through user-defined font sizes"
                ButtonTip51 = "Increases font size in the selection"
                ButtonTip52 = "Decreases font size in the selection"
                ButtonTip53 = "Cycles through user-defined font underline styles"
                ButtonTip54 = "Cycles through user-defined font case styles"
                ButtonTip55 = "Wraps text in the selection"
                ButtonTip56 = "Cycles through user-defined top border styles"
                ButtonTip57 = "Cycles through user-defined bottom border styles"
                ButtonTip58 = "Cycles through user-defined left border styles"
                ButtonTip59 = "Cycles through user-defined right border styles"
                ButtonTip60 = "Cycles through user-defined around border styles"
                ButtonTip61 = "Clears all borders in selection"
                ButtonTip62 = "Cycles through user-defined border colors"
                ButtonTip63 = "Changes borders color to default"
                ButtonTip64 = "Cycles through user-defined horizontal alignment types"
                ButtonTip65 = "Cycles through user-defined vertical alignment types"
                ButtonTip66 = "Cycles through user-defined center alignment types"
                ButtonTip67 = "Indents the selected text from the left"
                ButtonTip68 = "Indents the selected text from the right"
                ButtonTip69 = "Adds decimal point"
                ButtonTip70 = "Removes decimal point"
                ButtonTip71 = "Shifts decimal point to the left"
                ButtonTip72 = "Shifts decimal point to the right"
                ButtonTip73 = "Cycles through user-defined general number formats"
                ButtonTip74 = "Cycles through user-defined currency number formats"
                ButtonTip75 = "Cycles through user-defined percentage number formats"
                ButtonTip76 = "Cycles through user-defined multiple number formats"
                ButtonTip77 = "Cycles through user-defined date number formats"
                ButtonTip78 = "Cycles through user-defined ratio number formats"
                ButtonTip79 = "Cycles through user-defined custom number formats"
                ButtonTip80 = "Inserts a footnote in the selected text"
                ButtonTip81 = "Deletes a footnotes from the selected text"
                ButtonTip82 = "Shows all footnotes in the selection"
                ButtonTip83 = "Hides all footnotes in the selection"
                ButtonTip84 = "Zooms in"
                ButtonTip85 = "Zooms out"
                ButtonTip86 = "Shows / Hides gridlines"
                ButtonTip87 = "Maximizes view based on user-defined settings"
                ButtonTip88 = "Resets view to default"
                ButtonTip89 = "Freezes / Unfreezes panes"
                ButtonTip90 = "Splits / Unsplis application window"
                ButtonTip91 = "Fast fills right"
                ButtonTip92 = "Fast fills down"
                ButtonTip93 = "Shows all formula precedents"
                ButtonTip94 = "Shows all formula dependents"
                ButtonTip95 = "Clear all precedents/dependents arrows"
                ButtonTip96 = "Wraps selected formulas with 'IFERROR()' function"
                ButtonTip97 = "Anchor all cell references in selected formulas"
                ButtonTip98 = "Comments out selected range"
                ButtonTip99 = "Removes unnecessary spaces from the selection"
                ButtonTip100 = "Flips sign"
                ButtonTip101 = "Replaces named ranges in the selection"
                ButtonTip102 = "Adds note"
                ButtonTip103 = "Cycles through user-defined note formats"
                ButtonTip104 = "Deletes all notes from the selection"
                ButtonTip105 = "Deletes all empty notes from the selection"
                ButtonTip106 = "Shows all notes on all sheets"
                ButtonTip107 = "Shows all notes on selected sheets"
                ButtonTip108 = "Hides all notes on all sheets"
                ButtonTip109 = "Hides all notes on selected sheets"
                ButtonTip110 = "Sets active sheet's print area"
                ButtonTip111 = "Sets print area on all selected sheets"
                ButtonTip112 = "Removes print area from selection"
                ButtonTip113 = "Shows / Hides page breaks"
                ButtonTip114 = "Creates a columns chart"
                ButtonTip115 = "Creates a line chart"
                ButtonTip116 = "Creates a step chart"
                ButtonTip117 = "Creates a horizontal waterfall chart"
                ButtonTip118 = "Creates a horizontal absolute variance chart"
                ButtonTip119 = "Creates a horizontal relative variance chart"
                ButtonTip120 = "Creates a horizontal waterfall variance chart"
                ButtonTip121 = "Creates an area variance chart (zero based)"
                ButtonTip122 = "Creates an area variance chart"
                ButtonTip123 = "Creates a horizontal football chart"
                ButtonTip178 = "Creates a stacked column chart"
                ButtonTip179 = "Creates a 100% stacked column chart"
                ButtonTip124 = "Creates a bar chart"
                ButtonTip125 = "Creates a vertical waterfall chart"
                ButtonTip126 = "Creates a vertical absolute variance chart"
                ButtonTip127 = "Creates a vertical relative variance chart"
                ButtonTip128 = "Creates a vertical waterfall variance chart"
                ButtonTip129 = "Creates a vertical football chart"
                ButtonTip130 = "Creates a tornado chart"
                ButtonTip180 = "Creates a stacked bar chart"
                ButtonTip181 = "Creates a 100% stacked bar chart"
                ButtonTip131 = "Changes scales of selected charts"
                ButtonTip132 = "Resets scales of selected charts"
                ButtonTip133 = "Unifies scaling between all selected charts"
                ButtonTip134 = "Sets chart's scale group to '1' - relative"
                ButtonTip135 = "Sets chart's scale group to '1' - fixed"
                ButtonTip136 = "Sets chart's scale group to '2' - relative"
                ButtonTip137 = "Sets chart's scale group to '2' - fixed"
                ButtonTip138 = "Sets chart's scale group to '3' - relative"
                ButtonTip139 = "Sets chart's scale group to '3' - fixed"
                ButtonTip140 = "Sets chart's scale group to '4' - relative"
                ButtonTip141 = "Sets chart's scale group to '4' - fixed"
                ButtonTip142 = "Sets chart's scale group to '5' - relative"
                ButtonTip143 = "Sets chart's scale group to '5' - fixed"
                ButtonTip144 = "Sets chart's scale group to '6' - relative"
                ButtonTip145 = "Sets chart's scale group to '6' - fixed"
                ButtonTip146 = "Sets chart's scale group to '7' - relative"
                ButtonTip147 = "Sets chart's scale group to '7' - fixed"
                ButtonTip148 = "Sets chart's scale group to '8' - relative"
                ButtonTip149 = "Sets chart's scale group to '8' - fixed"
                ButtonTip150 = "Sets chart's scale group to '9' - relative"
                ButtonTip151 = "Sets chart's scale group to '9' - fixed"
                ButtonTip152 = "Removes scale groups from selected charts"
                ButtonTip153 = "Unifies scaling for all scaling groups on the active sheet"
                ButtonTip154 = "Selects all charts"
                ButtonTip155 = "Changes charts data source"
                ButtonTip156 = "Copies selected chart to the selected range"
                ButtonTip157 = "Checks chart size"
                ButtonTip158 = "Sets chart size to custom one"
                ButtonTip159 = "Resizes selected charts to their default size"
                ButtonTip160 = "Resizes selected charts to custom size and aligns them to the left"
                ButtonTip161 = "Resizes selected charts to custom size and aligns them to the top"
                ButtonTip162 = "Resizes selected charts to custom size and stacks them in user-defined number of columns/rows"
                ButtonTip163 = "Changes formatting of the selected chart"
                ButtonTip164 = "Changes label formatting of the selected chart"
                ButtonTip165 = "Adds difference marker to the selected chart"
                ButtonTip166 = "Edits difference marker on the selected chart"
                ButtonTip167 = "Launches a table creator"
                ButtonTip168 = "Exports selected range as PDF"
                ButtonTip169 = "Exports selected range as Image"
                ButtonTip170 = "Exports the selection as image to the PowerPoint"
                ButtonTip171 = "Exports the selection as linked image to the PowerPoint"
                ButtonTip182 = "Removes all PowerPoint links from the workbook"
                ButtonTip172 = "Adds comments on active sheet"
                ButtonTip173 = "Adds comment's number on active sheet"
                ButtonTip174 = "Adds comment's marking on active sheet"
                ButtonTip175 = "Aligns all comments to the left"
                ButtonTip176 = "Aligns all comments to the top"
                ButtonTip177 = "Launches the built-in library that stores your own created elements"
                ButtonTipSpecial1 = "Allows to select active style of your visuals"
                ButtonTipSpecial2 = "Allows to change appllication settings"
                ButtonTipSpecial3 = "Allows to manage your license"
                ButtonTipSpecial4 = "Turns on/off auto scaling of charts"
                ' The environment texts share one closing sentence. Adding an environment means
                ' declaring a new field with the others and assigning it here.
                LicenseIsVM = "Your license does not cover the activation on Virtual Machine. You need to purchase the correct license type to use the application in this environment."
                LicenseIsTERMINAL = "Your license does not cover the activation on Terminal Server (like citrix) or VPN access. You need to purchase the correct license type to use the application in this environment."
                LicenseIsDOCKER = "Your license does not cover the activation on Docker. You need to purchase the correct license type to use the application in this environment."
                LicenseIsHYPERV = "Your license does not cover the activation on HyperV. You need to purchase the correct license type to use the application in this environment."
                LicenseIsKVM = "Your license does not cover the activation on KVM. You need to purchase the correct license type to use the application in this environment."
                LicenseIsVIRTUALBOX = "Your license does not cover the activation on Virtual Box. You need to purchase the correct license type to use the application in this environment."
                LicenseIsVMWARE = "Your license does not cover the activation on VM Ware. You need to purchase the correct license type to use the application in this environment."
                LicenseIsUWP = "Your license does not cover the activation on UWP. You need to purchase the correct license type to use the application in this environment."
                LicenseOfflinePeriodExceeded = "Your allowed offline usage period has ended. To continue, please connect to the internet and restart the application." & vbCrLf & vbCrLf & " Error: {0}"
                LicenseFailedReason = "Activation failed for the following reason: "
            Catch ex As Exception
                ' Logs the exception and swallows it. Callers, Load included, carry on as if EN
                ' had succeeded.
                Log.Error(ex, "Error during reloading EN language strings and settings")
            End Try
        End Sub

        ''' <summary>
        ''' Target of Load's "French" case.
        ''' </summary>
        Public Shared Sub FR()
        End Sub

        ''' <summary>
        ''' Target of Load's "Italian" case.
        ''' </summary>
        Public Shared Sub IT()
        End Sub

        ''' <summary>
        ''' Target of Load's "Polish" case.
        ''' </summary>
        Public Shared Sub PL()
        End Sub

        ''' <summary>
        ''' Target of Load's "Portuguese" case.
        ''' </summary>
        Public Shared Sub PT()
        End Sub

        ''' <summary>
        ''' Target of Load's "Russian" case.
        ''' </summary>
        Public Shared Sub RU()
        End Sub

    End Class

#End Region

End Class

#Region "Field Class for Language Changer"


#End Region
