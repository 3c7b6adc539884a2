Imports NLog

''' <summary>
''' The "Resize and stack" dialog (ribbon, context menu, shortcut 162): the selected add-in charts
''' get the width and height typed here (0 keeps a chart's own) and Resize_Stack_Choose lays them
''' out from the destination cell in a grid of the given columns, filled row by row. The grid
''' must hold every selected chart.
''' </summary>
Partial Public Class FrmResizeStack
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
    End Sub

    ''' <summary>
    ''' Opens with the first chart's size, the active cell, and a grid as square as the number of
    ''' selected charts allows (5 charts: 3 columns, 2 rows).
    ''' </summary>
    Private Sub FrmResizeStack_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VELBENO_Language.IsFormLoadedVELBENO = True
        FrmResize.FillSize(TxtWidth, TxtHeight)
        FrmResize.FillDestination(TxtDest)
        Dim count As Integer = Math.Max(1, FrmResize.SelectedChartObjects().Count)
        Dim cols As Integer = CInt(Math.Ceiling(Math.Sqrt(count)))
        TxtColumns.Text = cols.ToString()
        TxtRows.Text = CInt(Math.Ceiling(count / cols)).ToString()
        TxtWidth.Focus()
    End Sub

    Private Sub FrmResizeStack_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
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
            Dim cols As Integer
            Dim rows As Integer
            If Not FrmResize.ReadSize(TxtWidth, TxtHeight, width, height) Then Exit Try
            If Not FrmResize.ReadDestination(TxtDest, dest) Then Exit Try
            If TxtColumns.Text.Trim() = "" Then
                FrmResize.Refuse(TxtColumns, VELBENO_Language.MsgChartHowManyCols)
                Exit Try
            End If
            If Not Integer.TryParse(TxtColumns.Text.Trim(), cols) OrElse cols < 1 Then
                FrmResize.Refuse(TxtColumns, VELBENO_Language.MsgChartColumnsNumberWrong)
                Exit Try
            End If
            If TxtRows.Text.Trim() = "" Then
                FrmResize.Refuse(TxtRows, VELBENO_Language.MsgChartHowManyRows)
                Exit Try
            End If
            If Not Integer.TryParse(TxtRows.Text.Trim(), rows) OrElse rows < 1 Then
                FrmResize.Refuse(TxtRows, VELBENO_Language.MsgChartRowsNumberWrong)
                Exit Try
            End If
            ' Checked here as well as in the engine so the dialog stays open for a bigger grid.
            If FrmResize.SelectedChartObjects().Count > cols * rows Then
                FrmResize.Refuse(TxtRows, VELBENO_Language.MsgChartTooManyForGrid)
                Exit Try
            End If

            Cursor.Current = Cursors.WaitCursor
            VELBENO_ChartsMisc.VELBENO_Resize.Resize_Stack_Choose(width, height, dest, cols, rows)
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
