Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property StyleActiveStackedFillColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedFillColor3")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedFillColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedFillColor4")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveStackedFillColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedFillColor5")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedFillColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedFillColor6")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property StyleActiveStackedFillColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedFillColor7")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedFillColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedFillColor8")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedFillColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0StackedFillColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor1")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedFillColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor2")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style0StackedFillColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor3")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedFillColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor4")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0StackedFillColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor5")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedFillColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor6")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style0StackedFillColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor7")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedFillColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedFillColor8")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedFillColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1StackedFillColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor1")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedFillColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor2")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style1StackedFillColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor3")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedFillColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor4")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1StackedFillColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor5")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedFillColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor6")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style1StackedFillColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor7")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedFillColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedFillColor8")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedFillColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2StackedFillColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor1")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedFillColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor2")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style2StackedFillColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor3")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedFillColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor4")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2StackedFillColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor5")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedFillColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor6")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style2StackedFillColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor7")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedFillColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedFillColor8")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedFillColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3StackedFillColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor1")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedFillColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor2")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style3StackedFillColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor3")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedFillColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor4")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3StackedFillColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor5")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedFillColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor6")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style3StackedFillColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor7")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedFillColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedFillColor8")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedFillColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4StackedFillColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor1")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedFillColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor2")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style4StackedFillColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor3")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedFillColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor4")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4StackedFillColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor5")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedFillColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor6")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style4StackedFillColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor7")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style4StackedFillColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style4StackedFillColor8")
                If (b Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(b,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedFillColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern1() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern1"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern2() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern2"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern3() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern3"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern4() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern4"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern5() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern5"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern6() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern6"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern7() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern7"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedFillPattern8() As Integer
            Get
                Return CType(Me("StyleActiveStackedFillPattern8"),Integer)
            End Get
            Set
                Me("StyleActiveStackedFillPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern1() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern1"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern2() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern2"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern3() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern3"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern4() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern4"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern5() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern5"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern6() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern6"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern7() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern7"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedFillPattern8() As Integer
            Get
                Return CType(Me("Style0StackedFillPattern8"),Integer)
            End Get
            Set
                Me("Style0StackedFillPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern1() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern1"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern2() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern2"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern3() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern3"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern4() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern4"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern5() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern5"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern5") = value
            End Set
        End Property

    End Class
End Namespace
