Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut106() As String
            Get
                Return CType(Me("AdxShortcut106"),String)
            End Get
            Set
                Me("AdxShortcut106") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut107() As String
            Get
                Return CType(Me("AdxShortcut107"),String)
            End Get
            Set
                Me("AdxShortcut107") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut108() As String
            Get
                Return CType(Me("AdxShortcut108"),String)
            End Get
            Set
                Me("AdxShortcut108") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut109() As String
            Get
                Return CType(Me("AdxShortcut109"),String)
            End Get
            Set
                Me("AdxShortcut109") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut110() As String
            Get
                Return CType(Me("AdxShortcut110"),String)
            End Get
            Set
                Me("AdxShortcut110") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut112() As String
            Get
                Return CType(Me("AdxShortcut112"),String)
            End Get
            Set
                Me("AdxShortcut112") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut113() As String
            Get
                Return CType(Me("AdxShortcut113"),String)
            End Get
            Set
                Me("AdxShortcut113") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut114() As String
            Get
                Return CType(Me("AdxShortcut114"),String)
            End Get
            Set
                Me("AdxShortcut114") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut115() As String
            Get
                Return CType(Me("AdxShortcut115"),String)
            End Get
            Set
                Me("AdxShortcut115") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut116() As String
            Get
                Return CType(Me("AdxShortcut116"),String)
            End Get
            Set
                Me("AdxShortcut116") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut117() As String
            Get
                Return CType(Me("AdxShortcut117"),String)
            End Get
            Set
                Me("AdxShortcut117") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut118() As String
            Get
                Return CType(Me("AdxShortcut118"),String)
            End Get
            Set
                Me("AdxShortcut118") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut119() As String
            Get
                Return CType(Me("AdxShortcut119"),String)
            End Get
            Set
                Me("AdxShortcut119") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut120() As String
            Get
                Return CType(Me("AdxShortcut120"),String)
            End Get
            Set
                Me("AdxShortcut120") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut121() As String
            Get
                Return CType(Me("AdxShortcut121"),String)
            End Get
            Set
                Me("AdxShortcut121") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut122() As String
            Get
                Return CType(Me("AdxShortcut122"),String)
            End Get
            Set
                Me("AdxShortcut122") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut123() As String
            Get
                Return CType(Me("AdxShortcut123"),String)
            End Get
            Set
                Me("AdxShortcut123") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut124() As String
            Get
                Return CType(Me("AdxShortcut124"),String)
            End Get
            Set
                Me("AdxShortcut124") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut125() As String
            Get
                Return CType(Me("AdxShortcut125"),String)
            End Get
            Set
                Me("AdxShortcut125") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut126() As String
            Get
                Return CType(Me("AdxShortcut126"),String)
            End Get
            Set
                Me("AdxShortcut126") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut127() As String
            Get
                Return CType(Me("AdxShortcut127"),String)
            End Get
            Set
                Me("AdxShortcut127") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut128() As String
            Get
                Return CType(Me("AdxShortcut128"),String)
            End Get
            Set
                Me("AdxShortcut128") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut129() As String
            Get
                Return CType(Me("AdxShortcut129"),String)
            End Get
            Set
                Me("AdxShortcut129") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut130() As String
            Get
                Return CType(Me("AdxShortcut130"),String)
            End Get
            Set
                Me("AdxShortcut130") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut131() As String
            Get
                Return CType(Me("AdxShortcut131"),String)
            End Get
            Set
                Me("AdxShortcut131") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut132() As String
            Get
                Return CType(Me("AdxShortcut132"),String)
            End Get
            Set
                Me("AdxShortcut132") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut133() As String
            Get
                Return CType(Me("AdxShortcut133"),String)
            End Get
            Set
                Me("AdxShortcut133") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut134() As String
            Get
                Return CType(Me("AdxShortcut134"),String)
            End Get
            Set
                Me("AdxShortcut134") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut135() As String
            Get
                Return CType(Me("AdxShortcut135"),String)
            End Get
            Set
                Me("AdxShortcut135") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut136() As String
            Get
                Return CType(Me("AdxShortcut136"),String)
            End Get
            Set
                Me("AdxShortcut136") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut137() As String
            Get
                Return CType(Me("AdxShortcut137"),String)
            End Get
            Set
                Me("AdxShortcut137") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut138() As String
            Get
                Return CType(Me("AdxShortcut138"),String)
            End Get
            Set
                Me("AdxShortcut138") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut139() As String
            Get
                Return CType(Me("AdxShortcut139"),String)
            End Get
            Set
                Me("AdxShortcut139") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut140() As String
            Get
                Return CType(Me("AdxShortcut140"),String)
            End Get
            Set
                Me("AdxShortcut140") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut141() As String
            Get
                Return CType(Me("AdxShortcut141"),String)
            End Get
            Set
                Me("AdxShortcut141") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut142() As String
            Get
                Return CType(Me("AdxShortcut142"),String)
            End Get
            Set
                Me("AdxShortcut142") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut143() As String
            Get
                Return CType(Me("AdxShortcut143"),String)
            End Get
            Set
                Me("AdxShortcut143") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut144() As String
            Get
                Return CType(Me("AdxShortcut144"),String)
            End Get
            Set
                Me("AdxShortcut144") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut145() As String
            Get
                Return CType(Me("AdxShortcut145"),String)
            End Get
            Set
                Me("AdxShortcut145") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut146() As String
            Get
                Return CType(Me("AdxShortcut146"),String)
            End Get
            Set
                Me("AdxShortcut146") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut147() As String
            Get
                Return CType(Me("AdxShortcut147"),String)
            End Get
            Set
                Me("AdxShortcut147") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut148() As String
            Get
                Return CType(Me("AdxShortcut148"),String)
            End Get
            Set
                Me("AdxShortcut148") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut149() As String
            Get
                Return CType(Me("AdxShortcut149"),String)
            End Get
            Set
                Me("AdxShortcut149") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut150() As String
            Get
                Return CType(Me("AdxShortcut150"),String)
            End Get
            Set
                Me("AdxShortcut150") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut151() As String
            Get
                Return CType(Me("AdxShortcut151"),String)
            End Get
            Set
                Me("AdxShortcut151") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut152() As String
            Get
                Return CType(Me("AdxShortcut152"),String)
            End Get
            Set
                Me("AdxShortcut152") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut153() As String
            Get
                Return CType(Me("AdxShortcut153"),String)
            End Get
            Set
                Me("AdxShortcut153") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut154() As String
            Get
                Return CType(Me("AdxShortcut154"),String)
            End Get
            Set
                Me("AdxShortcut154") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut155() As String
            Get
                Return CType(Me("AdxShortcut155"),String)
            End Get
            Set
                Me("AdxShortcut155") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut156() As String
            Get
                Return CType(Me("AdxShortcut156"),String)
            End Get
            Set
                Me("AdxShortcut156") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut157() As String
            Get
                Return CType(Me("AdxShortcut157"),String)
            End Get
            Set
                Me("AdxShortcut157") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut158() As String
            Get
                Return CType(Me("AdxShortcut158"),String)
            End Get
            Set
                Me("AdxShortcut158") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut159() As String
            Get
                Return CType(Me("AdxShortcut159"),String)
            End Get
            Set
                Me("AdxShortcut159") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut160() As String
            Get
                Return CType(Me("AdxShortcut160"),String)
            End Get
            Set
                Me("AdxShortcut160") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut161() As String
            Get
                Return CType(Me("AdxShortcut161"),String)
            End Get
            Set
                Me("AdxShortcut161") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut162() As String
            Get
                Return CType(Me("AdxShortcut162"),String)
            End Get
            Set
                Me("AdxShortcut162") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut163() As String
            Get
                Return CType(Me("AdxShortcut163"),String)
            End Get
            Set
                Me("AdxShortcut163") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut164() As String
            Get
                Return CType(Me("AdxShortcut164"),String)
            End Get
            Set
                Me("AdxShortcut164") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut165() As String
            Get
                Return CType(Me("AdxShortcut165"),String)
            End Get
            Set
                Me("AdxShortcut165") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut166() As String
            Get
                Return CType(Me("AdxShortcut166"),String)
            End Get
            Set
                Me("AdxShortcut166") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut167() As String
            Get
                Return CType(Me("AdxShortcut167"),String)
            End Get
            Set
                Me("AdxShortcut167") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut168() As String
            Get
                Return CType(Me("AdxShortcut168"),String)
            End Get
            Set
                Me("AdxShortcut168") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut169() As String
            Get
                Return CType(Me("AdxShortcut169"),String)
            End Get
            Set
                Me("AdxShortcut169") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut170() As String
            Get
                Return CType(Me("AdxShortcut170"),String)
            End Get
            Set
                Me("AdxShortcut170") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut111() As String
            Get
                Return CType(Me("AdxShortcut111"),String)
            End Get
            Set
                Me("AdxShortcut111") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled1() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled1"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled2() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled2"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled3() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled3"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled4() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled4"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled5() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled5"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled6() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled6"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled7() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled7"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled8() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled8"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled9() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled9"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled10() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled10"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled11() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled11"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled12() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled12"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled13() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled13"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled14() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled14"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled14") = value
            End Set
        End Property
    End Class
End Namespace
