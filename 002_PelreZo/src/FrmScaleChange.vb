Imports NLog

''' <summary>
''' The scale dialog of the ribbon's and context menu's "Change scale" and of shortcut 131: the
''' minimum and maximum typed here are applied to the value axis of the selected add-in chart(s)
''' by VELBENO_Scale.Change. The callers have already passed CheckChart, so the selection is the
''' add-in's.
''' </summary>
Partial Public Class FrmScaleChange
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
    End Sub

    ''' <summary>
    ''' The loaded flag keeps the shortcuts from opening a second dialog while this one is open; it
    ''' is cleared in FormClosed.
    ''' </summary>
    Private Sub FrmScaleChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VELBENO_Language.IsFormLoadedVELBENO = True
        TxtMin.Focus()
    End Sub

    Private Sub FrmScaleChange_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
        ' A dialog the callers never dispose is finalized later; without an owner then, its
        ' finalizer leaves the window that opened it alone (Mono lays that window out again).
        Me.Owner = Nothing
    End Sub

    ''' <summary>
    ''' Both values must be given and be numbers, and the maximum must lie above the minimum;
    ''' otherwise the message names the faulty box, which gets the focus, and the dialog stays
    ''' open. Valid values go to VELBENO_Scale.Change and the dialog closes with OK.
    ''' </summary>
    Private Sub BtnChange_Click(sender As Object, e As EventArgs) Handles BtnChange.Click
        Log.InfoExtended("BEG", "BtnChange_Click")
        Try
            Dim min As Double
            Dim max As Double

            If TxtMin.Text.Trim() = "" Then
                Refuse(TxtMin, VELBENO_Language.MsgScaleNoMin)
                Exit Try
            End If
            If Not FrmResize.TryReadNumber(TxtMin.Text, min) Then
                Refuse(TxtMin, VELBENO_Language.MsgScaleMinWrong)
                Exit Try
            End If
            If TxtMax.Text.Trim() = "" Then
                Refuse(TxtMax, VELBENO_Language.MsgScaleNoMax)
                Exit Try
            End If
            ' A maximum not above the minimum would give Excel an empty axis range.
            If Not FrmResize.TryReadNumber(TxtMax.Text, max) OrElse max <= min Then
                Refuse(TxtMax, VELBENO_Language.MsgScaleMaxWrong)
                Exit Try
            End If

            Cursor.Current = Cursors.WaitCursor
            VELBENO_ChartsMisc.VELBENO_Scale.Change(min, max)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnChange_Click event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnChange_Click")
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Shared Sub Refuse(box As TextBox, message As String)
        MsgBox(message, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        box.Focus()
        box.SelectAll()
    End Sub

End Class
