Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled15() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled15"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled16() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled16"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled17() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled17"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled18() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled18"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled18") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled19() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled19"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled20() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled20"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled21() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled21"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled21") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled22() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled22"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled22") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled23() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled23"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled23") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled24() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled24"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled24") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled25() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled25"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled25") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled26() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled26"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled26") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled27() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled27"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled27") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled28() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled28"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled28") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled29() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled29"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled29") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled30() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled30"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled30") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled31() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled31"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled31") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled32() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled32"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled32") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled33() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled33"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled33") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled34() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled34"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled34") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled35() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled35"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled35") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled36() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled36"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled36") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled37() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled37"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled37") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled38() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled38"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled38") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled39() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled39"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled39") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled40() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled40"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled40") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled41() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled41"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled41") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled42() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled42"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled42") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled43() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled43"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled43") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled44() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled44"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled44") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled45() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled45"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled45") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled46() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled46"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled46") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled47() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled47"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled47") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled48() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled48"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled48") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled49() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled49"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled49") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled50() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled50"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled50") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled51() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled51"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled51") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled52() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled52"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled52") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled53() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled53"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled53") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled54() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled54"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled54") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled55() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled55"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled55") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled56() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled56"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled56") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled57() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled57"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled57") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled58() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled58"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled58") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled59() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled59"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled59") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled60() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled60"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled60") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled61() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled61"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled61") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled62() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled62"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled62") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled63() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled63"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled63") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled64() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled64"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled64") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled65() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled65"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled65") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled66() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled66"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled66") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled67() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled67"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled67") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled68() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled68"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled68") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled69() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled69"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled69") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled70() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled70"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled70") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled71() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled71"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled71") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled72() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled72"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled72") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled73() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled73"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled73") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled74() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled74"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled74") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled75() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled75"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled75") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled76() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled76"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled76") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled77() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled77"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled77") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled78() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled78"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled78") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled79() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled79"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled79") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled80() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled80"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled80") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled81() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled81"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled81") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled82() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled82"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled82") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled83() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled83"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled83") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled84() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled84"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled84") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled85() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled85"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled85") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled86() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled86"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled86") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled87() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled87"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled87") = value
            End Set
        End Property
    End Class
End Namespace
