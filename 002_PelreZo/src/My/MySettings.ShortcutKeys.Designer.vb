Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut25() As String
            Get
                Return CType(Me("AdxShortcut25"),String)
            End Get
            Set
                Me("AdxShortcut25") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut26() As String
            Get
                Return CType(Me("AdxShortcut26"),String)
            End Get
            Set
                Me("AdxShortcut26") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut27() As String
            Get
                Return CType(Me("AdxShortcut27"),String)
            End Get
            Set
                Me("AdxShortcut27") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut28() As String
            Get
                Return CType(Me("AdxShortcut28"),String)
            End Get
            Set
                Me("AdxShortcut28") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut29() As String
            Get
                Return CType(Me("AdxShortcut29"),String)
            End Get
            Set
                Me("AdxShortcut29") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut30() As String
            Get
                Return CType(Me("AdxShortcut30"),String)
            End Get
            Set
                Me("AdxShortcut30") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut31() As String
            Get
                Return CType(Me("AdxShortcut31"),String)
            End Get
            Set
                Me("AdxShortcut31") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut32() As String
            Get
                Return CType(Me("AdxShortcut32"),String)
            End Get
            Set
                Me("AdxShortcut32") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut33() As String
            Get
                Return CType(Me("AdxShortcut33"),String)
            End Get
            Set
                Me("AdxShortcut33") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut34() As String
            Get
                Return CType(Me("AdxShortcut34"),String)
            End Get
            Set
                Me("AdxShortcut34") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut35() As String
            Get
                Return CType(Me("AdxShortcut35"),String)
            End Get
            Set
                Me("AdxShortcut35") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut36() As String
            Get
                Return CType(Me("AdxShortcut36"),String)
            End Get
            Set
                Me("AdxShortcut36") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut37() As String
            Get
                Return CType(Me("AdxShortcut37"),String)
            End Get
            Set
                Me("AdxShortcut37") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut38() As String
            Get
                Return CType(Me("AdxShortcut38"),String)
            End Get
            Set
                Me("AdxShortcut38") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut39() As String
            Get
                Return CType(Me("AdxShortcut39"),String)
            End Get
            Set
                Me("AdxShortcut39") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut40() As String
            Get
                Return CType(Me("AdxShortcut40"),String)
            End Get
            Set
                Me("AdxShortcut40") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut41() As String
            Get
                Return CType(Me("AdxShortcut41"),String)
            End Get
            Set
                Me("AdxShortcut41") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut42() As String
            Get
                Return CType(Me("AdxShortcut42"),String)
            End Get
            Set
                Me("AdxShortcut42") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut43() As String
            Get
                Return CType(Me("AdxShortcut43"),String)
            End Get
            Set
                Me("AdxShortcut43") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut44() As String
            Get
                Return CType(Me("AdxShortcut44"),String)
            End Get
            Set
                Me("AdxShortcut44") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut45() As String
            Get
                Return CType(Me("AdxShortcut45"),String)
            End Get
            Set
                Me("AdxShortcut45") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut46() As String
            Get
                Return CType(Me("AdxShortcut46"),String)
            End Get
            Set
                Me("AdxShortcut46") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut47() As String
            Get
                Return CType(Me("AdxShortcut47"),String)
            End Get
            Set
                Me("AdxShortcut47") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut48() As String
            Get
                Return CType(Me("AdxShortcut48"),String)
            End Get
            Set
                Me("AdxShortcut48") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut49() As String
            Get
                Return CType(Me("AdxShortcut49"),String)
            End Get
            Set
                Me("AdxShortcut49") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut50() As String
            Get
                Return CType(Me("AdxShortcut50"),String)
            End Get
            Set
                Me("AdxShortcut50") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut51() As String
            Get
                Return CType(Me("AdxShortcut51"),String)
            End Get
            Set
                Me("AdxShortcut51") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut52() As String
            Get
                Return CType(Me("AdxShortcut52"),String)
            End Get
            Set
                Me("AdxShortcut52") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut53() As String
            Get
                Return CType(Me("AdxShortcut53"),String)
            End Get
            Set
                Me("AdxShortcut53") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut54() As String
            Get
                Return CType(Me("AdxShortcut54"),String)
            End Get
            Set
                Me("AdxShortcut54") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut55() As String
            Get
                Return CType(Me("AdxShortcut55"),String)
            End Get
            Set
                Me("AdxShortcut55") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut56() As String
            Get
                Return CType(Me("AdxShortcut56"),String)
            End Get
            Set
                Me("AdxShortcut56") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut57() As String
            Get
                Return CType(Me("AdxShortcut57"),String)
            End Get
            Set
                Me("AdxShortcut57") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut58() As String
            Get
                Return CType(Me("AdxShortcut58"),String)
            End Get
            Set
                Me("AdxShortcut58") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut59() As String
            Get
                Return CType(Me("AdxShortcut59"),String)
            End Get
            Set
                Me("AdxShortcut59") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut60() As String
            Get
                Return CType(Me("AdxShortcut60"),String)
            End Get
            Set
                Me("AdxShortcut60") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut61() As String
            Get
                Return CType(Me("AdxShortcut61"),String)
            End Get
            Set
                Me("AdxShortcut61") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut62() As String
            Get
                Return CType(Me("AdxShortcut62"),String)
            End Get
            Set
                Me("AdxShortcut62") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut63() As String
            Get
                Return CType(Me("AdxShortcut63"),String)
            End Get
            Set
                Me("AdxShortcut63") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut64() As String
            Get
                Return CType(Me("AdxShortcut64"),String)
            End Get
            Set
                Me("AdxShortcut64") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut65() As String
            Get
                Return CType(Me("AdxShortcut65"),String)
            End Get
            Set
                Me("AdxShortcut65") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut66() As String
            Get
                Return CType(Me("AdxShortcut66"),String)
            End Get
            Set
                Me("AdxShortcut66") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut67() As String
            Get
                Return CType(Me("AdxShortcut67"),String)
            End Get
            Set
                Me("AdxShortcut67") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut68() As String
            Get
                Return CType(Me("AdxShortcut68"),String)
            End Get
            Set
                Me("AdxShortcut68") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut69() As String
            Get
                Return CType(Me("AdxShortcut69"),String)
            End Get
            Set
                Me("AdxShortcut69") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut70() As String
            Get
                Return CType(Me("AdxShortcut70"),String)
            End Get
            Set
                Me("AdxShortcut70") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut71() As String
            Get
                Return CType(Me("AdxShortcut71"),String)
            End Get
            Set
                Me("AdxShortcut71") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut72() As String
            Get
                Return CType(Me("AdxShortcut72"),String)
            End Get
            Set
                Me("AdxShortcut72") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut73() As String
            Get
                Return CType(Me("AdxShortcut73"),String)
            End Get
            Set
                Me("AdxShortcut73") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut74() As String
            Get
                Return CType(Me("AdxShortcut74"),String)
            End Get
            Set
                Me("AdxShortcut74") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut75() As String
            Get
                Return CType(Me("AdxShortcut75"),String)
            End Get
            Set
                Me("AdxShortcut75") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut76() As String
            Get
                Return CType(Me("AdxShortcut76"),String)
            End Get
            Set
                Me("AdxShortcut76") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut77() As String
            Get
                Return CType(Me("AdxShortcut77"),String)
            End Get
            Set
                Me("AdxShortcut77") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut78() As String
            Get
                Return CType(Me("AdxShortcut78"),String)
            End Get
            Set
                Me("AdxShortcut78") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut79() As String
            Get
                Return CType(Me("AdxShortcut79"),String)
            End Get
            Set
                Me("AdxShortcut79") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut80() As String
            Get
                Return CType(Me("AdxShortcut80"),String)
            End Get
            Set
                Me("AdxShortcut80") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut81() As String
            Get
                Return CType(Me("AdxShortcut81"),String)
            End Get
            Set
                Me("AdxShortcut81") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut82() As String
            Get
                Return CType(Me("AdxShortcut82"),String)
            End Get
            Set
                Me("AdxShortcut82") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut83() As String
            Get
                Return CType(Me("AdxShortcut83"),String)
            End Get
            Set
                Me("AdxShortcut83") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut84() As String
            Get
                Return CType(Me("AdxShortcut84"),String)
            End Get
            Set
                Me("AdxShortcut84") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut85() As String
            Get
                Return CType(Me("AdxShortcut85"),String)
            End Get
            Set
                Me("AdxShortcut85") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut86() As String
            Get
                Return CType(Me("AdxShortcut86"),String)
            End Get
            Set
                Me("AdxShortcut86") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut87() As String
            Get
                Return CType(Me("AdxShortcut87"),String)
            End Get
            Set
                Me("AdxShortcut87") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut88() As String
            Get
                Return CType(Me("AdxShortcut88"),String)
            End Get
            Set
                Me("AdxShortcut88") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut89() As String
            Get
                Return CType(Me("AdxShortcut89"),String)
            End Get
            Set
                Me("AdxShortcut89") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut90() As String
            Get
                Return CType(Me("AdxShortcut90"),String)
            End Get
            Set
                Me("AdxShortcut90") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut91() As String
            Get
                Return CType(Me("AdxShortcut91"),String)
            End Get
            Set
                Me("AdxShortcut91") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut92() As String
            Get
                Return CType(Me("AdxShortcut92"),String)
            End Get
            Set
                Me("AdxShortcut92") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut93() As String
            Get
                Return CType(Me("AdxShortcut93"),String)
            End Get
            Set
                Me("AdxShortcut93") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut94() As String
            Get
                Return CType(Me("AdxShortcut94"),String)
            End Get
            Set
                Me("AdxShortcut94") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut95() As String
            Get
                Return CType(Me("AdxShortcut95"),String)
            End Get
            Set
                Me("AdxShortcut95") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut96() As String
            Get
                Return CType(Me("AdxShortcut96"),String)
            End Get
            Set
                Me("AdxShortcut96") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut97() As String
            Get
                Return CType(Me("AdxShortcut97"),String)
            End Get
            Set
                Me("AdxShortcut97") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut98() As String
            Get
                Return CType(Me("AdxShortcut98"),String)
            End Get
            Set
                Me("AdxShortcut98") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut99() As String
            Get
                Return CType(Me("AdxShortcut99"),String)
            End Get
            Set
                Me("AdxShortcut99") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut100() As String
            Get
                Return CType(Me("AdxShortcut100"),String)
            End Get
            Set
                Me("AdxShortcut100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut101() As String
            Get
                Return CType(Me("AdxShortcut101"),String)
            End Get
            Set
                Me("AdxShortcut101") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut102() As String
            Get
                Return CType(Me("AdxShortcut102"),String)
            End Get
            Set
                Me("AdxShortcut102") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut103() As String
            Get
                Return CType(Me("AdxShortcut103"),String)
            End Get
            Set
                Me("AdxShortcut103") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut104() As String
            Get
                Return CType(Me("AdxShortcut104"),String)
            End Get
            Set
                Me("AdxShortcut104") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut105() As String
            Get
                Return CType(Me("AdxShortcut105"),String)
            End Get
            Set
                Me("AdxShortcut105") = value
            End Set
        End Property
    End Class
End Namespace
