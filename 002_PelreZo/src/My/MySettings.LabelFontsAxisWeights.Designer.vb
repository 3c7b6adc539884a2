Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Style0CommentsHeight() As Double
            Get
                Return CType(Me("Style0CommentsHeight"),Double)
            End Get
            Set
                Me("Style0CommentsHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Style1CommentsHeight() As Double
            Get
                Return CType(Me("Style1CommentsHeight"),Double)
            End Get
            Set
                Me("Style1CommentsHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Style2CommentsHeight() As Double
            Get
                Return CType(Me("Style2CommentsHeight"),Double)
            End Get
            Set
                Me("Style2CommentsHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Style3CommentsHeight() As Double
            Get
                Return CType(Me("Style3CommentsHeight"),Double)
            End Get
            Set
                Me("Style3CommentsHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Style4CommentsHeight() As Double
            Get
                Return CType(Me("Style4CommentsHeight"),Double)
            End Get
            Set
                Me("Style4CommentsHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property StyleActiveCommentsHeight() As Double
            Get
                Return CType(Me("StyleActiveCommentsHeight"),Double)
            End Get
            Set
                Me("StyleActiveCommentsHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property Style0CommentsWidth() As Double
            Get
                Return CType(Me("Style0CommentsWidth"),Double)
            End Get
            Set
                Me("Style0CommentsWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property Style1CommentsWidth() As Double
            Get
                Return CType(Me("Style1CommentsWidth"),Double)
            End Get
            Set
                Me("Style1CommentsWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property Style2CommentsWidth() As Double
            Get
                Return CType(Me("Style2CommentsWidth"),Double)
            End Get
            Set
                Me("Style2CommentsWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property Style3CommentsWidth() As Double
            Get
                Return CType(Me("Style3CommentsWidth"),Double)
            End Get
            Set
                Me("Style3CommentsWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property Style4CommentsWidth() As Double
            Get
                Return CType(Me("Style4CommentsWidth"),Double)
            End Get
            Set
                Me("Style4CommentsWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property StyleActiveCommentsWidth() As Double
            Get
                Return CType(Me("StyleActiveCommentsWidth"),Double)
            End Get
            Set
                Me("StyleActiveCommentsWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut1() As String
            Get
                Return CType(Me("AdxShortcut1"),String)
            End Get
            Set
                Me("AdxShortcut1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut2() As String
            Get
                Return CType(Me("AdxShortcut2"),String)
            End Get
            Set
                Me("AdxShortcut2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut3() As String
            Get
                Return CType(Me("AdxShortcut3"),String)
            End Get
            Set
                Me("AdxShortcut3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property StyleActiveFontALabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("StyleActiveFontALabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("StyleActiveFontALabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property StyleActiveFontCommentsNumberFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("StyleActiveFontCommentsNumberFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("StyleActiveFontCommentsNumberFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property StyleActiveFontCommentsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("StyleActiveFontCommentsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("StyleActiveFontCommentsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property StyleActiveFontDLabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("StyleActiveFontDLabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("StyleActiveFontDLabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style0FontALabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style0FontALabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style0FontALabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Style0FontCommentsNumberFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style0FontCommentsNumberFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style0FontCommentsNumberFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property Style0FontCommentsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style0FontCommentsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style0FontCommentsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style0FontDLabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style0FontDLabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style0FontDLabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property Style1FontCommentsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style1FontCommentsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style1FontCommentsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Style1FontCommentsNumberFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style1FontCommentsNumberFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style1FontCommentsNumberFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style1FontALabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style1FontALabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style1FontALabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style1FontDLabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style1FontDLabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style1FontDLabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style2FontDLabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style2FontDLabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style2FontDLabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style2FontALabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style2FontALabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style2FontALabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style3FontALabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style3FontALabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style3FontALabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style3FontDLabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style3FontDLabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style3FontDLabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style4FontDLabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style4FontDLabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style4FontDLabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Style4FontALabelsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style4FontALabelsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style4FontALabelsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Style4FontCommentsNumberFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style4FontCommentsNumberFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style4FontCommentsNumberFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property Style4FontCommentsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style4FontCommentsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style4FontCommentsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property Style2FontCommentsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style2FontCommentsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style2FontCommentsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Style2FontCommentsNumberFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style2FontCommentsNumberFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style2FontCommentsNumberFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property Style3FontCommentsFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style3FontCommentsFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style3FontCommentsFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Style3FontCommentsNumberFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("Style3FontCommentsNumberFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Style3FontCommentsNumberFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarAbsAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style0VarAbsAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarAbsAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style0VarAbsAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarAbsAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style0VarAbsAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style0VarAbsAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style0VarAbsAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style0VarAbsAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarAbsAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style1VarAbsAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarAbsAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style1VarAbsAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarAbsAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style1VarAbsAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style1VarAbsAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style1VarAbsAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style1VarAbsAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarAbsAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style2VarAbsAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarAbsAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style2VarAbsAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarAbsAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style2VarAbsAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style2VarAbsAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style2VarAbsAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style2VarAbsAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarAbsAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style3VarAbsAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarAbsAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style3VarAbsAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarAbsAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style3VarAbsAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style3VarAbsAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style3VarAbsAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style3VarAbsAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarAbsAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style4VarAbsAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarAbsAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style4VarAbsAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarAbsAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style4VarAbsAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style4VarAbsAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style4VarAbsAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style4VarAbsAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveVarAbsAxisScenario1Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario1Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveVarAbsAxisScenario2Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario2Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveVarAbsAxisScenario3Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario3Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property StyleActiveVarAbsAxisScenario4Weight() As Double
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario4Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarRelAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style0VarRelAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style0VarRelAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarRelAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style0VarRelAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style0VarRelAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarRelAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style0VarRelAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style0VarRelAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style0VarRelAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style0VarRelAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style0VarRelAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarRelAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style1VarRelAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style1VarRelAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarRelAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style1VarRelAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style1VarRelAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarRelAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style1VarRelAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style1VarRelAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style1VarRelAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style1VarRelAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style1VarRelAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarRelAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style2VarRelAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style2VarRelAxisScenario1Weight") = value
            End Set
        End Property
        
    End Class
End Namespace
