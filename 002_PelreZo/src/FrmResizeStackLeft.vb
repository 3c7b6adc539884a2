Imports NLog

''' <summary>
''' The "Resize and align left" dialog (ribbon, context menu, shortcut 160): the selected add-in
''' charts get the width and height typed here (0 keeps a chart's own) and Resize_Stack_Left
''' stacks them downwards from the destination cell,
''' all on its left edge.
''' </summary>
Partial Public Class FrmResizeStackLeft
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
    End Sub

    Private Sub FrmResizeStackLeft_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VELBENO_Language.IsFormLoadedVELBENO = True
        FrmResize.FillSize(TxtWidth, TxtHeight)
        FrmResize.FillDestination(TxtDest)
        TxtWidth.Focus()
    End Sub

    Private Sub FrmResizeStackLeft_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
        ' A dialog the callers never dispose is finalized later; without an owner then, its
        ' finalizer leaves the window that opened it alone (Mono lays that window out again).
        Me.Owner = Nothing
    End Sub

    Private Sub BtnStack_Click(sender As Object, e As EventArgs) Handles BtnStack.Click
        Log.InfoExtended("BEG", "BtnStack_Click")
        Try
            Dim width As Double
            Dim height As Double
            Dim dest As String = ""
            If Not FrmResize.ReadSize(TxtWidth, TxtHeight, width, height) Then Exit Try
            If Not FrmResize.ReadDestination(TxtDest, dest) Then Exit Try

            Cursor.Current = Cursors.WaitCursor
            VELBENO_ChartsMisc.VELBENO_Resize.Resize_Stack_Left(width, height, dest)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnStack_Click event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnStack_Click")
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

End Class
