Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.12.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        '''<summary>
        '''Gets or sets the Style3BulletNegativeColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style3BulletNegativeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3BulletNegativeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3BulletNegativeColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletNegativeColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style4BulletNegativeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4BulletNegativeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4BulletNegativeColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletNegativeColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleActiveBulletNegativeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveBulletNegativeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveBulletNegativeColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletPositiveColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style0BulletPositiveColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0BulletPositiveColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0BulletPositiveColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletPositiveColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style1BulletPositiveColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1BulletPositiveColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1BulletPositiveColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletPositiveColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style2BulletPositiveColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2BulletPositiveColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2BulletPositiveColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletPositiveColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style3BulletPositiveColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3BulletPositiveColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3BulletPositiveColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletPositiveColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style4BulletPositiveColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4BulletPositiveColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4BulletPositiveColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletPositiveColor property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleActiveBulletPositiveColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveBulletPositiveColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveBulletPositiveColor") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletLowPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletLowPattern() As Integer
            Get
                Return CType(Me("Style0BulletLowPattern"),Integer)
            End Get
            Set
                Me("Style0BulletLowPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletLowPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletLowPattern() As Integer
            Get
                Return CType(Me("Style1BulletLowPattern"),Integer)
            End Get
            Set
                Me("Style1BulletLowPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletLowPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletLowPattern() As Integer
            Get
                Return CType(Me("Style2BulletLowPattern"),Integer)
            End Get
            Set
                Me("Style2BulletLowPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletLowPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletLowPattern() As Integer
            Get
                Return CType(Me("Style3BulletLowPattern"),Integer)
            End Get
            Set
                Me("Style3BulletLowPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletLowPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletLowPattern() As Integer
            Get
                Return CType(Me("Style4BulletLowPattern"),Integer)
            End Get
            Set
                Me("Style4BulletLowPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletLowPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletLowPattern() As Integer
            Get
                Return CType(Me("StyleActiveBulletLowPattern"),Integer)
            End Get
            Set
                Me("StyleActiveBulletLowPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletMidPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletMidPattern() As Integer
            Get
                Return CType(Me("Style0BulletMidPattern"),Integer)
            End Get
            Set
                Me("Style0BulletMidPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletMidPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletMidPattern() As Integer
            Get
                Return CType(Me("Style1BulletMidPattern"),Integer)
            End Get
            Set
                Me("Style1BulletMidPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletMidPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletMidPattern() As Integer
            Get
                Return CType(Me("Style2BulletMidPattern"),Integer)
            End Get
            Set
                Me("Style2BulletMidPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletMidPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletMidPattern() As Integer
            Get
                Return CType(Me("Style3BulletMidPattern"),Integer)
            End Get
            Set
                Me("Style3BulletMidPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletMidPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletMidPattern() As Integer
            Get
                Return CType(Me("Style4BulletMidPattern"),Integer)
            End Get
            Set
                Me("Style4BulletMidPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletMidPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletMidPattern() As Integer
            Get
                Return CType(Me("StyleActiveBulletMidPattern"),Integer)
            End Get
            Set
                Me("StyleActiveBulletMidPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletHighPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletHighPattern() As Integer
            Get
                Return CType(Me("Style0BulletHighPattern"),Integer)
            End Get
            Set
                Me("Style0BulletHighPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletHighPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletHighPattern() As Integer
            Get
                Return CType(Me("Style1BulletHighPattern"),Integer)
            End Get
            Set
                Me("Style1BulletHighPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletHighPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletHighPattern() As Integer
            Get
                Return CType(Me("Style2BulletHighPattern"),Integer)
            End Get
            Set
                Me("Style2BulletHighPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletHighPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletHighPattern() As Integer
            Get
                Return CType(Me("Style3BulletHighPattern"),Integer)
            End Get
            Set
                Me("Style3BulletHighPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletHighPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletHighPattern() As Integer
            Get
                Return CType(Me("Style4BulletHighPattern"),Integer)
            End Get
            Set
                Me("Style4BulletHighPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletHighPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletHighPattern() As Integer
            Get
                Return CType(Me("StyleActiveBulletHighPattern"),Integer)
            End Get
            Set
                Me("StyleActiveBulletHighPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletTargetPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletTargetPattern() As Integer
            Get
                Return CType(Me("Style0BulletTargetPattern"),Integer)
            End Get
            Set
                Me("Style0BulletTargetPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletTargetPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletTargetPattern() As Integer
            Get
                Return CType(Me("Style1BulletTargetPattern"),Integer)
            End Get
            Set
                Me("Style1BulletTargetPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletTargetPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletTargetPattern() As Integer
            Get
                Return CType(Me("Style2BulletTargetPattern"),Integer)
            End Get
            Set
                Me("Style2BulletTargetPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletTargetPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletTargetPattern() As Integer
            Get
                Return CType(Me("Style3BulletTargetPattern"),Integer)
            End Get
            Set
                Me("Style3BulletTargetPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletTargetPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletTargetPattern() As Integer
            Get
                Return CType(Me("Style4BulletTargetPattern"),Integer)
            End Get
            Set
                Me("Style4BulletTargetPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletTargetPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletTargetPattern() As Integer
            Get
                Return CType(Me("StyleActiveBulletTargetPattern"),Integer)
            End Get
            Set
                Me("StyleActiveBulletTargetPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletActualPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletActualPattern() As Integer
            Get
                Return CType(Me("Style0BulletActualPattern"),Integer)
            End Get
            Set
                Me("Style0BulletActualPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletActualPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletActualPattern() As Integer
            Get
                Return CType(Me("Style1BulletActualPattern"),Integer)
            End Get
            Set
                Me("Style1BulletActualPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletActualPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletActualPattern() As Integer
            Get
                Return CType(Me("Style2BulletActualPattern"),Integer)
            End Get
            Set
                Me("Style2BulletActualPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletActualPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletActualPattern() As Integer
            Get
                Return CType(Me("Style3BulletActualPattern"),Integer)
            End Get
            Set
                Me("Style3BulletActualPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletActualPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletActualPattern() As Integer
            Get
                Return CType(Me("Style4BulletActualPattern"),Integer)
            End Get
            Set
                Me("Style4BulletActualPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletActualPattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletActualPattern() As Integer
            Get
                Return CType(Me("StyleActiveBulletActualPattern"),Integer)
            End Get
            Set
                Me("StyleActiveBulletActualPattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletTargetStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletTargetStyle() As Integer
            Get
                Return CType(Me("Style0BulletTargetStyle"),Integer)
            End Get
            Set
                Me("Style0BulletTargetStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletTargetStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletTargetStyle() As Integer
            Get
                Return CType(Me("Style1BulletTargetStyle"),Integer)
            End Get
            Set
                Me("Style1BulletTargetStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletTargetStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletTargetStyle() As Integer
            Get
                Return CType(Me("Style2BulletTargetStyle"),Integer)
            End Get
            Set
                Me("Style2BulletTargetStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletTargetStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletTargetStyle() As Integer
            Get
                Return CType(Me("Style3BulletTargetStyle"),Integer)
            End Get
            Set
                Me("Style3BulletTargetStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletTargetStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletTargetStyle() As Integer
            Get
                Return CType(Me("Style4BulletTargetStyle"),Integer)
            End Get
            Set
                Me("Style4BulletTargetStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletTargetStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletTargetStyle() As Integer
            Get
                Return CType(Me("StyleActiveBulletTargetStyle"),Integer)
            End Get
            Set
                Me("StyleActiveBulletTargetStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletNegativePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletNegativePattern() As Integer
            Get
                Return CType(Me("Style0BulletNegativePattern"),Integer)
            End Get
            Set
                Me("Style0BulletNegativePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletNegativePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletNegativePattern() As Integer
            Get
                Return CType(Me("Style1BulletNegativePattern"),Integer)
            End Get
            Set
                Me("Style1BulletNegativePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletNegativePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletNegativePattern() As Integer
            Get
                Return CType(Me("Style2BulletNegativePattern"),Integer)
            End Get
            Set
                Me("Style2BulletNegativePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletNegativePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletNegativePattern() As Integer
            Get
                Return CType(Me("Style3BulletNegativePattern"),Integer)
            End Get
            Set
                Me("Style3BulletNegativePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletNegativePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletNegativePattern() As Integer
            Get
                Return CType(Me("Style4BulletNegativePattern"),Integer)
            End Get
            Set
                Me("Style4BulletNegativePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletNegativePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletNegativePattern() As Integer
            Get
                Return CType(Me("StyleActiveBulletNegativePattern"),Integer)
            End Get
            Set
                Me("StyleActiveBulletNegativePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0BulletPositivePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0BulletPositivePattern() As Integer
            Get
                Return CType(Me("Style0BulletPositivePattern"),Integer)
            End Get
            Set
                Me("Style0BulletPositivePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1BulletPositivePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1BulletPositivePattern() As Integer
            Get
                Return CType(Me("Style1BulletPositivePattern"),Integer)
            End Get
            Set
                Me("Style1BulletPositivePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2BulletPositivePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2BulletPositivePattern() As Integer
            Get
                Return CType(Me("Style2BulletPositivePattern"),Integer)
            End Get
            Set
                Me("Style2BulletPositivePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style3BulletPositivePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3BulletPositivePattern() As Integer
            Get
                Return CType(Me("Style3BulletPositivePattern"),Integer)
            End Get
            Set
                Me("Style3BulletPositivePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style4BulletPositivePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4BulletPositivePattern() As Integer
            Get
                Return CType(Me("Style4BulletPositivePattern"),Integer)
            End Get
            Set
                Me("Style4BulletPositivePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StyleActiveBulletPositivePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveBulletPositivePattern() As Integer
            Get
                Return CType(Me("StyleActiveBulletPositivePattern"),Integer)
            End Get
            Set
                Me("StyleActiveBulletPositivePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0VarRelAxisScenario1LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario1LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0VarRelAxisScenario2LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario2LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0VarRelAxisScenario4LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario4LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0VarRelAxisScenario1LineStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario1LineStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0VarRelAxisScenario2LineStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario2LineStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style0VarRelAxisScenario3LineStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario3LineStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1VarRelAxisScenario1LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario1LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1VarRelAxisScenario2LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario2LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1VarRelAxisScenario4LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario4LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1VarRelAxisScenario1LineStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario1LineStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1VarRelAxisScenario2LineStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario2LineStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style1VarRelAxisScenario3LineStyle property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario3LineStyle") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2VarRelAxisScenario1LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario1LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2VarRelAxisScenario2LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario2LinePattern") = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Style2VarRelAxisScenario4LinePattern property.
        '''</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario4LinePattern") = value
            End Set
        End Property
        
    End Class
    
End Namespace
