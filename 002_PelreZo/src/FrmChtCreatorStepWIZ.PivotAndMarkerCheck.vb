' Validates the chart wizard's pivot and marker inputs before the wizard goes on, returning False
' and showing a localized message box for the first empty required field. Both checks set the
' shared Chk flag when they reject input. Both also log any exception through the shared NLog
' logger instead of passing it on.
Imports PelreZo.Connection
Imports NLog

Partial Public Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Shared by every instance of the form. Both checks set it to True on rejection, and nothing
    ''' here resets it.
    ''' </summary>
    Private Shared Chk As Boolean

#Region "Check Pivot - councerpart in FrmChtCreator"

    Private Function PivotCheck() As Boolean
        Dim Booleen As Boolean = True
        Try
            ' With pivot mode off, the result is False with no message and Chk left unchanged, so
            ' False alone does not mean a message was shown.
            If RadioPivot.Checked = False Then Booleen = False
            If RadioPivot.Checked Then
                If CbxDataPivotName.Text = "" Then MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CbxDataPivotName1.Text = "" Then MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CbxDataPivotFormat1.Text = "" Then MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine2.Checked Then If CbxDataPivotName2.Text = "" Then MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine2.Checked Then If CbxDataPivotFormat2.Text = "" Then MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine3.Checked Then If CbxDataPivotName3.Text = "" Then MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine3.Checked Then If CbxDataPivotFormat3.Text = "" Then MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine4.Checked Then If CbxDataPivotName4.Text = "" Then MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine4.Checked Then If CbxDataPivotFormat4.Text = "" Then MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine5.Checked Then If CbxDataPivotName5.Text = "" Then MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine5.Checked Then If CbxDataPivotFormat5.Text = "" Then MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine6.Checked Then If CbxDataPivotName6.Text = "" Then MsgBox(VELBENO_Language.MsgPivotDataEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
                If CheckPivotLine6.Checked Then If CbxDataPivotFormat6.Text = "" Then MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
            End If
        Catch ex As Exception
            ' After logging, it returns whatever Booleen held, so an exception raised before any
            ' field fails still yields True.
            Log.Error(ex, "Error in PivotCheck function")
        End Try
        Return Booleen
    End Function


    ''' <summary>
    ''' Receives a combo box's text rather than the control. Only an exact empty string is rejected,
    ''' so whitespace passes, and the pivot-format message is reused for markers.
    ''' </summary>
    Private Function MarkerCheck(combobox As String) As Boolean
        Dim Booleen As Boolean = True
        Try
            If combobox = "" Then MsgBox(VELBENO_Language.MsgPivotFormatEmpty, vbInformation, VELBENO_Language.MsgBoxTITLE) : Booleen = False : Chk = True : Return Booleen
        Catch ex As Exception
            Log.Error(ex, "Error in MarkerCheck function")
        End Try
        Return Booleen
    End Function

#End Region


End Class
