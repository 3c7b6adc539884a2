Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarRelAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style3VarRelAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarRelAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarRelAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarRelAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3VarRelAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style3VarRelAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarRelAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarRelAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style4VarRelAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarRelAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarRelAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarRelAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4VarRelAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style4VarRelAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarRelAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarRelAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property StyleActiveVarRelAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarRelAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarRelAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveVarRelAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveVarRelAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0VarRelMarkerScenario1Size() As Integer
            Get
                Return CType(Me("Style0VarRelMarkerScenario1Size"),Integer)
            End Get
            Set
                Me("Style0VarRelMarkerScenario1Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0VarRelMarkerScenario2Size() As Integer
            Get
                Return CType(Me("Style0VarRelMarkerScenario2Size"),Integer)
            End Get
            Set
                Me("Style0VarRelMarkerScenario2Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0VarRelMarkerScenario3Size() As Integer
            Get
                Return CType(Me("Style0VarRelMarkerScenario3Size"),Integer)
            End Get
            Set
                Me("Style0VarRelMarkerScenario3Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0VarRelMarkerScenario4Size() As Integer
            Get
                Return CType(Me("Style0VarRelMarkerScenario4Size"),Integer)
            End Get
            Set
                Me("Style0VarRelMarkerScenario4Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1VarRelMarkerScenario1Size() As Integer
            Get
                Return CType(Me("Style1VarRelMarkerScenario1Size"),Integer)
            End Get
            Set
                Me("Style1VarRelMarkerScenario1Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1VarRelMarkerScenario2Size() As Integer
            Get
                Return CType(Me("Style1VarRelMarkerScenario2Size"),Integer)
            End Get
            Set
                Me("Style1VarRelMarkerScenario2Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1VarRelMarkerScenario3Size() As Integer
            Get
                Return CType(Me("Style1VarRelMarkerScenario3Size"),Integer)
            End Get
            Set
                Me("Style1VarRelMarkerScenario3Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1VarRelMarkerScenario4Size() As Integer
            Get
                Return CType(Me("Style1VarRelMarkerScenario4Size"),Integer)
            End Get
            Set
                Me("Style1VarRelMarkerScenario4Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2VarRelMarkerScenario1Size() As Integer
            Get
                Return CType(Me("Style2VarRelMarkerScenario1Size"),Integer)
            End Get
            Set
                Me("Style2VarRelMarkerScenario1Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2VarRelMarkerScenario2Size() As Integer
            Get
                Return CType(Me("Style2VarRelMarkerScenario2Size"),Integer)
            End Get
            Set
                Me("Style2VarRelMarkerScenario2Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2VarRelMarkerScenario3Size() As Integer
            Get
                Return CType(Me("Style2VarRelMarkerScenario3Size"),Integer)
            End Get
            Set
                Me("Style2VarRelMarkerScenario3Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2VarRelMarkerScenario4Size() As Integer
            Get
                Return CType(Me("Style2VarRelMarkerScenario4Size"),Integer)
            End Get
            Set
                Me("Style2VarRelMarkerScenario4Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3VarRelMarkerScenario1Size() As Integer
            Get
                Return CType(Me("Style3VarRelMarkerScenario1Size"),Integer)
            End Get
            Set
                Me("Style3VarRelMarkerScenario1Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3VarRelMarkerScenario2Size() As Integer
            Get
                Return CType(Me("Style3VarRelMarkerScenario2Size"),Integer)
            End Get
            Set
                Me("Style3VarRelMarkerScenario2Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3VarRelMarkerScenario3Size() As Integer
            Get
                Return CType(Me("Style3VarRelMarkerScenario3Size"),Integer)
            End Get
            Set
                Me("Style3VarRelMarkerScenario3Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3VarRelMarkerScenario4Size() As Integer
            Get
                Return CType(Me("Style3VarRelMarkerScenario4Size"),Integer)
            End Get
            Set
                Me("Style3VarRelMarkerScenario4Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4VarRelMarkerScenario1Size() As Integer
            Get
                Return CType(Me("Style4VarRelMarkerScenario1Size"),Integer)
            End Get
            Set
                Me("Style4VarRelMarkerScenario1Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4VarRelMarkerScenario2Size() As Integer
            Get
                Return CType(Me("Style4VarRelMarkerScenario2Size"),Integer)
            End Get
            Set
                Me("Style4VarRelMarkerScenario2Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4VarRelMarkerScenario3Size() As Integer
            Get
                Return CType(Me("Style4VarRelMarkerScenario3Size"),Integer)
            End Get
            Set
                Me("Style4VarRelMarkerScenario3Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4VarRelMarkerScenario4Size() As Integer
            Get
                Return CType(Me("Style4VarRelMarkerScenario4Size"),Integer)
            End Get
            Set
                Me("Style4VarRelMarkerScenario4Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveVarRelMarkerScenario1Size() As Integer
            Get
                Return CType(Me("StyleActiveVarRelMarkerScenario1Size"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelMarkerScenario1Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveVarRelMarkerScenario2Size() As Integer
            Get
                Return CType(Me("StyleActiveVarRelMarkerScenario2Size"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelMarkerScenario2Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveVarRelMarkerScenario3Size() As Integer
            Get
                Return CType(Me("StyleActiveVarRelMarkerScenario3Size"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelMarkerScenario3Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveVarRelMarkerScenario4Size() As Integer
            Get
                Return CType(Me("StyleActiveVarRelMarkerScenario4Size"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelMarkerScenario4Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFill1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255, 255, 128")>  _
        Public Property ToolsFill2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ToolsFill3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property ToolsFill4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFill5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFill6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFill7() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill7"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFill8() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill8"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFill9() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFill9"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFill9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property ToolsFillAltRow() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFillAltRow"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFillAltRow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property ToolsFillAltCol() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFillAltCol"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFillAltCol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property ToolsFillColorCounter() As Integer
            Get
                Return CType(Me("ToolsFillColorCounter"),Integer)
            End Get
            Set
                Me("ToolsFillColorCounter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ToolsFontColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ToolsFontColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property ToolsFontColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFontColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFontColor5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFontColor6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFontColor7() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor7"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFontColor8() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor8"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsFontColor9() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColor9"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColor9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ToolsFontColorDef() As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsFontColorDef"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsFontColorDef") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property ToolsFontColorCounter() As Integer
            Get
                Return CType(Me("ToolsFontColorCounter"),Integer)
            End Get
            Set
                Me("ToolsFontColorCounter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsFontStyle1() As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsFontStyle1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsFontStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsFontStyle2() As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsFontStyle2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsFontStyle2") = value
            End Set
        End Property
    End Class
End Namespace
