Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4StackedBorderColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedBorderColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style4StackedBorderColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedBorderColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4StackedBorderColor5() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedBorderColor6() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style4StackedBorderColor7() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor7"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedBorderColor8() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4StackedBorderColor8"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedBorderColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern1() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern1"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern2() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern2"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern3() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern3"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern4() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern4"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern5() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern5"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern6() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern6"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern7() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern7"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderPattern8() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderPattern8"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern1() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern1"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern2() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern2"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern3() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern3"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern4() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern4"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern5() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern5"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern6() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern6"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern7() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern7"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderPattern8() As Integer
            Get
                Return CType(Me("Style0StackedBorderPattern8"),Integer)
            End Get
            Set
                Me("Style0StackedBorderPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern1() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern1"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern2() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern2"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern3() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern3"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern4() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern4"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern5() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern5"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern6() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern6"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern7() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern7"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderPattern8() As Integer
            Get
                Return CType(Me("Style1StackedBorderPattern8"),Integer)
            End Get
            Set
                Me("Style1StackedBorderPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern1() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern1"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern2() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern2"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern3() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern3"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern4() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern4"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern5() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern5"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern6() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern6"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern7() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern7"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderPattern8() As Integer
            Get
                Return CType(Me("Style2StackedBorderPattern8"),Integer)
            End Get
            Set
                Me("Style2StackedBorderPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern1() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern1"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern2() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern2"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern3() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern3"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern4() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern4"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern5() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern5"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern6() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern6"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern7() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern7"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderPattern8() As Integer
            Get
                Return CType(Me("Style3StackedBorderPattern8"),Integer)
            End Get
            Set
                Me("Style3StackedBorderPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern1() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern1"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern2() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern2"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern3() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern3"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern4() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern4"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern5() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern5"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern6() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern6"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern7() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern7"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderPattern8() As Integer
            Get
                Return CType(Me("Style4StackedBorderPattern8"),Integer)
            End Get
            Set
                Me("Style4StackedBorderPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle1() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle1"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle2() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle2"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle3() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle3"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle4() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle4"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle5() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle5"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle6() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle6"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle7() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle7"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedBorderStyle8() As Integer
            Get
                Return CType(Me("StyleActiveStackedBorderStyle8"),Integer)
            End Get
            Set
                Me("StyleActiveStackedBorderStyle8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle1() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle1"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle2() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle2"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle3() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle3"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle4() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle4"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle5() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle5"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle6() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle6"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle7() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle7"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle7") = value
            End Set
        End Property
    End Class
End Namespace
