Imports NLog
Imports System.Globalization
Imports Microsoft.Office.Core

''' <summary>
''' The "Set custom size" dialog (ribbon, context menu, shortcut 158): the width and height typed
''' here, in points, go to VELBENO_Resize.Resize_All for the selected add-in chart(s). It opens with
''' the size of the first selected chart. Its shared helpers also serve the align and stack dialogs.
''' </summary>
Partial Public Class FrmResize
    Inherits System.Windows.Forms.Form

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Public Sub New()
        InitializeComponent()
        VELBENO_DPI.LoopDPIThroughControls(Me)
    End Sub

    Private Sub FrmResize_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VELBENO_Language.IsFormLoadedVELBENO = True
        FillSize(TxtWidth, TxtHeight)
        TxtWidth.Focus()
    End Sub

    Private Sub FrmResize_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VELBENO_Language.IsFormLoadedVELBENO = False
        ' A dialog the callers never dispose is finalized later; without an owner then, its
        ' finalizer leaves the window that opened it alone (Mono lays that window out again).
        Me.Owner = Nothing
    End Sub

    Private Sub BtnResize_Click(sender As Object, e As EventArgs) Handles BtnResize.Click
        Log.InfoExtended("BEG", "BtnResize_Click")
        Try
            Dim width As Double
            Dim height As Double
            If Not ReadSize(TxtWidth, TxtHeight, width, height) Then Exit Try

            Cursor.Current = Cursors.WaitCursor
            VELBENO_ChartsMisc.VELBENO_Resize.Resize_All(width, height)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnResize_Click event")
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Log.InfoExtended("END", "BtnResize_Click")
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

#Region "Shared by the resize dialogs"

    ''' <summary>
    ''' Reads a number typed in the user's own format, or else with a dot as decimal sign, so
    ''' "12,5" and "12.5" both give 12.5 on a machine whose decimal sign is the comma.
    ''' </summary>
    Friend Shared Function TryReadNumber(text As String, ByRef value As Double) As Boolean
        text = text.Trim()
        If Double.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, value) Then Return True
        Return Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, value)
    End Function

    ''' <summary>
    ''' Width and height in points, both required and not negative (0 keeps the chart's current
    ''' value, as the engines read it). On a fault the message is shown, the box gets the focus and
    ''' False is returned.
    ''' </summary>
    Friend Shared Function ReadSize(widthBox As TextBox, heightBox As TextBox, ByRef width As Double, ByRef height As Double) As Boolean
        If widthBox.Text.Trim() = "" Then Return Refuse(widthBox, VELBENO_Language.MsgChartWidthNotSpecified)
        If Not TryReadNumber(widthBox.Text, width) OrElse width < 0 Then Return Refuse(widthBox, VELBENO_Language.MsgChartWidthWrong)
        If heightBox.Text.Trim() = "" Then Return Refuse(heightBox, VELBENO_Language.MsgChartHeightNotSpecified)
        If Not TryReadNumber(heightBox.Text, height) OrElse height < 0 Then Return Refuse(heightBox, VELBENO_Language.MsgChartHeightWrong)
        Return True
    End Function

    ''' <summary>
    ''' The destination must be one cell of the active sheet, as an address ("B2") or a name; the
    ''' engines take its left and top edge.
    ''' </summary>
    Friend Shared Function ReadDestination(destBox As TextBox, ByRef dest As String) As Boolean
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim ws As Excel.Worksheet = Nothing
        Dim rng As Excel.Range = Nothing
        Try
            ws = xlApp.ActiveSheet
            rng = ws.Range(destBox.Text.Trim())
            If rng.Count <> 1 Then Return Refuse(destBox, VELBENO_Language.MsgDestBox)
            dest = destBox.Text.Trim()
            Return True
        Catch ex As Exception
            ' An empty or unknown address makes Range throw.
            Return Refuse(destBox, VELBENO_Language.MsgRangeCheck)
        Finally
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(ws)
        End Try
    End Function

    Friend Shared Function Refuse(box As TextBox, message As String) As Boolean
        MsgBox(message, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
        box.Focus()
        box.SelectAll()
        Return False
    End Function

    ''' <summary>
    ''' The charts the resize engines will work on: the active chart, or else each chart of the
    ''' selected shapes, in selection order.
    ''' </summary>
    Friend Shared Function SelectedChartObjects() As List(Of Excel.ChartObject)
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim result As New List(Of Excel.ChartObject)
        Dim sel As Object = Nothing
        Dim shapes As Excel.ShapeRange = Nothing
        Try
            If xlApp.ActiveChart IsNot Nothing Then
                result.Add(CType(xlApp.ActiveChart.Parent, Excel.ChartObject))
            Else
                sel = xlApp.Selection
                shapes = sel.ShapeRange
                For i As Integer = 1 To shapes.Count
                    Dim shp As Object = shapes.Item(i)
                    If shp.Type = MsoShapeType.msoChart Then result.Add(CType(shp.Chart.Parent, Excel.ChartObject))
                Next
            End If
        Catch ex As Exception
            ' A selection without shapes (cells) has no charts to offer.
            Log.Trace("No charts in the selection: " & ex.Message)
        Finally
            VELBENO_COM.Release(shapes)
            VELBENO_COM.Release(sel)
        End Try
        Return result
    End Function

    ''' <summary>Shows the size of the first selected chart, rounded to two decimals.</summary>
    Friend Shared Sub FillSize(widthBox As TextBox, heightBox As TextBox)
        Dim charts = SelectedChartObjects()
        If charts.Count = 0 Then Exit Sub
        widthBox.Text = Math.Round(charts(0).Width, 2).ToString(CultureInfo.CurrentCulture)
        heightBox.Text = Math.Round(charts(0).Height, 2).ToString(CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>The active cell, as the first guess for where the charts go.</summary>
    Friend Shared Sub FillDestination(destBox As TextBox)
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Try
            destBox.Text = xlApp.ActiveCell.Address(False, False)
        Catch ex As Exception
            Log.Trace("No active cell: " & ex.Message)
        End Try
    End Sub

#End Region

End Class
