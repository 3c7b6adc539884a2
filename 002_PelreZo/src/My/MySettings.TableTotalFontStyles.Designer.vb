Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData1GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData1GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData1GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData1GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData1GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData1GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData2GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData2GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData2GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData2GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData2GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData2GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData2GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData2GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData2GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData2GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData2GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData2GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData3GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData3GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData3GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData3GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData3GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData3GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData3GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData3GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData3GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData3GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData3GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData3GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData4GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData4GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData4GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData4GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData4GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData4GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData4GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData4GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData4GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData4GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData4GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData4GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleDataABSGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleDataABSGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleDataABSGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleDataABSGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleDataABSGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleDataABSGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleDataABSGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleDataABSGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleDataABSGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleDataABSGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleDataABSGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleDataABSGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleDataRELGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleDataRELGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleDataRELGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleDataRELGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleDataRELGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleDataRELGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleDataRELGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleDataRELGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleDataRELGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleDataRELGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleDataRELGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleDataRELGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorCategoryTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorCategoryTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorCategoryTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorCategoryTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorCategoryTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorCategoryTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorCategoryTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData1Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData1Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData1Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData1Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData1Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData1Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData1Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData1Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData1Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData1Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData1Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData1Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData2Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData2Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData2Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData2Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData2Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData2Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData2Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData2Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData2Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData2Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData2Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData2Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData3Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData3Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData3Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData3Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData3Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData3Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData3Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData3Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData3Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData3Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData3Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData3Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorData4Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData4Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorData4Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData4Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorData4Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData4Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorData4Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData4Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorData4Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData4Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property TableActiveFontColorData4Total() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData4Total"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table0FontColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorDataABSTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table1FontColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorDataABSTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table2FontColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorDataABSTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table3FontColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorDataABSTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorDataABSTotal") = value
            End Set
        End Property

    End Class
End Namespace
