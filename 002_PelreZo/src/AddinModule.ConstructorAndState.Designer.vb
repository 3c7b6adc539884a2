Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports ObroVik.MSO
Imports Microsoft.Office.Core
Imports QlmLicenseLib
Imports Office = Microsoft.Office.Core
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class AddinModule
	Inherits ADXAddinModule

	Private AutoScaleStopwatch As New Stopwatch()
	Private _wasPropertyDeleted As Boolean = False
	Private wasDeactivated As Boolean = False
	Private ShapesNow As ChartDeleteEventClasses.CustomShapes = Nothing
	Private ShapesPrevious As ChartDeleteEventClasses.CustomShapes = Nothing
	Private NamesNow As ChartDeleteEventClasses.CustomNames = Nothing
	Private PivotsNow As New List(Of String)()
	Private PivotsPrevious As New List(Of String)()
	Private DrawingObjectCount As Integer = 0
	Public FrmLibraryExcelInstance As FrmLibraryExcel = Nothing
	Public FrmLibraryPowerPointInstance As FrmLibraryPowerPoint = Nothing
	Private ActiveChartListeners As New List(Of ChartEventWrapper)()
	Private CurrentSheetChartCount As Integer = 0

	''' <summary>
	''' Requerida por el Diseñador de componentes
	''' </summary>
	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		System.Windows.Forms.Application.EnableVisualStyles()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Limpiar los recursos que se estén utilizando.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(disposing As Boolean)
		Try
			' Liberar recursos gestionados
			If disposing AndAlso (components IsNot Nothing) Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
