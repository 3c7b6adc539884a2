Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveColumnFillColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveColumnFillColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveColumnFillColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property StyleActiveColumnFillPattern3() As Integer
            Get
                Return CType(Me("StyleActiveColumnFillPattern3"),Integer)
            End Get
            Set
                Me("StyleActiveColumnFillPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveColumnFillPattern4() As Integer
            Get
                Return CType(Me("StyleActiveColumnFillPattern4"),Integer)
            End Get
            Set
                Me("StyleActiveColumnFillPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveLineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveLineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveLineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property StyleActiveLineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveLineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveLineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveLineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveLineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveLineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveLineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveLineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveLineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveLinePattern3() As Integer
            Get
                Return CType(Me("StyleActiveLinePattern3"),Integer)
            End Get
            Set
                Me("StyleActiveLinePattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property StyleActiveLineSize1() As Double
            Get
                Return CType(Me("StyleActiveLineSize1"),Double)
            End Get
            Set
                Me("StyleActiveLineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property StyleActiveLineSize2() As Double
            Get
                Return CType(Me("StyleActiveLineSize2"),Double)
            End Get
            Set
                Me("StyleActiveLineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property StyleActiveLineSize3() As Double
            Get
                Return CType(Me("StyleActiveLineSize3"),Double)
            End Get
            Set
                Me("StyleActiveLineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property StyleActiveLineSize4() As Double
            Get
                Return CType(Me("StyleActiveLineSize4"),Double)
            End Get
            Set
                Me("StyleActiveLineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveMarkerColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveMarkerColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveMarkerColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property StyleActiveMarkerColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveMarkerColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveMarkerColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveMarkerColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveMarkerColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveMarkerColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveMarkerColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveMarkerColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveMarkerColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property StyleActiveMarkerPattern3() As Integer
            Get
                Return CType(Me("StyleActiveMarkerPattern3"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveMarkerPattern4() As Integer
            Get
                Return CType(Me("StyleActiveMarkerPattern4"),Integer)
            End Get
            Set
                Me("StyleActiveMarkerPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveMarkerSize1() As Double
            Get
                Return CType(Me("StyleActiveMarkerSize1"),Double)
            End Get
            Set
                Me("StyleActiveMarkerSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveMarkerSize2() As Double
            Get
                Return CType(Me("StyleActiveMarkerSize2"),Double)
            End Get
            Set
                Me("StyleActiveMarkerSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveMarkerSize3() As Double
            Get
                Return CType(Me("StyleActiveMarkerSize3"),Double)
            End Get
            Set
                Me("StyleActiveMarkerSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property StyleActiveMarkerSize4() As Double
            Get
                Return CType(Me("StyleActiveMarkerSize4"),Double)
            End Get
            Set
                Me("StyleActiveMarkerSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Actual")>  _
        Public Property StyleActiveScenario1() As String
            Get
                Return CType(Me("StyleActiveScenario1"),String)
            End Get
            Set
                Me("StyleActiveScenario1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Past")>  _
        Public Property StyleActiveScenario2() As String
            Get
                Return CType(Me("StyleActiveScenario2"),String)
            End Get
            Set
                Me("StyleActiveScenario2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Forecast")>  _
        Public Property StyleActiveScenario3() As String
            Get
                Return CType(Me("StyleActiveScenario3"),String)
            End Get
            Set
                Me("StyleActiveScenario3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Budget")>  _
        Public Property StyleActiveScenario4() As String
            Get
                Return CType(Me("StyleActiveScenario4"),String)
            End Get
            Set
                Me("StyleActiveScenario4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0FontDLabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0FontDLabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0FontDLabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0FontALabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0FontALabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0FontALabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0FontCommentsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0FontCommentsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0FontCommentsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1FontDLabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1FontDLabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1FontDLabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1FontALabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1FontALabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1FontALabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1FontCommentsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1FontCommentsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1FontCommentsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2FontDLabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2FontDLabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2FontDLabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2FontALabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2FontALabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2FontALabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2FontCommentsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2FontCommentsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2FontCommentsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3FontDLabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3FontDLabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3FontDLabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3FontALabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3FontALabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3FontALabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3FontCommentsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3FontCommentsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3FontCommentsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4FontDLabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4FontDLabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4FontDLabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4FontALabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4FontALabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4FontALabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4FontCommentsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4FontCommentsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4FontCommentsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveFontDLabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveFontDLabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveFontDLabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveFontALabelsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveFontALabelsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveFontALabelsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveFontCommentsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveFontCommentsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveFontCommentsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style0VarAbsPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style0VarAbsNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style0VarAbsScenario3Pattern() As Integer
            Get
                Return CType(Me("Style0VarAbsScenario3Pattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsScenario3Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0VarAbsScenario4Pattern() As Integer
            Get
                Return CType(Me("Style0VarAbsScenario4Pattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsScenario4Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style1VarAbsPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style1VarAbsNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style1VarAbsScenario3Pattern() As Integer
            Get
                Return CType(Me("Style1VarAbsScenario3Pattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsScenario3Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1VarAbsScenario4Pattern() As Integer
            Get
                Return CType(Me("Style1VarAbsScenario4Pattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsScenario4Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style2VarAbsPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style2VarAbsNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style2VarAbsScenario3Pattern() As Integer
            Get
                Return CType(Me("Style2VarAbsScenario3Pattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsScenario3Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2VarAbsScenario4Pattern() As Integer
            Get
                Return CType(Me("Style2VarAbsScenario4Pattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsScenario4Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style3VarAbsPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style3VarAbsNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style3VarAbsScenario3Pattern() As Integer
            Get
                Return CType(Me("Style3VarAbsScenario3Pattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsScenario3Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3VarAbsScenario4Pattern() As Integer
            Get
                Return CType(Me("Style3VarAbsScenario4Pattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsScenario4Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property Style4VarAbsPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property Style4VarAbsNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style4VarAbsScenario3Pattern() As Integer
            Get
                Return CType(Me("Style4VarAbsScenario3Pattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsScenario3Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4VarAbsScenario4Pattern() As Integer
            Get
                Return CType(Me("Style4VarAbsScenario4Pattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsScenario4Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 180, 0")>  _
        Public Property StyleActiveVarAbsPos() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsPos"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property StyleActiveVarAbsNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsNeg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property StyleActiveVarAbsScenario3Pattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsScenario3Pattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsScenario3Pattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveVarAbsScenario4Pattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsScenario4Pattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsScenario4Pattern") = value
            End Set
        End Property
    End Class
End Namespace
