Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style0VarRelPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style0VarRelNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarRelScenario1MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelScenario1MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelScenario1MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style0VarRelScenario2MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelScenario2MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelScenario2MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarRelScenario3MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelScenario3MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelScenario3MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarRelScenario4MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelScenario4MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelScenario4MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style0VarRelScenario3MarkerPattern() As Integer
            Get
                Return CType(Me("Style0VarRelScenario3MarkerPattern"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario3MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0VarRelScenario4MarkerPattern() As Integer
            Get
                Return CType(Me("Style0VarRelScenario4MarkerPattern"),Integer)
            End Get
            Set
                Me("Style0VarRelScenario4MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style1VarRelPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style1VarRelNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarRelScenario1MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelScenario1MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelScenario1MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style1VarRelScenario2MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelScenario2MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelScenario2MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarRelScenario3MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelScenario3MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelScenario3MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarRelScenario4MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelScenario4MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelScenario4MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style1VarRelScenario3MarkerPattern() As Integer
            Get
                Return CType(Me("Style1VarRelScenario3MarkerPattern"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario3MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1VarRelScenario4MarkerPattern() As Integer
            Get
                Return CType(Me("Style1VarRelScenario4MarkerPattern"),Integer)
            End Get
            Set
                Me("Style1VarRelScenario4MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style2VarRelPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style2VarRelNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarRelScenario1MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelScenario1MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelScenario1MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style2VarRelScenario2MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelScenario2MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelScenario2MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarRelScenario3MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelScenario3MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelScenario3MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarRelScenario4MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelScenario4MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelScenario4MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style2VarRelScenario3MarkerPattern() As Integer
            Get
                Return CType(Me("Style2VarRelScenario3MarkerPattern"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario3MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2VarRelScenario4MarkerPattern() As Integer
            Get
                Return CType(Me("Style2VarRelScenario4MarkerPattern"),Integer)
            End Get
            Set
                Me("Style2VarRelScenario4MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style3VarRelPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style3VarRelNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarRelScenario1MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelScenario1MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelScenario1MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style3VarRelScenario2MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelScenario2MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelScenario2MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarRelScenario3MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelScenario3MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelScenario3MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarRelScenario4MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelScenario4MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelScenario4MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style3VarRelScenario3MarkerPattern() As Integer
            Get
                Return CType(Me("Style3VarRelScenario3MarkerPattern"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario3MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3VarRelScenario4MarkerPattern() As Integer
            Get
                Return CType(Me("Style3VarRelScenario4MarkerPattern"),Integer)
            End Get
            Set
                Me("Style3VarRelScenario4MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style4VarRelPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style4VarRelNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarRelScenario1MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelScenario1MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelScenario1MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style4VarRelScenario2MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelScenario2MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelScenario2MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarRelScenario3MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelScenario3MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelScenario3MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarRelScenario4MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelScenario4MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelScenario4MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style4VarRelScenario3MarkerPattern() As Integer
            Get
                Return CType(Me("Style4VarRelScenario3MarkerPattern"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario3MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4VarRelScenario4MarkerPattern() As Integer
            Get
                Return CType(Me("Style4VarRelScenario4MarkerPattern"),Integer)
            End Get
            Set
                Me("Style4VarRelScenario4MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property StyleActiveVarRelPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property StyleActiveVarRelNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarRelScenario1MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelScenario1MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelScenario1MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property StyleActiveVarRelScenario2MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelScenario2MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelScenario2MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarRelScenario3MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelScenario3MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelScenario3MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarRelScenario4MarkerColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelScenario4MarkerColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelScenario4MarkerColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property StyleActiveVarRelScenario3MarkerPattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario3MarkerPattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario3MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveVarRelScenario4MarkerPattern() As Integer
            Get
                Return CType(Me("StyleActiveVarRelScenario4MarkerPattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarRelScenario4MarkerPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style0VarLineColorPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarLineColorPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarLineColorPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style0VarLineColorNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarLineColorNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarLineColorNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarLineType() As Integer
            Get
                Return CType(Me("Style0VarLineType"),Integer)
            End Get
            Set
                Me("Style0VarLineType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style1VarLineColorPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarLineColorPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarLineColorPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style1VarLineColorNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarLineColorNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarLineColorNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarLineType() As Integer
            Get
                Return CType(Me("Style1VarLineType"),Integer)
            End Get
            Set
                Me("Style1VarLineType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style2VarLineColorPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarLineColorPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarLineColorPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style2VarLineColorNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarLineColorNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarLineColorNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarLineType() As Integer
            Get
                Return CType(Me("Style2VarLineType"),Integer)
            End Get
            Set
                Me("Style2VarLineType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style3VarLineColorPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarLineColorPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarLineColorPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style3VarLineColorNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarLineColorNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarLineColorNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarLineType() As Integer
            Get
                Return CType(Me("Style3VarLineType"),Integer)
            End Get
            Set
                Me("Style3VarLineType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style4VarLineColorPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarLineColorPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarLineColorPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style4VarLineColorNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarLineColorNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarLineColorNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarLineType() As Integer
            Get
                Return CType(Me("Style4VarLineType"),Integer)
            End Get
            Set
                Me("Style4VarLineType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property StyleActiveVarLineColorPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarLineColorPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarLineColorPos") = value
            End Set
        End Property
        
    End Class
End Namespace
