Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3ColumnLineColor1() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style3ColumnLineColor1")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style3ColumnLineColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style3ColumnLineColor2() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style3ColumnLineColor2")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style3ColumnLineColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3ColumnLineColor3() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style3ColumnLineColor3")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style3ColumnLineColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3ColumnLineColor4() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style3ColumnLineColor4")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style3ColumnLineColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4ColumnLineColor1() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style4ColumnLineColor1")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style4ColumnLineColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style4ColumnLineColor2() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style4ColumnLineColor2")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style4ColumnLineColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4ColumnLineColor3() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style4ColumnLineColor3")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style4ColumnLineColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4ColumnLineColor4() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("Style4ColumnLineColor4")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("Style4ColumnLineColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveColumnLineColor1() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("StyleActiveColumnLineColor1")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("StyleActiveColumnLineColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property StyleActiveColumnLineColor2() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("StyleActiveColumnLineColor2")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("StyleActiveColumnLineColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveColumnLineColor3() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("StyleActiveColumnLineColor3")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("StyleActiveColumnLineColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveColumnLineColor4() As Global.System.Drawing.Color
            Get
                Dim color_default As Object = Me("StyleActiveColumnLineColor4")
                If (color_default Is Nothing) Then
                    Return Color.Empty
                Else
                    Return CType(color_default,Color)
                End If
            End Get
            Set
                Me("StyleActiveColumnLineColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLinePattern1() As Integer
            Get
                Return CType(Me("Style0ColumnLinePattern1"),Integer)
            End Get
            Set
                Me("Style0ColumnLinePattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLinePattern2() As Integer
            Get
                Return CType(Me("Style0ColumnLinePattern2"),Integer)
            End Get
            Set
                Me("Style0ColumnLinePattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLinePattern3() As Integer
            Get
                Return CType(Me("Style0ColumnLinePattern3"),Integer)
            End Get
            Set
                Me("Style0ColumnLinePattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLinePattern4() As Integer
            Get
                Return CType(Me("Style0ColumnLinePattern4"),Integer)
            End Get
            Set
                Me("Style0ColumnLinePattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLinePattern1() As Integer
            Get
                Return CType(Me("Style1ColumnLinePattern1"),Integer)
            End Get
            Set
                Me("Style1ColumnLinePattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLinePattern2() As Integer
            Get
                Return CType(Me("Style1ColumnLinePattern2"),Integer)
            End Get
            Set
                Me("Style1ColumnLinePattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLinePattern3() As Integer
            Get
                Return CType(Me("Style1ColumnLinePattern3"),Integer)
            End Get
            Set
                Me("Style1ColumnLinePattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLinePattern4() As Integer
            Get
                Return CType(Me("Style1ColumnLinePattern4"),Integer)
            End Get
            Set
                Me("Style1ColumnLinePattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLinePattern1() As Integer
            Get
                Return CType(Me("Style2ColumnLinePattern1"),Integer)
            End Get
            Set
                Me("Style2ColumnLinePattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLinePattern2() As Integer
            Get
                Return CType(Me("Style2ColumnLinePattern2"),Integer)
            End Get
            Set
                Me("Style2ColumnLinePattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLinePattern3() As Integer
            Get
                Return CType(Me("Style2ColumnLinePattern3"),Integer)
            End Get
            Set
                Me("Style2ColumnLinePattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLinePattern4() As Integer
            Get
                Return CType(Me("Style2ColumnLinePattern4"),Integer)
            End Get
            Set
                Me("Style2ColumnLinePattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLinePattern1() As Integer
            Get
                Return CType(Me("Style3ColumnLinePattern1"),Integer)
            End Get
            Set
                Me("Style3ColumnLinePattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLinePattern2() As Integer
            Get
                Return CType(Me("Style3ColumnLinePattern2"),Integer)
            End Get
            Set
                Me("Style3ColumnLinePattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLinePattern3() As Integer
            Get
                Return CType(Me("Style3ColumnLinePattern3"),Integer)
            End Get
            Set
                Me("Style3ColumnLinePattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLinePattern4() As Integer
            Get
                Return CType(Me("Style3ColumnLinePattern4"),Integer)
            End Get
            Set
                Me("Style3ColumnLinePattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLinePattern1() As Integer
            Get
                Return CType(Me("Style4ColumnLinePattern1"),Integer)
            End Get
            Set
                Me("Style4ColumnLinePattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLinePattern2() As Integer
            Get
                Return CType(Me("Style4ColumnLinePattern2"),Integer)
            End Get
            Set
                Me("Style4ColumnLinePattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLinePattern3() As Integer
            Get
                Return CType(Me("Style4ColumnLinePattern3"),Integer)
            End Get
            Set
                Me("Style4ColumnLinePattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLinePattern4() As Integer
            Get
                Return CType(Me("Style4ColumnLinePattern4"),Integer)
            End Get
            Set
                Me("Style4ColumnLinePattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLinePattern1() As Integer
            Get
                Return CType(Me("StyleActiveColumnLinePattern1"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLinePattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLinePattern2() As Integer
            Get
                Return CType(Me("StyleActiveColumnLinePattern2"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLinePattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLinePattern3() As Integer
            Get
                Return CType(Me("StyleActiveColumnLinePattern3"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLinePattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLinePattern4() As Integer
            Get
                Return CType(Me("StyleActiveColumnLinePattern4"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLinePattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLineStyle1() As Integer
            Get
                Return CType(Me("Style0ColumnLineStyle1"),Integer)
            End Get
            Set
                Me("Style0ColumnLineStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLineStyle2() As Integer
            Get
                Return CType(Me("Style0ColumnLineStyle2"),Integer)
            End Get
            Set
                Me("Style0ColumnLineStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLineStyle3() As Integer
            Get
                Return CType(Me("Style0ColumnLineStyle3"),Integer)
            End Get
            Set
                Me("Style0ColumnLineStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnLineStyle4() As Integer
            Get
                Return CType(Me("Style0ColumnLineStyle4"),Integer)
            End Get
            Set
                Me("Style0ColumnLineStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLineStyle1() As Integer
            Get
                Return CType(Me("Style1ColumnLineStyle1"),Integer)
            End Get
            Set
                Me("Style1ColumnLineStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLineStyle2() As Integer
            Get
                Return CType(Me("Style1ColumnLineStyle2"),Integer)
            End Get
            Set
                Me("Style1ColumnLineStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLineStyle3() As Integer
            Get
                Return CType(Me("Style1ColumnLineStyle3"),Integer)
            End Get
            Set
                Me("Style1ColumnLineStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnLineStyle4() As Integer
            Get
                Return CType(Me("Style1ColumnLineStyle4"),Integer)
            End Get
            Set
                Me("Style1ColumnLineStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLineStyle1() As Integer
            Get
                Return CType(Me("Style2ColumnLineStyle1"),Integer)
            End Get
            Set
                Me("Style2ColumnLineStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLineStyle2() As Integer
            Get
                Return CType(Me("Style2ColumnLineStyle2"),Integer)
            End Get
            Set
                Me("Style2ColumnLineStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLineStyle3() As Integer
            Get
                Return CType(Me("Style2ColumnLineStyle3"),Integer)
            End Get
            Set
                Me("Style2ColumnLineStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnLineStyle4() As Integer
            Get
                Return CType(Me("Style2ColumnLineStyle4"),Integer)
            End Get
            Set
                Me("Style2ColumnLineStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLineStyle1() As Integer
            Get
                Return CType(Me("Style3ColumnLineStyle1"),Integer)
            End Get
            Set
                Me("Style3ColumnLineStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLineStyle2() As Integer
            Get
                Return CType(Me("Style3ColumnLineStyle2"),Integer)
            End Get
            Set
                Me("Style3ColumnLineStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLineStyle3() As Integer
            Get
                Return CType(Me("Style3ColumnLineStyle3"),Integer)
            End Get
            Set
                Me("Style3ColumnLineStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnLineStyle4() As Integer
            Get
                Return CType(Me("Style3ColumnLineStyle4"),Integer)
            End Get
            Set
                Me("Style3ColumnLineStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLineStyle1() As Integer
            Get
                Return CType(Me("Style4ColumnLineStyle1"),Integer)
            End Get
            Set
                Me("Style4ColumnLineStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLineStyle2() As Integer
            Get
                Return CType(Me("Style4ColumnLineStyle2"),Integer)
            End Get
            Set
                Me("Style4ColumnLineStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLineStyle3() As Integer
            Get
                Return CType(Me("Style4ColumnLineStyle3"),Integer)
            End Get
            Set
                Me("Style4ColumnLineStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4ColumnLineStyle4() As Integer
            Get
                Return CType(Me("Style4ColumnLineStyle4"),Integer)
            End Get
            Set
                Me("Style4ColumnLineStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLineStyle1() As Integer
            Get
                Return CType(Me("StyleActiveColumnLineStyle1"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLineStyle1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLineStyle2() As Integer
            Get
                Return CType(Me("StyleActiveColumnLineStyle2"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLineStyle2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLineStyle3() As Integer
            Get
                Return CType(Me("StyleActiveColumnLineStyle3"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLineStyle3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveColumnLineStyle4() As Integer
            Get
                Return CType(Me("StyleActiveColumnLineStyle4"),Integer)
            End Get
            Set
                Me("StyleActiveColumnLineStyle4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0ColumnLineSize1() As Double
            Get
                Return CType(Me("Style0ColumnLineSize1"),Double)
            End Get
            Set
                Me("Style0ColumnLineSize1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0ColumnLineSize2() As Double
            Get
                Return CType(Me("Style0ColumnLineSize2"),Double)
            End Get
            Set
                Me("Style0ColumnLineSize2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0ColumnLineSize3() As Double
            Get
                Return CType(Me("Style0ColumnLineSize3"),Double)
            End Get
            Set
                Me("Style0ColumnLineSize3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0ColumnLineSize4() As Double
            Get
                Return CType(Me("Style0ColumnLineSize4"),Double)
            End Get
            Set
                Me("Style0ColumnLineSize4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1ColumnLineSize1() As Double
            Get
                Return CType(Me("Style1ColumnLineSize1"),Double)
            End Get
            Set
                Me("Style1ColumnLineSize1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1ColumnLineSize2() As Double
            Get
                Return CType(Me("Style1ColumnLineSize2"),Double)
            End Get
            Set
                Me("Style1ColumnLineSize2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1ColumnLineSize3() As Double
            Get
                Return CType(Me("Style1ColumnLineSize3"),Double)
            End Get
            Set
                Me("Style1ColumnLineSize3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1ColumnLineSize4() As Double
            Get
                Return CType(Me("Style1ColumnLineSize4"),Double)
            End Get
            Set
                Me("Style1ColumnLineSize4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2ColumnLineSize1() As Double
            Get
                Return CType(Me("Style2ColumnLineSize1"),Double)
            End Get
            Set
                Me("Style2ColumnLineSize1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2ColumnLineSize2() As Double
            Get
                Return CType(Me("Style2ColumnLineSize2"),Double)
            End Get
            Set
                Me("Style2ColumnLineSize2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2ColumnLineSize3() As Double
            Get
                Return CType(Me("Style2ColumnLineSize3"),Double)
            End Get
            Set
                Me("Style2ColumnLineSize3") = value
            End Set
        End Property

    End Class
End Namespace
