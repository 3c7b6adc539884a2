Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style2VarRelScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario1MarkerPattern() As Integer
            Get
                Return CType(Me("Style2VarRelScenario1MarkerPattern"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario1MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario2MarkerPattern() As Integer
            Get
                Return CType(Me("Style2VarRelScenario2MarkerPattern"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario2MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario1MarkerStyle() As Integer
            Get
                Return CType(Me("Style2VarRelScenario1MarkerStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario1MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario2MarkerStyle() As Integer
            Get
                Return CType(Me("Style2VarRelScenario2MarkerStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario2MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario3MarkerStyle() As Integer
            Get
                Return CType(Me("Style2VarRelScenario3MarkerStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario3MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario4MarkerStyle() As Integer
            Get
                Return CType(Me("Style2VarRelScenario4MarkerStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario4MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style3VarRelScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style3VarRelScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario1MarkerPattern() As Integer
            Get
                Return CType(Me("Style3VarRelScenario1MarkerPattern"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario1MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario2MarkerPattern() As Integer
            Get
                Return CType(Me("Style3VarRelScenario2MarkerPattern"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario2MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario1MarkerStyle() As Integer
            Get
                Return CType(Me("Style3VarRelScenario1MarkerStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario1MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario2MarkerStyle() As Integer
            Get
                Return CType(Me("Style3VarRelScenario2MarkerStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario2MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario3MarkerStyle() As Integer
            Get
                Return CType(Me("Style3VarRelScenario3MarkerStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario3MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarRelScenario4MarkerStyle() As Integer
            Get
                Return CType(Me("Style3VarRelScenario4MarkerStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario4MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style4VarRelScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style4VarRelScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario1MarkerPattern() As Integer
            Get
                Return CType(Me("Style4VarRelScenario1MarkerPattern"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario1MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario2MarkerPattern() As Integer
            Get
                Return CType(Me("Style4VarRelScenario2MarkerPattern"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario2MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario1MarkerStyle() As Integer
            Get
                Return CType(Me("Style4VarRelScenario1MarkerStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario1MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario2MarkerStyle() As Integer
            Get
                Return CType(Me("Style4VarRelScenario2MarkerStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario2MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario3MarkerStyle() As Integer
            Get
                Return CType(Me("Style4VarRelScenario3MarkerStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario3MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarRelScenario4MarkerStyle() As Integer
            Get
                Return CType(Me("Style4VarRelScenario4MarkerStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario4MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario1LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario1LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario1LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario1LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario1MarkerPattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario1MarkerPattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario1MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario2MarkerPattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario2MarkerPattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario2MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario1MarkerStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario1MarkerStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario1MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario2MarkerStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario2MarkerStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario2MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario3MarkerStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario3MarkerStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario3MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarRelScenario4MarkerStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario4MarkerStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario4MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsAxisScenario1LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario1LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsAxisScenario2LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario2LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsAxisScenario4LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario4LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsAxisScenario1LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario1LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsAxisScenario2LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario2LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario2LineStyle") = value
            End Set
        End Property
    End Class
End Namespace
