' Exposes three Excel worksheet functions that report the pixel width, the pixel height, or a
' "WxH" size of a range, through an XLL module built on ADXXLLModule. InitializeComponent builds
' the function descriptors and groups them under one category. It gives each function a range
' parameter and an optional refresh parameter, and the shared methods in XLLContainer carry the
' same names as those descriptors. Each method rebuilds the referenced cells as an interop Range
' through the host application, passes it to AddinModule.GetPixelDimensions, and releases the COM
' objects it holds. Calls made while AddinModule.isWorking is false return #N/A, and a failure
' along the way returns #REF!.
Imports ObroVik.MSO
Imports ObroVik.XL
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel

<ComVisible(True)>
Public Class VELBENO_XLLModule
    Inherits ADXXLLModule

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base class dispose even when disposing the component container
        ' throws.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RangeToChechRange As ObroVik.MSO.ADXExcelParameterDescriptor
    Friend WithEvents RangeToCheckRow As ObroVik.MSO.ADXExcelParameterDescriptor
    Friend WithEvents RangeToCheckColumn As ObroVik.MSO.ADXExcelParameterDescriptor
    Friend WithEvents AdxExcelFunctionCategory1 As ObroVik.MSO.ADXExcelFunctionCategory

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RangeToChechRange = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.RangeToCheckRow = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.RangeToCheckColumn = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.AdxExcelFunctionCategory1 = New ObroVik.MSO.ADXExcelFunctionCategory(Me.components)
        Me.PelreZo_GetRangeSizeInPixels = New ObroVik.MSO.ADXExcelFunctionDescriptor(Me.components)
        Me.Range1 = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.PelreZo_GetRangeHeightInPixels = New ObroVik.MSO.ADXExcelFunctionDescriptor(Me.components)
        Me.Range2 = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.PelreZo_GetRangeWidthInPixels = New ObroVik.MSO.ADXExcelFunctionDescriptor(Me.components)
        Me.Range3 = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.Refresh1 = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.Refresh2 = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        Me.Refresh3 = New ObroVik.MSO.ADXExcelParameterDescriptor(Me.components)
        '
        'RangeToChechRange
        '
        Me.RangeToChechRange.AcceptAsArray = False
        Me.RangeToChechRange.Description = "Range, which you want to return the size in pixels for"
        Me.RangeToChechRange.ParameterName = "RangeToCheck"
        '
        'RangeToCheckRow
        '
        Me.RangeToCheckRow.AcceptAsArray = False
        Me.RangeToCheckRow.Description = "Cell, which you want to return the row height for"
        Me.RangeToCheckRow.ParameterName = "RangeToCheck"
        '
        'RangeToCheckColumn
        '
        Me.RangeToCheckColumn.AcceptAsArray = False
        Me.RangeToCheckColumn.Description = "Cell, which you want to return the column width for"
        Me.RangeToCheckColumn.ParameterName = "RangeToCheck"
        '
        'AdxExcelFunctionCategory1
        '
        Me.AdxExcelFunctionCategory1.CategoryName = "PelreZo custom functions"
        Me.AdxExcelFunctionCategory1.FunctionDescriptors.Add(Me.PelreZo_GetRangeSizeInPixels)
        Me.AdxExcelFunctionCategory1.FunctionDescriptors.Add(Me.PelreZo_GetRangeHeightInPixels)
        Me.AdxExcelFunctionCategory1.FunctionDescriptors.Add(Me.PelreZo_GetRangeWidthInPixels)
        '
        'PelreZo_GetRangeSizeInPixels
        '
        Me.PelreZo_GetRangeSizeInPixels.Description = "Returns range size in pixels"
        Me.PelreZo_GetRangeSizeInPixels.FunctionName = "PelreZo_GetRangeSizeInPixels"
        Me.PelreZo_GetRangeSizeInPixels.IsMacro = False
        Me.PelreZo_GetRangeSizeInPixels.ParameterDescriptors.Add(Me.Range1)
        Me.PelreZo_GetRangeSizeInPixels.ParameterDescriptors.Add(Me.Refresh1)
        '
        'Range1
        '
        Me.Range1.AcceptAsArray = False
        Me.Range1.ParameterName = "RangeToCheck"
        '
        'PelreZo_GetRangeHeightInPixels
        '
        Me.PelreZo_GetRangeHeightInPixels.Description = "Returns range height in pixels"
        Me.PelreZo_GetRangeHeightInPixels.FunctionName = "PelreZo_GetRangeHeightInPixels"
        Me.PelreZo_GetRangeHeightInPixels.IsMacro = False
        Me.PelreZo_GetRangeHeightInPixels.ParameterDescriptors.Add(Me.Range2)
        Me.PelreZo_GetRangeHeightInPixels.ParameterDescriptors.Add(Me.Refresh2)
        '
        'Range2
        '
        Me.Range2.AcceptAsArray = False
        Me.Range2.ParameterName = "RangeToCheck"
        '
        'PelreZo_GetRangeWidthInPixels
        '
        Me.PelreZo_GetRangeWidthInPixels.Description = "Returns range width in pixels"
        Me.PelreZo_GetRangeWidthInPixels.FunctionName = "PelreZo_GetRangeWidthInPixels"
        Me.PelreZo_GetRangeWidthInPixels.IsMacro = False
        Me.PelreZo_GetRangeWidthInPixels.ParameterDescriptors.Add(Me.Range3)
        Me.PelreZo_GetRangeWidthInPixels.ParameterDescriptors.Add(Me.Refresh3)
        '
        'Range3
        '
        Me.Range3.AcceptAsArray = False
        Me.Range3.ParameterName = "RangeToCheck"
        '
        'Refresh1
        '
        Me.Refresh1.Description = "Put RAND() here if you want the function to auto-refresh (heavily impacts perfor" &
    "mance!)"
        Me.Refresh1.ParameterName = "RandomRefresher"
        '
        'Refresh2
        '
        Me.Refresh2.Description = "Put RAND() here if you want the function to auto-refresh (heavily impacts perfor" &
    "mance!)"
        Me.Refresh2.ParameterName = "RandomRefresher"
        '
        'Refresh3
        '
        Me.Refresh3.Description = "Put RAND() here if you want the function to auto-refresh (heavily impacts perfor" &
    "mance!)"
        Me.Refresh3.ParameterName = "RandomRefresher"
        Me.AddinName = "PelreZo"

    End Sub
    Private WithEvents PelreZo_GetRangeSizeInPixels As ObroVik.MSO.ADXExcelFunctionDescriptor
    Friend WithEvents Range1 As ObroVik.MSO.ADXExcelParameterDescriptor
    Private WithEvents PelreZo_GetRangeHeightInPixels As ObroVik.MSO.ADXExcelFunctionDescriptor
    Friend WithEvents Range2 As ObroVik.MSO.ADXExcelParameterDescriptor
    Friend WithEvents Range3 As ObroVik.MSO.ADXExcelParameterDescriptor
    Private WithEvents PelreZo_GetRangeWidthInPixels As ObroVik.MSO.ADXExcelFunctionDescriptor
    Friend WithEvents Refresh1 As ObroVik.MSO.ADXExcelParameterDescriptor
    Friend WithEvents Refresh2 As ObroVik.MSO.ADXExcelParameterDescriptor
    Friend WithEvents Refresh3 As ObroVik.MSO.ADXExcelParameterDescriptor

#End Region

    ''' <summary>
    ''' Creates the container on demand, so callers get a usable container rather than Nothing even
    ''' if components has not been set yet.
    ''' </summary>
    Public Overrides Function GetContainer() As System.ComponentModel.IContainer
        If (components Is Nothing) Then
            components = New System.ComponentModel.Container()
        End If
        Return components
    End Function

    ''' <summary>
    ''' .NET COM registration of the assembly invokes this, and it hands the XLL registration to the
    ''' base class helper.
    ''' </summary>
    <ComRegisterFunctionAttribute()> _
    Public Shared Sub RegisterXLL(ByVal t As Type)
        RegisterXLLInternal(t)
    End Sub

    ''' <summary>
    ''' COM unregistration counterpart of RegisterXLL, also handed to the base class.
    ''' </summary>
    <ComUnregisterFunctionAttribute()> _
    Public Shared Sub UnregisterXLL(ByVal t As Type)
        UnregisterXLLInternal(t)
    End Sub

    ''' <summary>
    ''' Shadows the base property so callers get the instance typed as VELBENO_XLLModule.
    ''' </summary>
    Public Shared Shadows ReadOnly Property CurrentInstance() As VELBENO_XLLModule
        Get
            Return ADXXLLModule.CurrentInstance
        End Get
    End Property

    ''' <summary>
    ''' Holds the shared methods exposed as worksheet functions; each method name matches a
    ''' FunctionName set in InitializeComponent, and each parameter name matches a ParameterName
    ''' there.
    ''' </summary>
    Friend Class XLLContainer
        Friend Shared ReadOnly Property _Module() As VELBENO_XLLModule
            Get
                Return CType(ADXXLLModule.CurrentInstance, VELBENO_XLLModule)
            End Get
        End Property

        ''' <summary>
        ''' Returns the first value of the GetPixelDimensions tuple for the columns of the
        ''' referenced range. RandomRefresher is never read; passing a changing value such as RAND()
        ''' only makes Excel re-evaluate the call on each recalculation.
        ''' </summary>
        Public Shared Function PelreZo_GetRangeWidthInPixels(RangeToCheck, Optional RandomRefresher = Nothing)
            ' When the flag is off, the arguments are not touched and control falls through to
            ' #N/A.
            If AddinModule.isWorking Then
                Dim ws As Excel.Worksheet = Nothing
                Dim SelectedRange As Excel.Range = Nothing
                Dim c As Excel.Range = Nothing
                Try
                    Dim WidthPixels = Nothing
                    Try
                        With CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)

                            ' RangeToCheck is late bound, so Worksheet, RowFirst and the other
                            ' members are resolved at run time; an argument without them throws
                            ' and ends as #REF!.
                            ws = RangeToCheck.Worksheet

                            ' Indices are shifted by one to suit one-based Cells: RowFirst 2,
                            ' ColumnFirst 1, RowLast 4, ColumnLast 3 become Cells(3,2) to
                            ' Cells(5,4), which is B3:D5.
                            SelectedRange = .Range( _
                                ws.Cells(RangeToCheck.RowFirst + 1, RangeToCheck.ColumnFirst + 1), _
                                ws.Cells(RangeToCheck.RowLast + 1, RangeToCheck.ColumnLast + 1) _
                            )

                        End With
                        c = SelectedRange.Columns
                        ' Item1 of the tuple is taken as the width; the height function takes
                        ' Item2 from the same helper.
                        WidthPixels = AddinModule.GetPixelDimensions(c).Item1
                    Catch ex As Exception
                        ' The inner and outer handlers both map errors to #REF!, so the caller
                        ' cannot tell which step failed.
                        Return ADXExcelError.xlErrRef
                    End Try

                    Return WidthPixels

                Catch ex As Exception
                    Return ADXExcelError.xlErrRef
                Finally
                    ' Releases run in reverse order of acquisition and include the caller's
                    ' RangeToCheck argument.
                    VELBENO_COM.Release(c)
                    VELBENO_COM.Release(SelectedRange)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(RangeToCheck)
                End Try
            End If
            ' Reached only when isWorking is false, since every path inside the If returns.
            Return ADXExcelError.xlErrNA
        End Function

        Public Shared Function PelreZo_GetRangeHeightInPixels(RangeToCheck, Optional RandomRefresher = Nothing)
            If AddinModule.isWorking Then
                Dim ws As Excel.Worksheet = Nothing
                Dim SelectedRange As Excel.Range = Nothing
                Dim r As Excel.Range = Nothing
                Dim HeightPixels = Nothing
                Try
                    Try
                        With CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)

                            ws = RangeToCheck.Worksheet

                            SelectedRange = .Range( _
                                ws.Cells(RangeToCheck.RowFirst + 1, RangeToCheck.ColumnFirst + 1), _
                                ws.Cells(RangeToCheck.RowLast + 1, RangeToCheck.ColumnLast + 1) _
                            )

                        End With
                        r = SelectedRange.Rows
                        ' Only Item2 of the pixel tuple is returned, from the Rows view of the
                        ' rebuilt range.
                        HeightPixels = AddinModule.GetPixelDimensions(r).Item2

                    Catch ex As Exception
                        Return ADXExcelError.xlErrRef
                    End Try
                    Return HeightPixels
                Catch ex As Exception
                    Return ADXExcelError.xlErrRef
                Finally
                    VELBENO_COM.Release(r)
                    VELBENO_COM.Release(SelectedRange)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(RangeToCheck)
                End Try
            End If
            Return ADXExcelError.xlErrNA
        End Function

        ''' <summary>
        ''' Returns both dimensions as text joined by "x". For example, width 128 and height 40 give
        ''' "128x40". Unlike the other two functions, it passes the whole range rather than its Rows
        ''' or Columns.
        ''' </summary>
        Public Shared Function PelreZo_GetRangeSizeInPixels(RangeToCheck, Optional RandomRefresher = Nothing)
            If AddinModule.isWorking Then
                Dim ws As Excel.Worksheet = Nothing
                Dim SelectedRange As Excel.Range = Nothing
                Try
                    ' The tuple starts as (0, 0), but the inner handler returns before the format
                    ' call if GetPixelDimensions fails, so a zero result never comes from an
                    ' error.
                    Dim SizePixels As (Integer, Integer)
                    Try
                        With CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)

                            ws = RangeToCheck.Worksheet

                            SelectedRange = .Range( _
                                ws.Cells(RangeToCheck.RowFirst + 1, RangeToCheck.ColumnFirst + 1), _
                                ws.Cells(RangeToCheck.RowLast + 1, RangeToCheck.ColumnLast + 1) _
                            )

                        End With
                        SizePixels = AddinModule.GetPixelDimensions(SelectedRange)
                    Catch ex As Exception
                        Return ADXExcelError.xlErrRef
                    End Try
                    Return String.Format("{0}x{1}", SizePixels.Item1, SizePixels.Item2)

                Catch ex As Exception
                    Return ADXExcelError.xlErrRef
                Finally
                    ' No Rows or Columns object is taken in this function, so three objects are
                    ' released.
                    VELBENO_COM.Release(SelectedRange)
                    VELBENO_COM.Release(ws)
                    VELBENO_COM.Release(RangeToCheck)
                End Try

            End If
            Return ADXExcelError.xlErrNA
        End Function
    End Class

End Class
