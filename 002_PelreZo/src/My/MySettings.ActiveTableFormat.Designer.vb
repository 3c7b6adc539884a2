Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleHeader4() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleHeader4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleHeaderABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleHeaderABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleHeaderREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleHeaderREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorCategory() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorCategory")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData1() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorData1")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData2() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorData2")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData3() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorData3")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData4() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorData4")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorDataABS() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorDataABS")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorDataREL() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorDataREL")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorHeader1() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorHeader1")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorHeader2() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorHeader2")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorHeader3() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorHeader3")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorHeader4() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorHeader4")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorHeaderABS() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorHeaderABS")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorHeaderREL() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFontColorHeaderREL")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFontAlignmentHorCategory() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorCategory"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorData1() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorData1"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorData2() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorData2"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorData3() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorData3"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorData4() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorData4"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorDataABS() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorDataABS"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorDataREL() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorDataREL"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorHeader1() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorHeader1"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorHeader2() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorHeader2"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorHeader3() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorHeader3"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorHeader4() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorHeader4"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorHeaderABS() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorHeaderABS"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorHeaderREL() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorHeaderREL"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerCategory() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerCategory"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData1() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData1"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData2() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData2"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData3() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData3"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData4() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData4"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerDataABS() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerDataABS"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerDataREL() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerDataREL"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerHeader1() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerHeader1"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerHeader2() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerHeader2"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerHeader3() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerHeader3"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerHeader4() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerHeader4"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerHeaderABS() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerHeaderABS"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerHeaderREL() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerHeaderREL"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorCategory() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorCategory")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData1() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorData1")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData2() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorData2")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData3() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorData3")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData4() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorData4")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorDataABS() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorDataABS")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorDataABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorDataREL() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorDataREL")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorDataREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeader1() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeader1")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeader1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeader2() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeader2")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeader2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeader3() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeader3")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeader3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeader4() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeader4")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeader4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeaderABS() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderABS")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeaderREL() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderREL")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property TableActiveFillColorHeaderGap1() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderGap1")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderGap1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property TableActiveFillColorHeaderGap2() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderGap2")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderGap2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property TableActiveFillColorHeaderGap3() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderGap3")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderGap3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeaderGap4() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderGap4")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderGap4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeaderGapABS() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderGapABS")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderGapABS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeaderGapREL() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderGapREL")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderGapREL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeaderGapCategory() As Global.System.Drawing.Color
            Get
                Dim value = Me("TableActiveFillColorHeaderGapCategory")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorHeaderGapCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternCategory() As Integer
            Get
                Return CType(Me("TableActiveFillPatternCategory"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternCategory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternData1() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData1"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternData1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternData2() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData2"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternData2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternData3() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData3"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternData3") = value
            End Set
        End Property

    End Class
End Namespace
