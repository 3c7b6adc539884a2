Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        ' Under Mono the settings provider writes every value on Save, and one never read is written
        ' empty (it reloads as "" or Color.Empty); a default collection changed in place is lost too.
        ' Assigning each value to itself makes Mono write it as it is.
        Public Overrides Sub Save()
            If Global.System.Type.GetType("Mono.Runtime") IsNot Nothing Then
                For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                    value.PropertyValue = value.PropertyValue
                Next
            End If
            MyBase.Save()
        End Sub
        
        ' Under Mono Reset leaves the values in memory as they are and saves them back. There each
        ' value is set from its default here and saved, as Reset does on .NET.
        Public Shadows Sub Reset()
            If Global.System.Type.GetType("Mono.Runtime") Is Nothing Then
                MyBase.Reset()
                Return
            End If
            For Each setting As Global.System.Configuration.SettingsProperty In Me.Properties
                Dim current As Object = Me(setting.Name)
                Me.PropertyValues(setting.Name).SerializedValue = setting.DefaultValue
            Next
            Me.Save()
        End Sub
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled88() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled88"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled88") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled89() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled89"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled89") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled90() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled90"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled90") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled91() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled91"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled91") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled92() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled92"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled92") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled93() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled93"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled93") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled94() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled94"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled94") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled95() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled95"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled95") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled96() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled96"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled96") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled97() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled97"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled97") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled98() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled98"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled98") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled99() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled99"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled99") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled100() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled100"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled101() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled101"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled101") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled102() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled102"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled102") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled103() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled103"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled103") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled104() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled104"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled104") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled105() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled105"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled105") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled106() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled106"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled106") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled107() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled107"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled107") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled108() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled108"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled108") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled109() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled109"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled109") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled110() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled110"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled110") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled111() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled111"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled111") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled112() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled112"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled112") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled113() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled113"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled113") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled114() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled114"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled114") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled115() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled115"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled115") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled116() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled116"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled116") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled117() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled117"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled117") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled118() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled118"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled118") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled119() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled119"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled119") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled120() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled120"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled120") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled121() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled121"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled121") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled122() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled122"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled122") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled123() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled123"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled123") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled124() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled124"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled124") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled125() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled125"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled125") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled126() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled126"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled126") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled127() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled127"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled127") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled128() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled128"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled128") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled129() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled129"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled129") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled130() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled130"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled130") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled131() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled131"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled131") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled132() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled132"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled132") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled133() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled133"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled133") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled134() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled134"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled134") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled135() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled135"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled135") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled136() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled136"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled136") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled137() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled137"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled137") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled138() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled138"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled138") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled139() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled139"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled139") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled140() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled140"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled140") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled141() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled141"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled141") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled142() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled142"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled142") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled143() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled143"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled143") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled144() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled144"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled144") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled145() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled145"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled145") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled146() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled146"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled146") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled147() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled147"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled147") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled148() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled148"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled148") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled149() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled149"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled149") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled150() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled150"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled150") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled151() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled151"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled151") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled152() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled152"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled152") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled153() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled153"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled153") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled154() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled154"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled154") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled155() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled155"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled155") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled156() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled156"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled156") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled157() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled157"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled157") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled158() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled158"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled158") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled159() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled159"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled159") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled160() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled160"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled160") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Actual")>  _
        Public Property ChartScenarioActual0() As String
            Get
                Return CType(Me("ChartScenarioActual0"),String)
            End Get
            Set
                Me("ChartScenarioActual0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Actual")>  _
        Public Property ChartScenarioActual1() As String
            Get
                Return CType(Me("ChartScenarioActual1"),String)
            End Get
            Set
                Me("ChartScenarioActual1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Actual")>  _
        Public Property ChartScenarioActual2() As String
            Get
                Return CType(Me("ChartScenarioActual2"),String)
            End Get
            Set
                Me("ChartScenarioActual2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Actual")>  _
        Public Property ChartScenarioActual3() As String
            Get
                Return CType(Me("ChartScenarioActual3"),String)
            End Get
            Set
                Me("ChartScenarioActual3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Actual")>  _
        Public Property ChartScenarioActual4() As String
            Get
                Return CType(Me("ChartScenarioActual4"),String)
            End Get
            Set
                Me("ChartScenarioActual4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Budget")>  _
        Public Property ChartScenarioBudget0() As String
            Get
                Return CType(Me("ChartScenarioBudget0"),String)
            End Get
            Set
                Me("ChartScenarioBudget0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Budget")>  _
        Public Property ChartScenarioBudget1() As String
            Get
                Return CType(Me("ChartScenarioBudget1"),String)
            End Get
            Set
                Me("ChartScenarioBudget1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Budget")>  _
        Public Property ChartScenarioBudget2() As String
            Get
                Return CType(Me("ChartScenarioBudget2"),String)
            End Get
            Set
                Me("ChartScenarioBudget2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Budget")>  _
        Public Property ChartScenarioBudget3() As String
            Get
                Return CType(Me("ChartScenarioBudget3"),String)
            End Get
            Set
                Me("ChartScenarioBudget3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Budget")>  _
        Public Property ChartScenarioBudget4() As String
            Get
                Return CType(Me("ChartScenarioBudget4"),String)
            End Get
            Set
                Me("ChartScenarioBudget4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Forecast")>  _
        Public Property ChartScenarioForecast0() As String
            Get
                Return CType(Me("ChartScenarioForecast0"),String)
            End Get
            Set
                Me("ChartScenarioForecast0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Forecast")>  _
        Public Property ChartScenarioForecast1() As String
            Get
                Return CType(Me("ChartScenarioForecast1"),String)
            End Get
            Set
                Me("ChartScenarioForecast1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Forecast")>  _
        Public Property ChartScenarioForecast2() As String
            Get
                Return CType(Me("ChartScenarioForecast2"),String)
            End Get
            Set
                Me("ChartScenarioForecast2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Forecast")>  _
        Public Property ChartScenarioForecast3() As String
            Get
                Return CType(Me("ChartScenarioForecast3"),String)
            End Get
            Set
                Me("ChartScenarioForecast3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Forecast")>  _
        Public Property ChartScenarioForecast4() As String
            Get
                Return CType(Me("ChartScenarioForecast4"),String)
            End Get
            Set
                Me("ChartScenarioForecast4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Past")>  _
        Public Property ChartScenarioPast0() As String
            Get
                Return CType(Me("ChartScenarioPast0"),String)
            End Get
            Set
                Me("ChartScenarioPast0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Past")>  _
        Public Property ChartScenarioPast1() As String
            Get
                Return CType(Me("ChartScenarioPast1"),String)
            End Get
            Set
                Me("ChartScenarioPast1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Past")>  _
        Public Property ChartScenarioPast2() As String
            Get
                Return CType(Me("ChartScenarioPast2"),String)
            End Get
            Set
                Me("ChartScenarioPast2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Past")>  _
        Public Property ChartScenarioPast3() As String
            Get
                Return CType(Me("ChartScenarioPast3"),String)
            End Get
            Set
                Me("ChartScenarioPast3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Past")>  _
        Public Property ChartScenarioPast4() As String
            Get
                Return CType(Me("ChartScenarioPast4"),String)
            End Get
            Set
                Me("ChartScenarioPast4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ChartStyleActiveIndex() As Integer
            Get
                Return CType(Me("ChartStyleActiveIndex"),Integer)
            End Get
            Set
                Me("ChartStyleActiveIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom style 2")>  _
        Public Property ChartStyleName1() As String
            Get
                Return CType(Me("ChartStyleName1"),String)
            End Get
            Set
                Me("ChartStyleName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom style 3")>  _
        Public Property ChartStyleName2() As String
            Get
                Return CType(Me("ChartStyleName2"),String)
            End Get
            Set
                Me("ChartStyleName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom style 4")>  _
        Public Property ChartStyleName3() As String
            Get
                Return CType(Me("ChartStyleName3"),String)
            End Get
            Set
                Me("ChartStyleName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom style 5")>  _
        Public Property ChartStyleName4() As String
            Get
                Return CType(Me("ChartStyleName4"),String)
            End Get
            Set
                Me("ChartStyleName4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartsAutoScaleBoolean() As Boolean
            Get
                Return CType(Me("ChartsAutoScaleBoolean"),Boolean)
            End Get
            Set
                Me("ChartsAutoScaleBoolean") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ChartsShowTaskPaneSTART() As Boolean
            Get
                Return CType(Me("ChartsShowTaskPaneSTART"),Boolean)
            End Get
            Set
                Me("ChartsShowTaskPaneSTART") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomColors() As Integer()
            Get
                Return CType(Me("CustomColors"),Integer())
            End Get
            Set
                Me("CustomColors") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("English")>  _
        Public Property Language() As String
            Get
                Return CType(Me("Language"),String)
            End Get
            Set
                Me("Language") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryExcelPersonalName() As String
            Get
                Return CType(Me("LibraryExcelPersonalName"),String)
            End Get
            Set
                Me("LibraryExcelPersonalName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryExcelPersonalPath() As String
            Get
                Return CType(Me("LibraryExcelPersonalPath"),String)
            End Get
            Set
                Me("LibraryExcelPersonalPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryExcelSharedLogin() As String
            Get
                Return CType(Me("LibraryExcelSharedLogin"),String)
            End Get
            Set
                Me("LibraryExcelSharedLogin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryExcelSharedName() As String
            Get
                Return CType(Me("LibraryExcelSharedName"),String)
            End Get
            Set
                Me("LibraryExcelSharedName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryExcelSharedPassword() As String
            Get
                Return CType(Me("LibraryExcelSharedPassword"),String)
            End Get
            Set
                Me("LibraryExcelSharedPassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryExcelSharedPath() As String
            Get
                Return CType(Me("LibraryExcelSharedPath"),String)
            End Get
            Set
                Me("LibraryExcelSharedPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryPowerPointPersonalName() As String
            Get
                Return CType(Me("LibraryPowerPointPersonalName"),String)
            End Get
            Set
                Me("LibraryPowerPointPersonalName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryPowerPointPersonalPath() As String
            Get
                Return CType(Me("LibraryPowerPointPersonalPath"),String)
            End Get
            Set
                Me("LibraryPowerPointPersonalPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryPowerPointSharedLogin() As String
            Get
                Return CType(Me("LibraryPowerPointSharedLogin"),String)
            End Get
            Set
                Me("LibraryPowerPointSharedLogin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryPowerPointSharedName() As String
            Get
                Return CType(Me("LibraryPowerPointSharedName"),String)
            End Get
            Set
                Me("LibraryPowerPointSharedName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryPowerPointSharedPassword() As String
            Get
                Return CType(Me("LibraryPowerPointSharedPassword"),String)
            End Get
            Set
                Me("LibraryPowerPointSharedPassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LibraryPowerPointSharedPath() As String
            Get
                Return CType(Me("LibraryPowerPointSharedPath"),String)
            End Get
            Set
                Me("LibraryPowerPointSharedPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SettingsFileExists() As Boolean
            Get
                Return CType(Me("SettingsFileExists"),Boolean)
            End Get
            Set
                Me("SettingsFileExists") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SettingsUpdateRequired() As Boolean
            Get
                Return CType(Me("SettingsUpdateRequired"),Boolean)
            End Get
            Set
                Me("SettingsUpdateRequired") = value
            End Set
        End Property
    End Class
End Namespace
