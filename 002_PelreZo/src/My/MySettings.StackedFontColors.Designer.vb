Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline7() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline7"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2StackedFontOutline8() As Boolean
            Get
                Return CType(Me("Style2StackedFontOutline8"),Boolean)
            End Get
            Set
                Me("Style2StackedFontOutline8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline1() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline1"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline2() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline2"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline3() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline3"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline4() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline4"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline5() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline5"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline6() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline6"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline7() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline7"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3StackedFontOutline8() As Boolean
            Get
                Return CType(Me("Style3StackedFontOutline8"),Boolean)
            End Get
            Set
                Me("Style3StackedFontOutline8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline1() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline1"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline2() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline2"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline3() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline3"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline4() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline4"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline5() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline5"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline6() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline6"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline7() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline7"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4StackedFontOutline8() As Boolean
            Get
                Return CType(Me("Style4StackedFontOutline8"),Boolean)
            End Get
            Set
                Me("Style4StackedFontOutline8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property StyleActiveStackedFontColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor1")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveStackedFontColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor2")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property StyleActiveStackedFontColor3() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor3")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveStackedFontColor4() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor4")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property StyleActiveStackedFontColor5() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor5")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveStackedFontColor6() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor6")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property StyleActiveStackedFontColor7() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor7")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveStackedFontColor8() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFontColor8")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFontColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style0StackedFontColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor1")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0StackedFontColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor2")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style0StackedFontColor3() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor3")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0StackedFontColor4() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor4")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style0StackedFontColor5() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor5")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0StackedFontColor6() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor6")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style0StackedFontColor7() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor7")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0StackedFontColor8() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0StackedFontColor8")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFontColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style1StackedFontColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor1")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1StackedFontColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor2")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style1StackedFontColor3() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor3")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1StackedFontColor4() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor4")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style1StackedFontColor5() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor5")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1StackedFontColor6() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor6")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style1StackedFontColor7() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor7")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1StackedFontColor8() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1StackedFontColor8")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFontColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style2StackedFontColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor1")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2StackedFontColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor2")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style2StackedFontColor3() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor3")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2StackedFontColor4() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor4")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style2StackedFontColor5() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor5")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2StackedFontColor6() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor6")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style2StackedFontColor7() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor7")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2StackedFontColor8() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2StackedFontColor8")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFontColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style3StackedFontColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor1")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3StackedFontColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor2")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style3StackedFontColor3() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor3")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3StackedFontColor4() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor4")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style3StackedFontColor5() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor5")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3StackedFontColor6() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor6")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style3StackedFontColor7() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor7")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3StackedFontColor8() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3StackedFontColor8")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFontColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style4StackedFontColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor1")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4StackedFontColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor2")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style4StackedFontColor3() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor3")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4StackedFontColor4() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor4")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style4StackedFontColor5() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor5")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4StackedFontColor6() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor6")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style4StackedFontColor7() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor7")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4StackedFontColor8() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4StackedFontColor8")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFontColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveStackedFillColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFillColor1")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedFillColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveStackedFillColor2")
                If (value Is Nothing) Then
                    Return New Global.System.Drawing.Color()
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor2") = value
            End Set
        End Property
    End Class
End Namespace
