Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2ColumnLineSize4() As Double
            Get
                Return CType(Me("Style2ColumnLineSize4"),Double)
            End Get
            Set
                Me("Style2ColumnLineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3ColumnLineSize1() As Double
            Get
                Return CType(Me("Style3ColumnLineSize1"),Double)
            End Get
            Set
                Me("Style3ColumnLineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3ColumnLineSize2() As Double
            Get
                Return CType(Me("Style3ColumnLineSize2"),Double)
            End Get
            Set
                Me("Style3ColumnLineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3ColumnLineSize3() As Double
            Get
                Return CType(Me("Style3ColumnLineSize3"),Double)
            End Get
            Set
                Me("Style3ColumnLineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3ColumnLineSize4() As Double
            Get
                Return CType(Me("Style3ColumnLineSize4"),Double)
            End Get
            Set
                Me("Style3ColumnLineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4ColumnLineSize1() As Double
            Get
                Return CType(Me("Style4ColumnLineSize1"),Double)
            End Get
            Set
                Me("Style4ColumnLineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4ColumnLineSize2() As Double
            Get
                Return CType(Me("Style4ColumnLineSize2"),Double)
            End Get
            Set
                Me("Style4ColumnLineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4ColumnLineSize3() As Double
            Get
                Return CType(Me("Style4ColumnLineSize3"),Double)
            End Get
            Set
                Me("Style4ColumnLineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4ColumnLineSize4() As Double
            Get
                Return CType(Me("Style4ColumnLineSize4"),Double)
            End Get
            Set
                Me("Style4ColumnLineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveColumnLineSize1() As Double
            Get
                Return CType(Me("StyleActiveColumnLineSize1"),Double)
            End Get
            Set
                Me("StyleActiveColumnLineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveColumnLineSize2() As Double
            Get
                Return CType(Me("StyleActiveColumnLineSize2"),Double)
            End Get
            Set
                Me("StyleActiveColumnLineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveColumnLineSize3() As Double
            Get
                Return CType(Me("StyleActiveColumnLineSize3"),Double)
            End Get
            Set
                Me("StyleActiveColumnLineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveColumnLineSize4() As Double
            Get
                Return CType(Me("StyleActiveColumnLineSize4"),Double)
            End Get
            Set
                Me("StyleActiveColumnLineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario1LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario1LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario2LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario2LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario4LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario4LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleACtiveVarAbsColumnScenario1LinePattern() As Integer
            Get
                Return CType(Me("StyleACtiveVarAbsColumnScenario1LinePattern"),Integer)
            End Get
            Set
                Me("StyleACtiveVarAbsColumnScenario1LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleACtiveVarAbsColumnScenario2LinePattern() As Integer
            Get
                Return CType(Me("StyleACtiveVarAbsColumnScenario2LinePattern"),Integer)
            End Get
            Set
                Me("StyleACtiveVarAbsColumnScenario2LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleACtiveVarAbsColumnScenario3LinePattern() As Integer
            Get
                Return CType(Me("StyleACtiveVarAbsColumnScenario3LinePattern"),Integer)
            End Get
            Set
                Me("StyleACtiveVarAbsColumnScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleACtiveVarAbsColumnScenario4LinePattern() As Integer
            Get
                Return CType(Me("StyleACtiveVarAbsColumnScenario4LinePattern"),Integer)
            End Get
            Set
                Me("StyleACtiveVarAbsColumnScenario4LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsColumnScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsColumnScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsColumnScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsColumnScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsColumnScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsColumnScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsColumnScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsColumnScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsColumnScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsColumnScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsColumnScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsColumnScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario1LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario1LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario2LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario2LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario3LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario3LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsColumnScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsColumnScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsColumnScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsColumnScenario1LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario1LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario1LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsColumnScenario2LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario2LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario2LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsColumnScenario3LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario3LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario3LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsColumnScenario4LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsColumnScenario4LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsColumnScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0VarAbsColumnScenario1Weight() As Double
            Get
                Return CType(Me("Style0VarAbsColumnScenario1Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsColumnScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0VarAbsColumnScenario2Weight() As Double
            Get
                Return CType(Me("Style0VarAbsColumnScenario2Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsColumnScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0VarAbsColumnScenario3Weight() As Double
            Get
                Return CType(Me("Style0VarAbsColumnScenario3Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsColumnScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0VarAbsColumnScenario4Weight() As Double
            Get
                Return CType(Me("Style0VarAbsColumnScenario4Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsColumnScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1VarAbsColumnScenario1Weight() As Double
            Get
                Return CType(Me("Style1VarAbsColumnScenario1Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsColumnScenario1Weight") = value
            End Set
        End Property
        
    End Class
    
End Namespace
