Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData3GrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData3GrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData3GrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData3GrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData3GrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData3GrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData3GrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData3GrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData3GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData3GrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData4GrandTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData4GrandTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData4GrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData4GrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData4GrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData4GrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData4GrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData4GrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData4GrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData4GrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData4GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData4GrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerDataABSGrandTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerDataABSGrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerDataABSGrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerDataABSGrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerDataABSGrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerDataABSGrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerDataABSGrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerDataRELGrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table0FillColorCategoryTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FillColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table1FillColorCategoryTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FillColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table2FillColorCategoryTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FillColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table3FillColorCategoryTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FillColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table4FillColorCategoryTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FillColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("TableActiveFillColorCategoryTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData1Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table0FillColorData1Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FillColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData1Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table1FillColorData1Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FillColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData1Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table2FillColorData1Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FillColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData1Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table3FillColorData1Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FillColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData1Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table4FillColorData1Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FillColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData1Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("TableActiveFillColorData1Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData2Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table0FillColorData2Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FillColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData2Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table1FillColorData2Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FillColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData2Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table2FillColorData2Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FillColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData2Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table3FillColorData2Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FillColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData2Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table4FillColorData2Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FillColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData2Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("TableActiveFillColorData2Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData3Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table0FillColorData3Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FillColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData3Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table1FillColorData3Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FillColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData3Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table2FillColorData3Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FillColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData3Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table3FillColorData3Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FillColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData3Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table4FillColorData3Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FillColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData3Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("TableActiveFillColorData3Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData4Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table0FillColorData4Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FillColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData4Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table1FillColorData4Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FillColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData4Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table2FillColorData4Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FillColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData4Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table3FillColorData4Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FillColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData4Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table4FillColorData4Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FillColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData4Total() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("TableActiveFillColorData4Total")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table0FillColorDataABSTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FillColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table1FillColorDataABSTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FillColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table2FillColorDataABSTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FillColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table3FillColorDataABSTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FillColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table4FillColorDataABSTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FillColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("TableActiveFillColorDataABSTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table0FillColorDataRELTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FillColorDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table1FillColorDataRELTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FillColorDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table2FillColorDataRELTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FillColorDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table3FillColorDataRELTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FillColorDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Table4FillColorDataRELTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FillColorDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("TableActiveFillColorDataRELTotal")
                If (value Is Nothing) Then
                    Return Nothing
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFillColorDataRELTotal") = value
            End Set
        End Property
    End Class
End Namespace
