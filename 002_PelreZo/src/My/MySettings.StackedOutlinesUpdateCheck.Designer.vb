Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1VarAbsColumnScenario2Weight() As Double
            Get
                Return CType(Me("Style1VarAbsColumnScenario2Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsColumnScenario2Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1VarAbsColumnScenario3Weight() As Double
            Get
                Return CType(Me("Style1VarAbsColumnScenario3Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsColumnScenario3Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1VarAbsColumnScenario4Weight() As Double
            Get
                Return CType(Me("Style1VarAbsColumnScenario4Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsColumnScenario4Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2VarAbsColumnScenario1Weight() As Double
            Get
                Return CType(Me("Style2VarAbsColumnScenario1Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsColumnScenario1Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2VarAbsColumnScenario2Weight() As Double
            Get
                Return CType(Me("Style2VarAbsColumnScenario2Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsColumnScenario2Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2VarAbsColumnScenario3Weight() As Double
            Get
                Return CType(Me("Style2VarAbsColumnScenario3Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsColumnScenario3Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2VarAbsColumnScenario4Weight() As Double
            Get
                Return CType(Me("Style2VarAbsColumnScenario4Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsColumnScenario4Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3VarAbsColumnScenario1Weight() As Double
            Get
                Return CType(Me("Style3VarAbsColumnScenario1Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsColumnScenario1Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3VarAbsColumnScenario2Weight() As Double
            Get
                Return CType(Me("Style3VarAbsColumnScenario2Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsColumnScenario2Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3VarAbsColumnScenario3Weight() As Double
            Get
                Return CType(Me("Style3VarAbsColumnScenario3Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsColumnScenario3Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3VarAbsColumnScenario4Weight() As Double
            Get
                Return CType(Me("Style3VarAbsColumnScenario4Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsColumnScenario4Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4VarAbsColumnScenario1Weight() As Double
            Get
                Return CType(Me("Style4VarAbsColumnScenario1Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsColumnScenario1Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4VarAbsColumnScenario2Weight() As Double
            Get
                Return CType(Me("Style4VarAbsColumnScenario2Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsColumnScenario2Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4VarAbsColumnScenario3Weight() As Double
            Get
                Return CType(Me("Style4VarAbsColumnScenario3Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsColumnScenario3Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4VarAbsColumnScenario4Weight() As Double
            Get
                Return CType(Me("Style4VarAbsColumnScenario4Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsColumnScenario4Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveVarAbsColumnScenario1Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario1Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario1Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveVarAbsColumnScenario2Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario2Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario2Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveVarAbsColumnScenario3Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario3Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario3Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveVarAbsColumnScenario4Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario4Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario4Weight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DataPointTrackTurnOFF() As Boolean
            Get
                Return CType(Me("DataPointTrackTurnOFF"),Boolean)
            End Get
            Set
                Me("DataPointTrackTurnOFF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled171() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled171"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled171") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled172() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled172"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled172") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled173() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled173"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled173") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled174() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled174"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled174") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled175() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled175"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled175") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled176() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled176"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled176") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled177() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled177"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled177") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled178() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled178"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled178") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled179() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled179"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled179") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled180() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled180"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled180") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut171() As String
            Get
                Return CType(Me("AdxShortcut171"),String)
            End Get
            Set
                Me("AdxShortcut171") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut172() As String
            Get
                Return CType(Me("AdxShortcut172"),String)
            End Get
            Set
                Me("AdxShortcut172") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut173() As String
            Get
                Return CType(Me("AdxShortcut173"),String)
            End Get
            Set
                Me("AdxShortcut173") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut174() As String
            Get
                Return CType(Me("AdxShortcut174"),String)
            End Get
            Set
                Me("AdxShortcut174") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut175() As String
            Get
                Return CType(Me("AdxShortcut175"),String)
            End Get
            Set
                Me("AdxShortcut175") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut176() As String
            Get
                Return CType(Me("AdxShortcut176"),String)
            End Get
            Set
                Me("AdxShortcut176") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut177() As String
            Get
                Return CType(Me("AdxShortcut177"),String)
            End Get
            Set
                Me("AdxShortcut177") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut178() As String
            Get
                Return CType(Me("AdxShortcut178"),String)
            End Get
            Set
                Me("AdxShortcut178") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut179() As String
            Get
                Return CType(Me("AdxShortcut179"),String)
            End Get
            Set
                Me("AdxShortcut179") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut180() As String
            Get
                Return CType(Me("AdxShortcut180"),String)
            End Get
            Set
                Me("AdxShortcut180") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.01.1093")>  _
        Public Property SkippedVersion() As String
            Get
                Return CType(Me("SkippedVersion"),String)
            End Get
            Set
                Me("SkippedVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")>  _
        Public Property LastUpdateCheckDate() As Date
            Get
                Return CType(Me("LastUpdateCheckDate"),Date)
            End Get
            Set
                Me("LastUpdateCheckDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline1() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline1"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline2() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline2"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline3() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline3"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline4() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline4"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline5() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline5"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline6() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline6"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline7() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline7"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveStackedFontOutline8() As Boolean
            Get
                Return CType(Me("StyleActiveStackedFontOutline8"),Boolean)
            End Get
            Set
                Me("StyleActiveStackedFontOutline8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline1() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline1"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline2() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline2"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline3() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline3"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline4() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline4"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline5() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline5"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline6() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline6"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline7() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline7"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0StackedFontOutline8() As Boolean
            Get
                Return CType(Me("Style0StackedFontOutline8"),Boolean)
            End Get
            Set
                Me("Style0StackedFontOutline8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline1() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline1"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline2() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline2"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline3() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline3"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline4() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline4"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline5() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline5"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline6() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline6"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline7() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline7"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1StackedFontOutline8() As Boolean
            Get
                Return CType(Me("Style1StackedFontOutline8"),Boolean)
            End Get
            Set
                Me("Style1StackedFontOutline8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline1() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline1"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline2() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline2"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline3() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline3"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline4() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline4"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline5() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline5"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline6() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline6"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline6") = value
            End Set
        End Property
    End Class
End Namespace
