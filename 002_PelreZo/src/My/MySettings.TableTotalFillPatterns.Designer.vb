Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternData4Total() As Integer
            Get
                Return CType(Me("Table0FillPatternData4Total"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternData4Total() As Integer
            Get
                Return CType(Me("Table1FillPatternData4Total"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternData4Total() As Integer
            Get
                Return CType(Me("Table2FillPatternData4Total"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternData4Total() As Integer
            Get
                Return CType(Me("Table3FillPatternData4Total"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternData4Total() As Integer
            Get
                Return CType(Me("Table4FillPatternData4Total"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternData4Total() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData4Total"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternData4Total") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternDataABSTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternDataABSTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternDataABSTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternDataABSTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternDataABSTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternDataABSTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternDataABSTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternDataABSTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternDataABSTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternDataABSTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternDataABSTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternDataABSTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternDataABSTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternDataRELTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternDataRELTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternDataRELTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternDataRELTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternDataRELTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternDataRELTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternDataRELTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternDataRELTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternDataRELTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternDataRELTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternDataRELTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternDataRELTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternDataRELTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternCategoryGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternCategoryGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternCategoryGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternCategoryGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternCategoryGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternCategoryGrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternCategoryGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternCategoryGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternData1GrandTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternData1GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternData1GrandTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternData1GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternData1GrandTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternData1GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternData1GrandTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternData1GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternData1GrandTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternData1GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternData1GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData1GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternData1GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternData2GrandTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternData2GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternData2GrandTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternData2GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternData2GrandTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternData2GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternData2GrandTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternData2GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternData2GrandTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternData2GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternData2GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData2GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternData2GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternData3GrandTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternData3GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternData3GrandTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternData3GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternData3GrandTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternData3GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternData3GrandTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternData3GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternData3GrandTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternData3GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternData3GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData3GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternData3GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternData4GrandTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternData4GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternData4GrandTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternData4GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternData4GrandTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternData4GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternData4GrandTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternData4GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternData4GrandTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternData4GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternData4GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData4GrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternData4GrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternDataABSGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternDataABSGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternDataABSGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternDataABSGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternDataABSGrandTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternDataABSGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternDataABSGrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternDataABSGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternDataABSGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0FillPatternDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table0FillPatternDataRELGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0FillPatternDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1FillPatternDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table1FillPatternDataRELGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1FillPatternDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2FillPatternDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table2FillPatternDataRELGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2FillPatternDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3FillPatternDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table3FillPatternDataRELGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3FillPatternDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4FillPatternDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table4FillPatternDataRELGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4FillPatternDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveFillPatternDataRELGrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFillPatternDataRELGrandTotal"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveFillPatternDataRELGrandTotal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0NumberFormatData1INT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData1INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0NumberFormatData1INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1NumberFormatData1INT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData1INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1NumberFormatData1INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2NumberFormatData1INT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData1INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2NumberFormatData1INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3NumberFormatData1INT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData1INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3NumberFormatData1INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table4NumberFormatData1INT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData1INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table4NumberFormatData1INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TableActiveNumberFormatData1INT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData1INT"), Integer)
            End Get
            Set(value As Integer)
                Me("TableActiveNumberFormatData1INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table0NumberFormatData2INT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData2INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table0NumberFormatData2INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table1NumberFormatData2INT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData2INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table1NumberFormatData2INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table2NumberFormatData2INT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData2INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table2NumberFormatData2INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Table3NumberFormatData2INT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData2INT"), Integer)
            End Get
            Set(value As Integer)
                Me("Table3NumberFormatData2INT") = value
            End Set
        End Property
    End Class
End Namespace
