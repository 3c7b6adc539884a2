Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3LinePattern1() As Integer
            Get
                Return CType(Me("Style3LinePattern1"),Integer)
            End Get
            Set
                Me("Style3LinePattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3LinePattern2() As Integer
            Get
                Return CType(Me("Style3LinePattern2"),Integer)
            End Get
            Set
                Me("Style3LinePattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3LinePattern4() As Integer
            Get
                Return CType(Me("Style3LinePattern4"),Integer)
            End Get
            Set
                Me("Style3LinePattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3LineStyle1() As Integer
            Get
                Return CType(Me("Style3LineStyle1"),Integer)
            End Get
            Set
                Me("Style3LineStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3LineStyle2() As Integer
            Get
                Return CType(Me("Style3LineStyle2"),Integer)
            End Get
            Set
                Me("Style3LineStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3LineStyle3() As Integer
            Get
                Return CType(Me("Style3LineStyle3"),Integer)
            End Get
            Set
                Me("Style3LineStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3LineStyle4() As Integer
            Get
                Return CType(Me("Style3LineStyle4"),Integer)
            End Get
            Set
                Me("Style3LineStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3MarkerPattern1() As Integer
            Get
                Return CType(Me("Style3MarkerPattern1"),Integer)
            End Get
            Set
                Me("Style3MarkerPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3MarkerPattern2() As Integer
            Get
                Return CType(Me("Style3MarkerPattern2"),Integer)
            End Get
            Set
                Me("Style3MarkerPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3MarkerStyle1() As Integer
            Get
                Return CType(Me("Style3MarkerStyle1"),Integer)
            End Get
            Set
                Me("Style3MarkerStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3MarkerStyle2() As Integer
            Get
                Return CType(Me("Style3MarkerStyle2"),Integer)
            End Get
            Set
                Me("Style3MarkerStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3MarkerStyle3() As Integer
            Get
                Return CType(Me("Style3MarkerStyle3"),Integer)
            End Get
            Set
                Me("Style3MarkerStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3MarkerStyle4() As Integer
            Get
                Return CType(Me("Style3MarkerStyle4"),Integer)
            End Get
            Set
                Me("Style3MarkerStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnFillPattern1() As Integer
            Get
                Return CType(Me("Style4ColumnFillPattern1"),Integer)
            End Get
            Set
                Me("Style4ColumnFillPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnFillPattern2() As Integer
            Get
                Return CType(Me("Style4ColumnFillPattern2"),Integer)
            End Get
            Set
                Me("Style4ColumnFillPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4LinePattern1() As Integer
            Get
                Return CType(Me("Style4LinePattern1"),Integer)
            End Get
            Set
                Me("Style4LinePattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4LinePattern2() As Integer
            Get
                Return CType(Me("Style4LinePattern2"),Integer)
            End Get
            Set
                Me("Style4LinePattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4LinePattern4() As Integer
            Get
                Return CType(Me("Style4LinePattern4"),Integer)
            End Get
            Set
                Me("Style4LinePattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4LineStyle1() As Integer
            Get
                Return CType(Me("Style4LineStyle1"),Integer)
            End Get
            Set
                Me("Style4LineStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4LineStyle2() As Integer
            Get
                Return CType(Me("Style4LineStyle2"),Integer)
            End Get
            Set
                Me("Style4LineStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4LineStyle3() As Integer
            Get
                Return CType(Me("Style4LineStyle3"),Integer)
            End Get
            Set
                Me("Style4LineStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4LineStyle4() As Integer
            Get
                Return CType(Me("Style4LineStyle4"),Integer)
            End Get
            Set
                Me("Style4LineStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4MarkerPattern1() As Integer
            Get
                Return CType(Me("Style4MarkerPattern1"),Integer)
            End Get
            Set
                Me("Style4MarkerPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4MarkerPattern2() As Integer
            Get
                Return CType(Me("Style4MarkerPattern2"),Integer)
            End Get
            Set
                Me("Style4MarkerPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4MarkerStyle1() As Integer
            Get
                Return CType(Me("Style4MarkerStyle1"),Integer)
            End Get
            Set
                Me("Style4MarkerStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4MarkerStyle2() As Integer
            Get
                Return CType(Me("Style4MarkerStyle2"),Integer)
            End Get
            Set
                Me("Style4MarkerStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4MarkerStyle3() As Integer
            Get
                Return CType(Me("Style4MarkerStyle3"),Integer)
            End Get
            Set
                Me("Style4MarkerStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4MarkerStyle4() As Integer
            Get
                Return CType(Me("Style4MarkerStyle4"),Integer)
            End Get
            Set
                Me("Style4MarkerStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnFillPattern1() As Integer
            Get
                Return CType(Me("StyleActiveColumnFillPattern1"),Integer)
            End Get
            Set
                Me("StyleActiveColumnFillPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnFillPattern2() As Integer
            Get
                Return CType(Me("StyleActiveColumnFillPattern2"),Integer)
            End Get
            Set
                Me("StyleActiveColumnFillPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveLinePattern1() As Integer
            Get
                Return CType(Me("StyleActiveLinePattern1"),Integer)
            End Get
            Set
                Me("StyleActiveLinePattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveLinePattern2() As Integer
            Get
                Return CType(Me("StyleActiveLinePattern2"),Integer)
            End Get
            Set
                Me("StyleActiveLinePattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveLinePattern4() As Integer
            Get
                Return CType(Me("StyleActiveLinePattern4"),Integer)
            End Get
            Set
                Me("StyleActiveLinePattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveLineStyle1() As Integer
            Get
                Return CType(Me("StyleActiveLineStyle1"),Integer)
            End Get
            Set
                Me("StyleActiveLineStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveLineStyle2() As Integer
            Get
                Return CType(Me("StyleActiveLineStyle2"),Integer)
            End Get
            Set
                Me("StyleActiveLineStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveLineStyle3() As Integer
            Get
                Return CType(Me("StyleActiveLineStyle3"),Integer)
            End Get
            Set
                Me("StyleActiveLineStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveLineStyle4() As Integer
            Get
                Return CType(Me("StyleActiveLineStyle4"),Integer)
            End Get
            Set
                Me("StyleActiveLineStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveMarkerPattern1() As Integer
            Get
                Return CType(Me("StyleActiveMarkerPattern1"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveMarkerPattern2() As Integer
            Get
                Return CType(Me("StyleActiveMarkerPattern2"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveMarkerStyle1() As Integer
            Get
                Return CType(Me("StyleActiveMarkerStyle1"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveMarkerStyle2() As Integer
            Get
                Return CType(Me("StyleActiveMarkerStyle2"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveMarkerStyle3() As Integer
            Get
                Return CType(Me("StyleActiveMarkerStyle3"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveMarkerStyle4() As Integer
            Get
                Return CType(Me("StyleActiveMarkerStyle4"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsScenario1Pattern() As Integer
            Get
                Return CType(Me("Style0VarAbsScenario1Pattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsScenario1Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsScenario2Pattern() As Integer
            Get
                Return CType(Me("Style0VarAbsScenario2Pattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsScenario2Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsScenario1Pattern() As Integer
            Get
                Return CType(Me("Style1VarAbsScenario1Pattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsScenario1Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsScenario2Pattern() As Integer
            Get
                Return CType(Me("Style1VarAbsScenario2Pattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsScenario2Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsScenario1Pattern() As Integer
            Get
                Return CType(Me("Style2VarAbsScenario1Pattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsScenario1Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsScenario2Pattern() As Integer
            Get
                Return CType(Me("Style2VarAbsScenario2Pattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsScenario2Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsScenario1Pattern() As Integer
            Get
                Return CType(Me("Style3VarAbsScenario1Pattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsScenario1Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsScenario2Pattern() As Integer
            Get
                Return CType(Me("Style3VarAbsScenario2Pattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsScenario2Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsScenario1Pattern() As Integer
            Get
                Return CType(Me("Style4VarAbsScenario1Pattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsScenario1Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsScenario2Pattern() As Integer
            Get
                Return CType(Me("Style4VarAbsScenario2Pattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsScenario2Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsScenario1Pattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsScenario1Pattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsScenario1Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsScenario2Pattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsScenario2Pattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsScenario2Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style0VarRelScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style0VarRelScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario1MarkerPattern() As Integer
            Get
                Return CType(Me("Style0VarRelScenario1MarkerPattern"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario1MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario2MarkerPattern() As Integer
            Get
                Return CType(Me("Style0VarRelScenario2MarkerPattern"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario2MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario1MarkerStyle() As Integer
            Get
                Return CType(Me("Style0VarRelScenario1MarkerStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario1MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario2MarkerStyle() As Integer
            Get
                Return CType(Me("Style0VarRelScenario2MarkerStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario2MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario3MarkerStyle() As Integer
            Get
                Return CType(Me("Style0VarRelScenario3MarkerStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario3MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarRelScenario4MarkerStyle() As Integer
            Get
                Return CType(Me("Style0VarRelScenario4MarkerStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario4MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style1VarRelScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style1VarRelScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario1MarkerPattern() As Integer
            Get
                Return CType(Me("Style1VarRelScenario1MarkerPattern"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario1MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario2MarkerPattern() As Integer
            Get
                Return CType(Me("Style1VarRelScenario2MarkerPattern"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario2MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario1MarkerStyle() As Integer
            Get
                Return CType(Me("Style1VarRelScenario1MarkerStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario1MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario2MarkerStyle() As Integer
            Get
                Return CType(Me("Style1VarRelScenario2MarkerStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario2MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario3MarkerStyle() As Integer
            Get
                Return CType(Me("Style1VarRelScenario3MarkerStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario3MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarRelScenario4MarkerStyle() As Integer
            Get
                Return CType(Me("Style1VarRelScenario4MarkerStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario4MarkerStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarRelScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style2VarRelScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario1LinePattern") = value
            End Set
        End Property
        
    End Class
    
End Namespace
