Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleHeader2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleHeader2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleHeader3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleHeader3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleHeader4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleHeader4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleHeaderABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleHeaderABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleHeaderREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleHeaderREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorCategory() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorCategory")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorData1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorData2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorData3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorData4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorDataABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorDataABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorDataREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorDataREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorHeader1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorHeader1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorHeader2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorHeader2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorHeader3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorHeader3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorHeader4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorHeader4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorHeaderABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorHeaderABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorHeaderREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table0FontColorHeaderREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorCategory() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorCategory")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorData1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorData2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorData3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorData4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorDataABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorDataABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorDataREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorDataREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorHeader1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorHeader1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorHeader2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorHeader2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorHeader3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorHeader3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorHeader4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorHeader4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorHeaderABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorHeaderABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorHeaderREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table1FontColorHeaderREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorCategory() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorCategory")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorData1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorData2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorData3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorData4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorDataABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorDataABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorDataREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorDataREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorHeader1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorHeader1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorHeader2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorHeader2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorHeader3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorHeader3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorHeader4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorHeader4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorHeaderABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorHeaderABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorHeaderREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table2FontColorHeaderREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorCategory() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorCategory")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorData1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorData2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorData3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorData4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorDataABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorDataABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorDataREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorDataREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorHeader1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorHeader1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorHeader2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorHeader2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorHeader3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorHeader3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorHeader4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorHeader4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorHeaderABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorHeaderABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorHeaderREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table3FontColorHeaderREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorCategory() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorCategory")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorData1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorData2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorData3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorData4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorDataABS() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorDataABS")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorDataREL() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorDataREL")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorHeader1() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorHeader1")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorHeader2() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorHeader2")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorHeader3() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorHeader3")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorHeader4() As Global.System.Drawing.Color
            Get
                Dim sc As Object = Me("Table4FontColorHeader4")
                If (sc Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Color)
                Else
                    Return CType(sc,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorHeader4") = value
            End Set
        End Property
    End Class
End Namespace
