Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedPattern6() As Integer
            Get
                Return CType(Me("Style0StackedPattern6"),Integer)
            End Get
            Set
                Me("Style0StackedPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedPattern7() As Integer
            Get
                Return CType(Me("Style0StackedPattern7"),Integer)
            End Get
            Set
                Me("Style0StackedPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedPattern8() As Integer
            Get
                Return CType(Me("Style0StackedPattern8"),Integer)
            End Get
            Set
                Me("Style0StackedPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern1() As Integer
            Get
                Return CType(Me("Style1StackedPattern1"),Integer)
            End Get
            Set
                Me("Style1StackedPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern2() As Integer
            Get
                Return CType(Me("Style1StackedPattern2"),Integer)
            End Get
            Set
                Me("Style1StackedPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern3() As Integer
            Get
                Return CType(Me("Style1StackedPattern3"),Integer)
            End Get
            Set
                Me("Style1StackedPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern4() As Integer
            Get
                Return CType(Me("Style1StackedPattern4"),Integer)
            End Get
            Set
                Me("Style1StackedPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern5() As Integer
            Get
                Return CType(Me("Style1StackedPattern5"),Integer)
            End Get
            Set
                Me("Style1StackedPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern6() As Integer
            Get
                Return CType(Me("Style1StackedPattern6"),Integer)
            End Get
            Set
                Me("Style1StackedPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern7() As Integer
            Get
                Return CType(Me("Style1StackedPattern7"),Integer)
            End Get
            Set
                Me("Style1StackedPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedPattern8() As Integer
            Get
                Return CType(Me("Style1StackedPattern8"),Integer)
            End Get
            Set
                Me("Style1StackedPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern1() As Integer
            Get
                Return CType(Me("Style2StackedPattern1"),Integer)
            End Get
            Set
                Me("Style2StackedPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern2() As Integer
            Get
                Return CType(Me("Style2StackedPattern2"),Integer)
            End Get
            Set
                Me("Style2StackedPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern3() As Integer
            Get
                Return CType(Me("Style2StackedPattern3"),Integer)
            End Get
            Set
                Me("Style2StackedPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern4() As Integer
            Get
                Return CType(Me("Style2StackedPattern4"),Integer)
            End Get
            Set
                Me("Style2StackedPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern5() As Integer
            Get
                Return CType(Me("Style2StackedPattern5"),Integer)
            End Get
            Set
                Me("Style2StackedPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern6() As Integer
            Get
                Return CType(Me("Style2StackedPattern6"),Integer)
            End Get
            Set
                Me("Style2StackedPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern7() As Integer
            Get
                Return CType(Me("Style2StackedPattern7"),Integer)
            End Get
            Set
                Me("Style2StackedPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedPattern8() As Integer
            Get
                Return CType(Me("Style2StackedPattern8"),Integer)
            End Get
            Set
                Me("Style2StackedPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern1() As Integer
            Get
                Return CType(Me("Style3StackedPattern1"),Integer)
            End Get
            Set
                Me("Style3StackedPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern2() As Integer
            Get
                Return CType(Me("Style3StackedPattern2"),Integer)
            End Get
            Set
                Me("Style3StackedPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern3() As Integer
            Get
                Return CType(Me("Style3StackedPattern3"),Integer)
            End Get
            Set
                Me("Style3StackedPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern4() As Integer
            Get
                Return CType(Me("Style3StackedPattern4"),Integer)
            End Get
            Set
                Me("Style3StackedPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern5() As Integer
            Get
                Return CType(Me("Style3StackedPattern5"),Integer)
            End Get
            Set
                Me("Style3StackedPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern6() As Integer
            Get
                Return CType(Me("Style3StackedPattern6"),Integer)
            End Get
            Set
                Me("Style3StackedPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern7() As Integer
            Get
                Return CType(Me("Style3StackedPattern7"),Integer)
            End Get
            Set
                Me("Style3StackedPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedPattern8() As Integer
            Get
                Return CType(Me("Style3StackedPattern8"),Integer)
            End Get
            Set
                Me("Style3StackedPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern1() As Integer
            Get
                Return CType(Me("Style4StackedPattern1"),Integer)
            End Get
            Set
                Me("Style4StackedPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern2() As Integer
            Get
                Return CType(Me("Style4StackedPattern2"),Integer)
            End Get
            Set
                Me("Style4StackedPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern3() As Integer
            Get
                Return CType(Me("Style4StackedPattern3"),Integer)
            End Get
            Set
                Me("Style4StackedPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern4() As Integer
            Get
                Return CType(Me("Style4StackedPattern4"),Integer)
            End Get
            Set
                Me("Style4StackedPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern5() As Integer
            Get
                Return CType(Me("Style4StackedPattern5"),Integer)
            End Get
            Set
                Me("Style4StackedPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern6() As Integer
            Get
                Return CType(Me("Style4StackedPattern6"),Integer)
            End Get
            Set
                Me("Style4StackedPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern7() As Integer
            Get
                Return CType(Me("Style4StackedPattern7"),Integer)
            End Get
            Set
                Me("Style4StackedPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedPattern8() As Integer
            Get
                Return CType(Me("Style4StackedPattern8"),Integer)
            End Get
            Set
                Me("Style4StackedPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern1() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern1"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern2() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern2"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern3() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern3"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern4() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern4"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern5() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern5"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern6() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern6"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern7() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern7"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveStackedPattern8() As Integer
            Get
                Return CType(Me("StyleActiveStackedPattern8"),Integer)
            End Get
            Set
                Me("StyleActiveStackedPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style0BulletLowColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0BulletLowColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0BulletLowColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style1BulletLowColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1BulletLowColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1BulletLowColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style2BulletLowColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2BulletLowColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2BulletLowColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style3BulletLowColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3BulletLowColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3BulletLowColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style4BulletLowColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4BulletLowColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4BulletLowColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleActiveBulletLowColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveBulletLowColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveBulletLowColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style0BulletMidColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0BulletMidColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0BulletMidColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style1BulletMidColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1BulletMidColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1BulletMidColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style2BulletMidColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2BulletMidColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2BulletMidColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style3BulletMidColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3BulletMidColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3BulletMidColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style4BulletMidColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4BulletMidColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4BulletMidColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleActiveBulletMidColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveBulletMidColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveBulletMidColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style0BulletHighColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0BulletHighColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0BulletHighColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style1BulletHighColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1BulletHighColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1BulletHighColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style2BulletHighColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2BulletHighColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2BulletHighColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style3BulletHighColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3BulletHighColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3BulletHighColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style4BulletHighColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4BulletHighColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4BulletHighColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleActiveBulletHighColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveBulletHighColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveBulletHighColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style0BulletTargetColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0BulletTargetColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0BulletTargetColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style1BulletTargetColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1BulletTargetColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1BulletTargetColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style2BulletTargetColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2BulletTargetColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2BulletTargetColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style3BulletTargetColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3BulletTargetColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3BulletTargetColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style4BulletTargetColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4BulletTargetColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4BulletTargetColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleActiveBulletTargetColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveBulletTargetColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveBulletTargetColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style0BulletActualColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0BulletActualColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0BulletActualColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style1BulletActualColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1BulletActualColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1BulletActualColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style2BulletActualColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2BulletActualColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2BulletActualColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style3BulletActualColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style3BulletActualColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3BulletActualColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style4BulletActualColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style4BulletActualColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4BulletActualColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StyleActiveBulletActualColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("StyleActiveBulletActualColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveBulletActualColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style0BulletNegativeColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style0BulletNegativeColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0BulletNegativeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style1BulletNegativeColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style1BulletNegativeColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1BulletNegativeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Style2BulletNegativeColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Style2BulletNegativeColor")
                If value Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                End If
                Return CType(value,Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2BulletNegativeColor") = value
            End Set
        End Property

    End Class
End Namespace
