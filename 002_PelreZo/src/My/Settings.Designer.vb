Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight8() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight8"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight1() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight1"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight2() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight2"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight3() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight3"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight4() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight4"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight5() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight5"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight6() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight6"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight7() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight7"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4StackedBorderWeight8() As Double
            Get
                Return CType(Me("Style4StackedBorderWeight8"),Double)
            End Get
            Set
                Me("Style4StackedBorderWeight8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bottom layer")>  _
        Public Property StyleActiveStackedLayerName1() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName1"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 2")>  _
        Public Property StyleActiveStackedLayerName2() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName2"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 3")>  _
        Public Property StyleActiveStackedLayerName3() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName3"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 4")>  _
        Public Property StyleActiveStackedLayerName4() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName4"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 5")>  _
        Public Property StyleActiveStackedLayerName5() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName5"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 6")>  _
        Public Property StyleActiveStackedLayerName6() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName6"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 7")>  _
        Public Property StyleActiveStackedLayerName7() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName7"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top layer")>  _
        Public Property StyleActiveStackedLayerName8() As String
            Get
                Return CType(Me("StyleActiveStackedLayerName8"),String)
            End Get
            Set
                Me("StyleActiveStackedLayerName8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bottom layer")>  _
        Public Property Style0StackedLayerName1() As String
            Get
                Return CType(Me("Style0StackedLayerName1"),String)
            End Get
            Set
                Me("Style0StackedLayerName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 2")>  _
        Public Property Style0StackedLayerName2() As String
            Get
                Return CType(Me("Style0StackedLayerName2"),String)
            End Get
            Set
                Me("Style0StackedLayerName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 3")>  _
        Public Property Style0StackedLayerName3() As String
            Get
                Return CType(Me("Style0StackedLayerName3"),String)
            End Get
            Set
                Me("Style0StackedLayerName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 4")>  _
        Public Property Style0StackedLayerName4() As String
            Get
                Return CType(Me("Style0StackedLayerName4"),String)
            End Get
            Set
                Me("Style0StackedLayerName4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 5")>  _
        Public Property Style0StackedLayerName5() As String
            Get
                Return CType(Me("Style0StackedLayerName5"),String)
            End Get
            Set
                Me("Style0StackedLayerName5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 6")>  _
        Public Property Style0StackedLayerName6() As String
            Get
                Return CType(Me("Style0StackedLayerName6"),String)
            End Get
            Set
                Me("Style0StackedLayerName6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 7")>  _
        Public Property Style0StackedLayerName7() As String
            Get
                Return CType(Me("Style0StackedLayerName7"),String)
            End Get
            Set
                Me("Style0StackedLayerName7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top layer")>  _
        Public Property Style0StackedLayerName8() As String
            Get
                Return CType(Me("Style0StackedLayerName8"),String)
            End Get
            Set
                Me("Style0StackedLayerName8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bottom layer")>  _
        Public Property Style1StackedLayerName1() As String
            Get
                Return CType(Me("Style1StackedLayerName1"),String)
            End Get
            Set
                Me("Style1StackedLayerName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 2")>  _
        Public Property Style1StackedLayerName2() As String
            Get
                Return CType(Me("Style1StackedLayerName2"),String)
            End Get
            Set
                Me("Style1StackedLayerName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 3")>  _
        Public Property Style1StackedLayerName3() As String
            Get
                Return CType(Me("Style1StackedLayerName3"),String)
            End Get
            Set
                Me("Style1StackedLayerName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 4")>  _
        Public Property Style1StackedLayerName4() As String
            Get
                Return CType(Me("Style1StackedLayerName4"),String)
            End Get
            Set
                Me("Style1StackedLayerName4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 5")>  _
        Public Property Style1StackedLayerName5() As String
            Get
                Return CType(Me("Style1StackedLayerName5"),String)
            End Get
            Set
                Me("Style1StackedLayerName5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 6")>  _
        Public Property Style1StackedLayerName6() As String
            Get
                Return CType(Me("Style1StackedLayerName6"),String)
            End Get
            Set
                Me("Style1StackedLayerName6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 7")>  _
        Public Property Style1StackedLayerName7() As String
            Get
                Return CType(Me("Style1StackedLayerName7"),String)
            End Get
            Set
                Me("Style1StackedLayerName7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top layer")>  _
        Public Property Style1StackedLayerName8() As String
            Get
                Return CType(Me("Style1StackedLayerName8"),String)
            End Get
            Set
                Me("Style1StackedLayerName8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bottom layer")>  _
        Public Property Style2StackedLayerName1() As String
            Get
                Return CType(Me("Style2StackedLayerName1"),String)
            End Get
            Set
                Me("Style2StackedLayerName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 2")>  _
        Public Property Style2StackedLayerName2() As String
            Get
                Return CType(Me("Style2StackedLayerName2"),String)
            End Get
            Set
                Me("Style2StackedLayerName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 3")>  _
        Public Property Style2StackedLayerName3() As String
            Get
                Return CType(Me("Style2StackedLayerName3"),String)
            End Get
            Set
                Me("Style2StackedLayerName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 4")>  _
        Public Property Style2StackedLayerName4() As String
            Get
                Return CType(Me("Style2StackedLayerName4"),String)
            End Get
            Set
                Me("Style2StackedLayerName4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 5")>  _
        Public Property Style2StackedLayerName5() As String
            Get
                Return CType(Me("Style2StackedLayerName5"),String)
            End Get
            Set
                Me("Style2StackedLayerName5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 6")>  _
        Public Property Style2StackedLayerName6() As String
            Get
                Return CType(Me("Style2StackedLayerName6"),String)
            End Get
            Set
                Me("Style2StackedLayerName6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 7")>  _
        Public Property Style2StackedLayerName7() As String
            Get
                Return CType(Me("Style2StackedLayerName7"),String)
            End Get
            Set
                Me("Style2StackedLayerName7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top layer")>  _
        Public Property Style2StackedLayerName8() As String
            Get
                Return CType(Me("Style2StackedLayerName8"),String)
            End Get
            Set
                Me("Style2StackedLayerName8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bottom layer")>  _
        Public Property Style3StackedLayerName1() As String
            Get
                Return CType(Me("Style3StackedLayerName1"),String)
            End Get
            Set
                Me("Style3StackedLayerName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 2")>  _
        Public Property Style3StackedLayerName2() As String
            Get
                Return CType(Me("Style3StackedLayerName2"),String)
            End Get
            Set
                Me("Style3StackedLayerName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 3")>  _
        Public Property Style3StackedLayerName3() As String
            Get
                Return CType(Me("Style3StackedLayerName3"),String)
            End Get
            Set
                Me("Style3StackedLayerName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 4")>  _
        Public Property Style3StackedLayerName4() As String
            Get
                Return CType(Me("Style3StackedLayerName4"),String)
            End Get
            Set
                Me("Style3StackedLayerName4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 5")>  _
        Public Property Style3StackedLayerName5() As String
            Get
                Return CType(Me("Style3StackedLayerName5"),String)
            End Get
            Set
                Me("Style3StackedLayerName5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 6")>  _
        Public Property Style3StackedLayerName6() As String
            Get
                Return CType(Me("Style3StackedLayerName6"),String)
            End Get
            Set
                Me("Style3StackedLayerName6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 7")>  _
        Public Property Style3StackedLayerName7() As String
            Get
                Return CType(Me("Style3StackedLayerName7"),String)
            End Get
            Set
                Me("Style3StackedLayerName7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top layer")>  _
        Public Property Style3StackedLayerName8() As String
            Get
                Return CType(Me("Style3StackedLayerName8"),String)
            End Get
            Set
                Me("Style3StackedLayerName8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bottom layer")>  _
        Public Property Style4StackedLayerName1() As String
            Get
                Return CType(Me("Style4StackedLayerName1"),String)
            End Get
            Set
                Me("Style4StackedLayerName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 2")>  _
        Public Property Style4StackedLayerName2() As String
            Get
                Return CType(Me("Style4StackedLayerName2"),String)
            End Get
            Set
                Me("Style4StackedLayerName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 3")>  _
        Public Property Style4StackedLayerName3() As String
            Get
                Return CType(Me("Style4StackedLayerName3"),String)
            End Get
            Set
                Me("Style4StackedLayerName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 4")>  _
        Public Property Style4StackedLayerName4() As String
            Get
                Return CType(Me("Style4StackedLayerName4"),String)
            End Get
            Set
                Me("Style4StackedLayerName4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 5")>  _
        Public Property Style4StackedLayerName5() As String
            Get
                Return CType(Me("Style4StackedLayerName5"),String)
            End Get
            Set
                Me("Style4StackedLayerName5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 6")>  _
        Public Property Style4StackedLayerName6() As String
            Get
                Return CType(Me("Style4StackedLayerName6"),String)
            End Get
            Set
                Me("Style4StackedLayerName6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Layer 7")>  _
        Public Property Style4StackedLayerName7() As String
            Get
                Return CType(Me("Style4StackedLayerName7"),String)
            End Get
            Set
                Me("Style4StackedLayerName7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top layer")>  _
        Public Property Style4StackedLayerName8() As String
            Get
                Return CType(Me("Style4StackedLayerName8"),String)
            End Get
            Set
                Me("Style4StackedLayerName8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut181() As String
            Get
                Return CType(Me("AdxShortcut181"),String)
            End Get
            Set
                Me("AdxShortcut181") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled181() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled181"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled181") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut182() As String
            Get
                Return CType(Me("AdxShortcut182"),String)
            End Get
            Set
                Me("AdxShortcut182") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled182() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled182"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled182") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsd=""http://"& _ 
            "www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>ac<"& _ 
            "/string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>act</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>actual</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</Arr"& _ 
            "ayOfString>")>  _
        Public Property AliasesAC() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AliasesAC"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AliasesAC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsd=""http://"& _ 
            "www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>py</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <s"& _ 
            "tring>ly</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>previous</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>previous year</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <s"& _ 
            "tring>last</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>last year</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</ArrayOfString>")>  _
        Public Property AliasesPY() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AliasesPY"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AliasesPY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsd=""http://"& _ 
            "www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>fc</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <str"& _ 
            "ing>fcst</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>forecast</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>prognosis</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&" "& _ 
            " <string>estimation</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>est</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</ArrayOfString>")>  _
        Public Property AliasesFC() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AliasesFC"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AliasesFC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsd=""http://"& _ 
            "www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>pl</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <s"& _ 
            "tring>plan</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>bu</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>bud</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&" "& _ 
            " <string>budget</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>bgt</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</ArrayOfString>")>  _
        Public Property AliasesPL() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AliasesPL"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AliasesPL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsd=""http://"& _ 
            "www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>B</string"& _ 
            ">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Back</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</ArrayOfString>")>  _
        Public Property AliasesBackSeries() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AliasesBackSeries"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AliasesBackSeries") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsd=""http://"& _ 
            "www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>+</string>"& _ 
            ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>-</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>=</string"& _ 
            ">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>up</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>down</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <s"& _ 
            "tring>equal</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>sum</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>total</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</"& _ 
            "ArrayOfString>")>  _
        Public Property AliasesBehavior() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("AliasesBehavior"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("AliasesBehavior") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.PelreZo.My.MySettings
            Get
                Return Global.PelreZo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
