' Builds the data-label task pane for Excel charts and reads facts about the selected chart from
' the name of the first shape inside it. The constructor scales the pane's width by a DPI factor
' that is measured when the fields are set up. Each of the three check functions takes the
' application's current selection and acts only when it is a chart area or plot area. They parse
' the shape name around its second underscore and its '#' marker, giving the type text, the two
' characters after the marker, or a series count. Each logs any exception, keeps its default
' result and releases the COM objects it fetched in a Finally block.
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports NLog

Partial Public Class TaskPanechartDataLabels
    Inherits ObroVik.XL.ADXExcelTaskPane

    Private FirstRun As Boolean = True
    ''' <summary>
    ''' VB sets up instance fields after MyBase.New and before InitializeComponent, so this factor
    ''' is measured from the pane's own Graphics and is ready when the width is scaled below.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics())
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FirstRun = True

        'VELBENO_DPI
        VELBENO_DPI.LoopDPIThroughControls(Me)
        ' Only the width is scaled and the height stays as designed. For example, a pane 300 wide
        ' with a factor of 1.5 becomes 450 wide.
        Me.Size = New Size(Me.Width * DPI, Me.Height)

    End Sub
    ''' <summary>
    ''' Returns the number of series as an Integer, which callers receive as Object because no
    ''' return type is declared. The result is 0 when the selection is not a chart area or plot
    ''' area, or when any step throws.
    ''' </summary>
    Private Function ChartSeriesCheck()
        Dim oApp As Microsoft.Office.Interop.Excel.Application
        oApp = Me.AddinModule.CurrentInstance.ExcelApp

        Dim oRange As Object = Nothing
        Dim xlWB As Excel.Workbook = Nothing
        Dim xlCH As Excel.Chart = Nothing
        Dim xlShapesObj As Excel.Shapes = Nothing
        Dim xlShapeObj As Excel.Shape = Nothing
        Dim xlTestRange As Excel.Range = Nothing
        Dim xlName As Excel.Name = Nothing
        Dim xlNames As Excel.Names = Nothing
        Dim CheckFirst As String = ""
        Dim CheckLast As String = ""
        Dim NumberOfSeries As Integer = 0
        Dim Orientation As String = ""

        Try
            oRange = oApp.Selection
            Select Case TypeName(oRange)
                Case "ChartArea", "PlotArea"
                    xlWB = oApp.ActiveWorkbook
                    xlNames = xlWB.Names
                    xlCH = oApp.ActiveChart
                    xlShapesObj = xlCH.Shapes
                    ' Only the chart's first shape is read. A chart with no shapes makes Item(1)
                    ' throw, the outer Catch logs it, and the result stays 0.
                    xlShapeObj = xlShapesObj.Item(1)
                    CheckFirst = xlShapeObj.Name

                    ' NamePosStart is the index of the second underscore and NamePosEnd is the
                    ' index of '#'. The chart type text lies strictly between them.
                    Dim NamePosStart As Integer = xlShapeObj.Name.IndexOf("_", xlShapeObj.Name.IndexOf("_") + 1)
                    Dim NamePosEnd As Integer = xlShapeObj.Name.IndexOf("#")
                    Dim ChartTypeLenght As Integer = NamePosEnd - NamePosStart - 1
                    ' Mid is one-based, so NamePosStart + 2 points at the character just after the
                    ' second underscore. For 'A_B_STACKEDHORSTD#2' the underscores are at 1 and 3
                    ' and '#' is at 17, which gives Mid(name, 5, 13) = 'STACKEDHORSTD'. A name
                    ' without '#' makes the length negative, so Mid throws.
                    Dim ChartType As String = Mid(xlShapeObj.Name, NamePosStart + 2, ChartTypeLenght)
                    If ChartType = "STACKEDHORSTD" Or ChartType = "STACKEDVERSTD" Then
                        ' For the two stacked STD types the count comes from workbook names
                        ' instead. The shape name up to '#', with PrefixCht replaced by Prefix, is
                        ' the stem for names ending in _VL0_n.
                        Dim Front = Replace(xlShapeObj.Name.Substring(0, NamePosEnd), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                        Dim FRont1 As String = ""
                        FRont1 = Front & "_VL0_1"

                        ' Starts at 1, so a chart where none of the names _VL0_2 to _VL0_8 resolve
                        ' still reports one series.
                        Dim i As Integer = 1
                        ' Each probe looks up one name and reads its RefersToRange. If the name is
                        ' missing, or its reference is not a range, the exception is swallowed and
                        ' i keeps its earlier value. The Finally releases both COM objects before
                        ' the next probe reuses the variables.
                        Try
                            FRont1 = Front & "_VL0_2"
                            xlName = xlNames.Item(FRont1)
                            xlTestRange = xlName.RefersToRange
                            i = 2
                        Catch ex As Exception
                        Finally
                            VELBENO_COM.Release(xlTestRange)
                            xlTestRange = Nothing
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        End Try

                        Try
                            FRont1 = Front & "_VL0_3"
                            xlName = xlNames.Item(FRont1)
                            xlTestRange = xlName.RefersToRange
                            i = 3
                        Catch ex As Exception
                        Finally
                            VELBENO_COM.Release(xlTestRange)
                            xlTestRange = Nothing
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        End Try
                        Try
                            FRont1 = Front & "_VL0_4"
                            xlName = xlNames.Item(FRont1)
                            xlTestRange = xlName.RefersToRange
                            i = 4
                        Catch ex As Exception
                        Finally
                            VELBENO_COM.Release(xlTestRange)
                            xlTestRange = Nothing
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        End Try
                        Try
                            FRont1 = Front & "_VL0_5"
                            xlName = xlNames.Item(FRont1)
                            xlTestRange = xlName.RefersToRange
                            i = 5
                        Catch ex As Exception
                        Finally
                            VELBENO_COM.Release(xlTestRange)
                            xlTestRange = Nothing
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        End Try
                        Try
                            FRont1 = Front & "_VL0_6"
                            xlName = xlNames.Item(FRont1)
                            xlTestRange = xlName.RefersToRange
                            i = 6
                        Catch ex As Exception
                        Finally
                            VELBENO_COM.Release(xlTestRange)
                            xlTestRange = Nothing
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        End Try
                        Try
                            FRont1 = Front & "_VL0_7"
                            xlName = xlNames.Item(FRont1)
                            xlTestRange = xlName.RefersToRange
                            i = 7
                        Catch ex As Exception
                        Finally
                            VELBENO_COM.Release(xlTestRange)
                            xlTestRange = Nothing
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        End Try
                        Try
                            FRont1 = Front & "_VL0_8"
                            xlName = xlNames.Item(FRont1)
                            xlTestRange = xlName.RefersToRange
                            i = 8
                        Catch ex As Exception
                        Finally
                            VELBENO_COM.Release(xlTestRange)
                            xlTestRange = Nothing
                            VELBENO_COM.Release(xlName)
                            xlName = Nothing
                        End Try
                        ' i holds the highest suffix that resolved, not a count of consecutive
                        ' ones. If _VL0_2 and _VL0_5 exist but 3 and 4 do not, the result is 5.
                        NumberOfSeries = i
                    Else
                        ' For other types, the single character after '#' is converted implicitly
                        ' to Integer, so 'X_Y_BAR#3' gives 3. A non-digit there throws, and the
                        ' result stays 0.
                        NumberOfSeries = xlShapeObj.Name.Substring(NamePosEnd + 1, 1)
                    End If
            End Select
        Catch ex As Exception
            Log.Error(ex, "Erorr during checking number of series (front only or front + back)")
        Finally
            ' These are released whether the Try finished or threw; oRange is the selection object
            ' itself.
            VELBENO_COM.Release(xlNames)
            VELBENO_COM.Release(xlTestRange)
            VELBENO_COM.Release(xlShapeObj)
            VELBENO_COM.Release(xlShapesObj)
            VELBENO_COM.Release(xlCH)
            VELBENO_COM.Release(xlWB)
            VELBENO_COM.Release(oRange)
        End Try
        Return NumberOfSeries
    End Function
    ''' <summary>
    ''' Returns the type text between the second underscore and '#' of the first chart shape's name,
    ''' using the same parsing as ChartSeriesCheck. Returns an empty string when the selection is
    ''' not a chart area or plot area, or when parsing throws.
    ''' </summary>
    Private Function ChartNameCheck()
        Dim oApp As Microsoft.Office.Interop.Excel.Application
        oApp = Me.AddinModule.CurrentInstance.ExcelApp
        Dim oRange As Object = Nothing
        Dim xlCH As Excel.Chart = Nothing
        Dim xlShapesObj As Excel.Shapes = Nothing
        Dim xlShapeObj As Excel.Shape = Nothing
        Dim ChartType As String = ""

        Try
            oRange = oApp.Selection
            Select Case TypeName(oRange)
                Case "ChartArea", "PlotArea"
                    xlCH = oApp.ActiveChart
                    xlShapesObj = xlCH.Shapes
                    xlShapeObj = xlShapesObj.Item(1)
                    Dim CheckFirst = xlShapeObj.Name

                    Dim NamePosStart As Integer = xlShapeObj.Name.IndexOf("_", xlShapeObj.Name.IndexOf("_") + 1)
                    Dim NamePosEnd As Integer = xlShapeObj.Name.IndexOf("#")

                    Dim ChartTypeLenght As Integer = NamePosEnd - NamePosStart - 1
                    ChartType = Mid(xlShapeObj.Name, NamePosStart + 2, ChartTypeLenght)
            End Select
        Catch ex As Exception
            Log.Error(ex, "Erorr during checking chart name")
        Finally
            VELBENO_COM.Release(xlShapeObj)
            VELBENO_COM.Release(xlShapesObj)
            VELBENO_COM.Release(xlCH)
            VELBENO_COM.Release(oRange)
        End Try
        Return ChartType
    End Function
    ''' <summary>
    ''' Returns 'STO' when the two characters right after '#' in the first chart shape's name are
    ''' '1S', and 'STD' for any other pair. Returns an empty string when the selection is not a
    ''' chart area or plot area, or when an exception is logged.
    ''' </summary>
    Private Function StackedChartTypeCheck()
        Dim oApp As Microsoft.Office.Interop.Excel.Application
        oApp = Me.AddinModule.CurrentInstance.ExcelApp
        Dim oRange As Object = Nothing
        Dim xlCH As Excel.Chart = Nothing
        Dim xlShapesObj As Excel.Shapes = Nothing
        Dim xlShapeObj As Excel.Shape = Nothing
        Dim StackedType As String = ""

        Try
            oRange = oApp.Selection
            Select Case TypeName(oRange)
                Case "ChartArea", "PlotArea"
                    xlCH = oApp.ActiveChart
                    xlShapesObj = xlCH.Shapes
                    xlShapeObj = xlShapesObj.Item(1)
                    Dim CheckFirst = xlShapeObj.Name

                    Dim NamePosStart As Integer = xlShapeObj.Name.IndexOf("_", xlShapeObj.Name.IndexOf("_") + 1)
                    Dim NamePosEnd As Integer = xlShapeObj.Name.IndexOf("#")

                    Dim ChartTypeLenght As Integer = NamePosEnd - NamePosStart - 1
                    ' Left keeps the first NamePosEnd + 3 characters, so Right(…, 2) takes the
                    ' characters at zero-based positions NamePosEnd + 1 and NamePosEnd + 2. For
                    ' 'X_Y_STACKEDVERSTD#1S' the '#' is at 17, Left keeps all 20 characters and
                    ' the pair is '1S'. A shorter name does not throw, because Left then returns
                    ' the whole string.
                    If Strings.Right(Strings.Left(xlShapeObj.Name, NamePosEnd + 3), 2) = "1S" Then
                        StackedType = "STO"
                    Else
                        StackedType = "STD"
                    End If

            End Select
        Catch ex As Exception
            Log.Error(ex, "Erorr during checking chart name")
        Finally
            VELBENO_COM.Release(xlShapeObj)
            VELBENO_COM.Release(xlShapesObj)
            VELBENO_COM.Release(xlCH)
            VELBENO_COM.Release(oRange)
        End Try
        Return StackedType
    End Function

End Class
