Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern6() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern6"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern7() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern7"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedFillPattern8() As Integer
            Get
                Return CType(Me("Style1StackedFillPattern8"),Integer)
            End Get
            Set
                Me("Style1StackedFillPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern1() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern1"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern2() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern2"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern3() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern3"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern4() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern4"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern5() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern5"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern6() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern6"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern7() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern7"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedFillPattern8() As Integer
            Get
                Return CType(Me("Style2StackedFillPattern8"),Integer)
            End Get
            Set
                Me("Style2StackedFillPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern1() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern1"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern2() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern2"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern3() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern3"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern4() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern4"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern5() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern5"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern6() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern6"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern7() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern7"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedFillPattern8() As Integer
            Get
                Return CType(Me("Style3StackedFillPattern8"),Integer)
            End Get
            Set
                Me("Style3StackedFillPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern1() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern1"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern2() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern2"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern3() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern3"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern4() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern4"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern5() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern5"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern6() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern6"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern7() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern7"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedFillPattern8() As Integer
            Get
                Return CType(Me("Style4StackedFillPattern8"),Integer)
            End Get
            Set
                Me("Style4StackedFillPattern8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveStackedBorderColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor1")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedBorderColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor2")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property StyleActiveStackedBorderColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor3")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedBorderColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor4")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveStackedBorderColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor5")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedBorderColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor6")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property StyleActiveStackedBorderColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor7")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property StyleActiveStackedBorderColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("StyleActiveStackedBorderColor8")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("StyleActiveStackedBorderColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0StackedBorderColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor1")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedBorderColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor2")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style0StackedBorderColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor3")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedBorderColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor4")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0StackedBorderColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor5")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedBorderColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor6")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style0StackedBorderColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor7")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style0StackedBorderColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style0StackedBorderColor8")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style0StackedBorderColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1StackedBorderColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor1")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedBorderColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor2")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style1StackedBorderColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor3")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedBorderColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor4")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1StackedBorderColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor5")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedBorderColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor6")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style1StackedBorderColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor7")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style1StackedBorderColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style1StackedBorderColor8")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style1StackedBorderColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2StackedBorderColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor1")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedBorderColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor2")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style2StackedBorderColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor3")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedBorderColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor4")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2StackedBorderColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor5")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedBorderColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor6")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style2StackedBorderColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor7")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style2StackedBorderColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style2StackedBorderColor8")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style2StackedBorderColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3StackedBorderColor1() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor1")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedBorderColor2() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor2")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style3StackedBorderColor3() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor3")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedBorderColor4() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor4")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3StackedBorderColor5() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor5")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedBorderColor6() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor6")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 115, 115")>  _
        Public Property Style3StackedBorderColor7() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor7")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 191, 191")>  _
        Public Property Style3StackedBorderColor8() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Style3StackedBorderColor8")
                If b Is Nothing Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(b,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Style3StackedBorderColor8") = value
            End Set
        End Property

    End Class
End Namespace
