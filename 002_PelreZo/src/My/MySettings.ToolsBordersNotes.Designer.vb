Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsFontStyle3 As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsFontStyle3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsFontStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsFontStyle4 As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsFontStyle4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsFontStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsFontStyle5 As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsFontStyle5"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsFontStyle5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsFontStyleCounter As Integer
            Get
                Return CType(Me("ToolsFontStyleCounter"),Integer)
            End Get
            Set
                Me("ToolsFontStyleCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ToolsFontSize2 As Integer
            Get
                Return CType(Me("ToolsFontSize2"),Integer)
            End Get
            Set
                Me("ToolsFontSize2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property ToolsFontSize3 As Integer
            Get
                Return CType(Me("ToolsFontSize3"),Integer)
            End Get
            Set
                Me("ToolsFontSize3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property ToolsFontSize4 As Integer
            Get
                Return CType(Me("ToolsFontSize4"),Integer)
            End Get
            Set
                Me("ToolsFontSize4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14")>  _
        Public Property ToolsFontSize5 As Integer
            Get
                Return CType(Me("ToolsFontSize5"),Integer)
            End Get
            Set
                Me("ToolsFontSize5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsFontSizeCounter As Integer
            Get
                Return CType(Me("ToolsFontSizeCounter"),Integer)
            End Get
            Set
                Me("ToolsFontSizeCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property ToolsAlignHorCounter As Integer
            Get
                Return CType(Me("ToolsAlignHorCounter"),Integer)
            End Get
            Set
                Me("ToolsAlignHorCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsAlignVerCounter As Integer
            Get
                Return CType(Me("ToolsAlignVerCounter"),Integer)
            End Get
            Set
                Me("ToolsAlignVerCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property ToolsAlignCenterCounter As Integer
            Get
                Return CType(Me("ToolsAlignCenterCounter"),Integer)
            End Get
            Set
                Me("ToolsAlignCenterCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property ToolsAlignIndentLeftCounter As Integer
            Get
                Return CType(Me("ToolsAlignIndentLeftCounter"),Integer)
            End Get
            Set
                Me("ToolsAlignIndentLeftCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property ToolsAlignIndentRightCounter As Integer
            Get
                Return CType(Me("ToolsAlignIndentRightCounter"),Integer)
            End Get
            Set
                Me("ToolsAlignIndentRightCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ToolsBorderColor1 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property ToolsBorderColor2 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ToolsBorderColor3 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 128, 64")>  _
        Public Property ToolsBorderColor4 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsBorderColor5 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsBorderColor6 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsBorderColor7 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor7"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsBorderColor8 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor8"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsBorderColor9 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColor9"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColor9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ToolsBorderColorDef As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsBorderColorDef"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsBorderColorDef") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property ToolsBorderColorCounter As Integer
            Get
                Return CType(Me("ToolsBorderColorCounter"),Integer)
            End Get
            Set
                Me("ToolsBorderColorCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsBorderTypeCounter As Integer
            Get
                Return CType(Me("ToolsBorderTypeCounter"),Integer)
            End Get
            Set
                Me("ToolsBorderTypeCounter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property ToolsBorderType1 As Integer
            Get
                Return CType(Me("ToolsBorderType1"),Integer)
            End Get
            Set
                Me("ToolsBorderType1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ToolsBorderType2 As Integer
            Get
                Return CType(Me("ToolsBorderType2"),Integer)
            End Get
            Set
                Me("ToolsBorderType2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property ToolsBorderType3 As Integer
            Get
                Return CType(Me("ToolsBorderType3"),Integer)
            End Get
            Set
                Me("ToolsBorderType3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property ToolsBorderType4 As Integer
            Get
                Return CType(Me("ToolsBorderType4"),Integer)
            End Get
            Set
                Me("ToolsBorderType4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("13")>  _
        Public Property ToolsBorderType5 As Integer
            Get
                Return CType(Me("ToolsBorderType5"),Integer)
            End Get
            Set
                Me("ToolsBorderType5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsNotesColorFillNew As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFillNew"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFillNew") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsNotesColorFill1 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFill1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFill1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ToolsNotesColorFill2 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFill2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFill2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255, 255, 128")>  _
        Public Property ToolsNotesColorFill3 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFill3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFill3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property ToolsNotesColorBorderNew As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorBorderNew"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorBorderNew") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property ToolsNotesColorBorder1 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorBorder1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorBorder1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property ToolsNotesColorBorder2 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorBorder2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorBorder2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property ToolsNotesColorBorder3 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorBorder3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorBorder3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsNotesFontNew As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsNotesFontNew"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsNotesFontNew") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsNotesFont1 As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsNotesFont1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsNotesFont1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsNotesFont2 As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsNotesFont2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsNotesFont2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9pt")>  _
        Public Property ToolsNotesFont3 As Global.System.Drawing.Font
            Get
                Return CType(Me("ToolsNotesFont3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("ToolsNotesFont3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ToolsNotesColorFontNew As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFontNew"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFontNew") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property ToolsNotesColorFont1 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFont1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFont1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ToolsNotesColorFont2 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFont2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFont2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property ToolsNotesColorFont3 As Global.System.Drawing.Color
            Get
                Return CType(Me("ToolsNotesColorFont3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ToolsNotesColorFont3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style0VarAbsNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style1VarAbsNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style2VarAbsNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style3VarAbsNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style4VarAbsNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property StyleActiveVarAbsNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style0VarRelNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style1VarRelNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style2VarRelNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style3VarRelNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarRelNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarRelNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style4VarRelNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarRelNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarRelNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property StyleActiveVarRelNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarRelNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarRelNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style0VarAbsArea As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsArea"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsArea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style1VarAbsArea As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsArea"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsArea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style2VarAbsArea As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsArea"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsArea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style3VarAbsArea As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsArea"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsArea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style4VarAbsArea As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsArea"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsArea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property StyleActiveVarAbsArea As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsArea"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsArea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style0VarLineColorNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarLineColorNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarLineColorNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style1VarLineColorNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarLineColorNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarLineColorNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style2VarLineColorNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarLineColorNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarLineColorNeutral") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style3VarLineColorNeutral As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarLineColorNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarLineColorNeutral") = value
            End Set
        End Property

    End Class

End Namespace
