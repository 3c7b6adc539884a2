Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario1LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario2LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario3LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario1LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario2LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario4LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario1LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario2LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario3LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario1LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario2LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario4LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario1LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario2LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario3LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario1LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario2LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario4LinePattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario1LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario2LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario3LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property ToolsFontSize1() As Integer
            Get
                Return CType(Me("ToolsFontSize1"),Integer)
            End Get
            Set
                Me("ToolsFontSize1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Left")>  _
        Public Property ToolsAlignHor1() As String
            Get
                Return CType(Me("ToolsAlignHor1"),String)
            End Get
            Set
                Me("ToolsAlignHor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Center")>  _
        Public Property ToolsAlignHor2() As String
            Get
                Return CType(Me("ToolsAlignHor2"),String)
            End Get
            Set
                Me("ToolsAlignHor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Right")>  _
        Public Property ToolsAlignHor3() As String
            Get
                Return CType(Me("ToolsAlignHor3"),String)
            End Get
            Set
                Me("ToolsAlignHor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Justify")>  _
        Public Property ToolsAlignHor4() As String
            Get
                Return CType(Me("ToolsAlignHor4"),String)
            End Get
            Set
                Me("ToolsAlignHor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Center Across Selection")>  _
        Public Property ToolsAlignHor5() As String
            Get
                Return CType(Me("ToolsAlignHor5"),String)
            End Get
            Set
                Me("ToolsAlignHor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("General")>  _
        Public Property ToolsAlignHor6() As String
            Get
                Return CType(Me("ToolsAlignHor6"),String)
            End Get
            Set
                Me("ToolsAlignHor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Distributed")>  _
        Public Property ToolsAlignHor7() As String
            Get
                Return CType(Me("ToolsAlignHor7"),String)
            End Get
            Set
                Me("ToolsAlignHor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fill")>  _
        Public Property ToolsAlignHor8() As String
            Get
                Return CType(Me("ToolsAlignHor8"),String)
            End Get
            Set
                Me("ToolsAlignHor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bottom")>  _
        Public Property ToolsAlignVer1() As String
            Get
                Return CType(Me("ToolsAlignVer1"),String)
            End Get
            Set
                Me("ToolsAlignVer1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Center")>  _
        Public Property ToolsAlignVer2() As String
            Get
                Return CType(Me("ToolsAlignVer2"),String)
            End Get
            Set
                Me("ToolsAlignVer2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top")>  _
        Public Property ToolsAlignVer3() As String
            Get
                Return CType(Me("ToolsAlignVer3"),String)
            End Get
            Set
                Me("ToolsAlignVer3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Justify")>  _
        Public Property ToolsAlignVer4() As String
            Get
                Return CType(Me("ToolsAlignVer4"),String)
            End Get
            Set
                Me("ToolsAlignVer4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Distributed")>  _
        Public Property ToolsAlignVer5() As String
            Get
                Return CType(Me("ToolsAlignVer5"),String)
            End Get
            Set
                Me("ToolsAlignVer5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("General")>  _
        Public Property ToolsAlignCenter1() As String
            Get
                Return CType(Me("ToolsAlignCenter1"),String)
            End Get
            Set
                Me("ToolsAlignCenter1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Center")>  _
        Public Property ToolsAlignCenter2() As String
            Get
                Return CType(Me("ToolsAlignCenter2"),String)
            End Get
            Set
                Me("ToolsAlignCenter2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Center Across Selection")>  _
        Public Property ToolsAlignCenter3() As String
            Get
                Return CType(Me("ToolsAlignCenter3"),String)
            End Get
            Set
                Me("ToolsAlignCenter3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsNumberFormatGeneralCounter() As Integer
            Get
                Return CType(Me("ToolsNumberFormatGeneralCounter"),Integer)
            End Get
            Set
                Me("ToolsNumberFormatGeneralCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsNumberFormatCurrencyCounter() As Integer
            Get
                Return CType(Me("ToolsNumberFormatCurrencyCounter"),Integer)
            End Get
            Set
                Me("ToolsNumberFormatCurrencyCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsNumberFormatPercentCounter() As Integer
            Get
                Return CType(Me("ToolsNumberFormatPercentCounter"),Integer)
            End Get
            Set
                Me("ToolsNumberFormatPercentCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsNumberFormatMultipleCounter() As String
            Get
                Return CType(Me("ToolsNumberFormatMultipleCounter"),String)
            End Get
            Set
                Me("ToolsNumberFormatMultipleCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsNumberFormatDateCounter() As String
            Get
                Return CType(Me("ToolsNumberFormatDateCounter"),String)
            End Get
            Set
                Me("ToolsNumberFormatDateCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsNumberFormatRatioCounter() As String
            Get
                Return CType(Me("ToolsNumberFormatRatioCounter"),String)
            End Get
            Set
                Me("ToolsNumberFormatRatioCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsNumberFormatCustomCounter() As String
            Get
                Return CType(Me("ToolsNumberFormatCustomCounter"),String)
            End Get
            Set
                Me("ToolsNumberFormatCustomCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom1")>  _
        Public Property ToolsNumberFormatCustom1() As String
            Get
                Return CType(Me("ToolsNumberFormatCustom1"),String)
            End Get
            Set
                Me("ToolsNumberFormatCustom1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom2")>  _
        Public Property ToolsNumberFormatCustom2() As String
            Get
                Return CType(Me("ToolsNumberFormatCustom2"),String)
            End Get
            Set
                Me("ToolsNumberFormatCustom2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom3")>  _
        Public Property ToolsNumberFormatCustom3() As String
            Get
                Return CType(Me("ToolsNumberFormatCustom3"),String)
            End Get
            Set
                Me("ToolsNumberFormatCustom3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom4")>  _
        Public Property ToolsNumberFormatCustom4() As String
            Get
                Return CType(Me("ToolsNumberFormatCustom4"),String)
            End Get
            Set
                Me("ToolsNumberFormatCustom4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom5")>  _
        Public Property ToolsNumberFormatCustom5() As String
            Get
                Return CType(Me("ToolsNumberFormatCustom5"),String)
            End Get
            Set
                Me("ToolsNumberFormatCustom5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsNotesFitNew() As Boolean
            Get
                Return CType(Me("ToolsNotesFitNew"),Boolean)
            End Get
            Set
                Me("ToolsNotesFitNew") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsNotesFit1() As Boolean
            Get
                Return CType(Me("ToolsNotesFit1"),Boolean)
            End Get
            Set
                Me("ToolsNotesFit1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsNotesFit2() As Boolean
            Get
                Return CType(Me("ToolsNotesFit2"),Boolean)
            End Get
            Set
                Me("ToolsNotesFit2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsNotesFit3() As Boolean
            Get
                Return CType(Me("ToolsNotesFit3"),Boolean)
            End Get
            Set
                Me("ToolsNotesFit3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsOthersViewFormulaBar() As Boolean
            Get
                Return CType(Me("ToolsOthersViewFormulaBar"),Boolean)
            End Get
            Set
                Me("ToolsOthersViewFormulaBar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsOthersViewVerticalScroll() As Boolean
            Get
                Return CType(Me("ToolsOthersViewVerticalScroll"),Boolean)
            End Get
            Set
                Me("ToolsOthersViewVerticalScroll") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsOthersViewHorizontalScroll() As Boolean
            Get
                Return CType(Me("ToolsOthersViewHorizontalScroll"),Boolean)
            End Get
            Set
                Me("ToolsOthersViewHorizontalScroll") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsOthersViewWorkbookTabs() As Boolean
            Get
                Return CType(Me("ToolsOthersViewWorkbookTabs"),Boolean)
            End Get
            Set
                Me("ToolsOthersViewWorkbookTabs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsOthersViewRowColHeadings() As Boolean
            Get
                Return CType(Me("ToolsOthersViewRowColHeadings"),Boolean)
            End Get
            Set
                Me("ToolsOthersViewRowColHeadings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsOthersViewZoomInterval() As Integer
            Get
                Return CType(Me("ToolsOthersViewZoomInterval"),Integer)
            End Get
            Set
                Me("ToolsOthersViewZoomInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8.43")>  _
        Public Property ToolsOthersColSize1() As Double
            Get
                Return CType(Me("ToolsOthersColSize1"),Double)
            End Get
            Set
                Me("ToolsOthersColSize1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsOthersColSize2() As Double
            Get
                Return CType(Me("ToolsOthersColSize2"),Double)
            End Get
            Set
                Me("ToolsOthersColSize2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ToolsOthersColSize3() As Double
            Get
                Return CType(Me("ToolsOthersColSize3"),Double)
            End Get
            Set
                Me("ToolsOthersColSize3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property ToolsOthersColSize4() As Double
            Get
                Return CType(Me("ToolsOthersColSize4"),Double)
            End Get
            Set
                Me("ToolsOthersColSize4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property ToolsOthersColSize5() As Double
            Get
                Return CType(Me("ToolsOthersColSize5"),Double)
            End Get
            Set
                Me("ToolsOthersColSize5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsOthersColSizeCounter() As Integer
            Get
                Return CType(Me("ToolsOthersColSizeCounter"),Integer)
            End Get
            Set
                Me("ToolsOthersColSizeCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property ToolsOthersRowSize1() As Double
            Get
                Return CType(Me("ToolsOthersRowSize1"),Double)
            End Get
            Set
                Me("ToolsOthersRowSize1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ToolsOthersRowSize2() As Double
            Get
                Return CType(Me("ToolsOthersRowSize2"),Double)
            End Get
            Set
                Me("ToolsOthersRowSize2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property ToolsOthersRowSize3() As Double
            Get
                Return CType(Me("ToolsOthersRowSize3"),Double)
            End Get
            Set
                Me("ToolsOthersRowSize3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property ToolsOthersRowSize4() As Double
            Get
                Return CType(Me("ToolsOthersRowSize4"),Double)
            End Get
            Set
                Me("ToolsOthersRowSize4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property ToolsOthersRowSize5() As Double
            Get
                Return CType(Me("ToolsOthersRowSize5"),Double)
            End Get
            Set
                Me("ToolsOthersRowSize5") = value
            End Set
        End Property
    End Class
End Namespace
