Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternCategoryTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternCategoryTotal"),Integer)
            End Get
            Set
                Me("Table0FillPatternCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternCategoryTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternCategoryTotal"),Integer)
            End Get
            Set
                Me("Table1FillPatternCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternCategoryTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternCategoryTotal"),Integer)
            End Get
            Set
                Me("Table2FillPatternCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternCategoryTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternCategoryTotal"),Integer)
            End Get
            Set
                Me("Table3FillPatternCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternCategoryTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternCategoryTotal"),Integer)
            End Get
            Set
                Me("Table4FillPatternCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternCategoryTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternCategoryTotal"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternCategoryTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternData1Total() As Integer
            Get
                Return CType(Me("Table0FillPatternData1Total"),Integer)
            End Get
            Set
                Me("Table0FillPatternData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternData1Total() As Integer
            Get
                Return CType(Me("Table1FillPatternData1Total"),Integer)
            End Get
            Set
                Me("Table1FillPatternData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternData1Total() As Integer
            Get
                Return CType(Me("Table2FillPatternData1Total"),Integer)
            End Get
            Set
                Me("Table2FillPatternData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternData1Total() As Integer
            Get
                Return CType(Me("Table3FillPatternData1Total"),Integer)
            End Get
            Set
                Me("Table3FillPatternData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternData1Total() As Integer
            Get
                Return CType(Me("Table4FillPatternData1Total"),Integer)
            End Get
            Set
                Me("Table4FillPatternData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternData1Total() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData1Total"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternData1Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternData2Total() As Integer
            Get
                Return CType(Me("Table0FillPatternData2Total"),Integer)
            End Get
            Set
                Me("Table0FillPatternData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternData2Total() As Integer
            Get
                Return CType(Me("Table1FillPatternData2Total"),Integer)
            End Get
            Set
                Me("Table1FillPatternData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternData2Total() As Integer
            Get
                Return CType(Me("Table2FillPatternData2Total"),Integer)
            End Get
            Set
                Me("Table2FillPatternData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternData2Total() As Integer
            Get
                Return CType(Me("Table3FillPatternData2Total"),Integer)
            End Get
            Set
                Me("Table3FillPatternData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternData2Total() As Integer
            Get
                Return CType(Me("Table4FillPatternData2Total"),Integer)
            End Get
            Set
                Me("Table4FillPatternData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternData2Total() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData2Total"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternData2Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternData3Total() As Integer
            Get
                Return CType(Me("Table0FillPatternData3Total"),Integer)
            End Get
            Set
                Me("Table0FillPatternData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternData3Total() As Integer
            Get
                Return CType(Me("Table1FillPatternData3Total"),Integer)
            End Get
            Set
                Me("Table1FillPatternData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternData3Total() As Integer
            Get
                Return CType(Me("Table2FillPatternData3Total"),Integer)
            End Get
            Set
                Me("Table2FillPatternData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternData3Total() As Integer
            Get
                Return CType(Me("Table3FillPatternData3Total"),Integer)
            End Get
            Set
                Me("Table3FillPatternData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternData3Total() As Integer
            Get
                Return CType(Me("Table4FillPatternData3Total"),Integer)
            End Get
            Set
                Me("Table4FillPatternData3Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternData3Total() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData3Total"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternData3Total") = value
            End Set
        End Property
    End Class
End Namespace
