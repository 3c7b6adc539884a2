' Switches an Excel application into a faster automation mode for the lifetime of an object and
' puts the earlier settings back on dispose. The constructor saves calculation, events, alerts and
' screen updating before turning each off; Dispose writes them back and logs a failure instead of
' throwing.
Imports Microsoft.Office.Interop.Excel
Imports NLog

''' <summary>
''' A helper class to temporarily disable Excel features that slow down automation.
''' </summary>
Public Class VELBENO_PerformanceBoost
    Implements IDisposable

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    Private _excelApp As Application
    Private _originalCalcState As XlCalculation
    Private _originalEnableEvents As Boolean
    Private _originalDisplayAlerts As Boolean
    Private _originalScreenUpdating As Boolean
    Private _isDisposed As Boolean = False

    Public Sub New(ByVal excelApp As Application)
        _excelApp = excelApp
        _originalCalcState = _excelApp.Calculation
        _originalEnableEvents = _excelApp.EnableEvents
        _originalDisplayAlerts = _excelApp.DisplayAlerts
        _originalScreenUpdating = _excelApp.ScreenUpdating

        ' With manual calculation, formulas are not recomputed until restored.
        _excelApp.Calculation = XlCalculation.xlCalculationManual
        _excelApp.EnableEvents = False
        _excelApp.DisplayAlerts = False
        _excelApp.ScreenUpdating = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _isDisposed Then
            Try
                _excelApp.Calculation = _originalCalcState
                _excelApp.EnableEvents = _originalEnableEvents
                _excelApp.DisplayAlerts = _originalDisplayAlerts
                _excelApp.ScreenUpdating = _originalScreenUpdating
            Catch ex As Exception
                Log.Error(ex, "Failed to restore Excel state.")
            End Try
            ' Set even when restoring failed, so a later Dispose call never retries the restore.
            _isDisposed = True
        End If
    End Sub
End Class
