Namespace My

Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorData2Total() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorData2Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorData2Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorData2Total() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorData2Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorData2Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorData2Total() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorData2Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorData2Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorData2Total() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorData2Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorData2Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorData2Total() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorData2Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorData2Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorData3Total() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorData3Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorData3Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorData3Total() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorData3Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorData3Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorData3Total() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorData3Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorData3Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorData3Total() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorData3Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorData3Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorData3Total() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorData3Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorData3Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorData3Total() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorData3Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorData3Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorData4Total() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorData4Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorData4Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorData4Total() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorData4Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorData4Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorData4Total() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorData4Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorData4Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorData4Total() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorData4Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorData4Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorData4Total() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorData4Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorData4Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorData4Total() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorData4Total"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorData4Total") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorDataABSTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorDataABSTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorDataABSTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorDataABSTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorDataABSTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorDataABSTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorDataABSTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorDataABSTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorDataABSTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorDataABSTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorDataABSTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorDataABSTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorDataABSTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorDataABSTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorDataABSTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorDataABSTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorDataABSTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorDataABSTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorDataRELTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorDataRELTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorDataRELTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorDataRELTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorDataRELTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorDataRELTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorDataRELTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorDataRELTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorDataRELTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorDataRELTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorDataRELTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorDataRELTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorDataRELTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorDataRELTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorDataRELTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorDataRELTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorDataRELTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorDataRELTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Table0FontAlignmentHorCategoryGrandTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorCategoryGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorCategoryGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Table1FontAlignmentHorCategoryGrandTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorCategoryGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorCategoryGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Table2FontAlignmentHorCategoryGrandTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorCategoryGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorCategoryGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Table3FontAlignmentHorCategoryGrandTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorCategoryGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorCategoryGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Table4FontAlignmentHorCategoryGrandTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorCategoryGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorCategoryGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property TableActiveFontAlignmentHorCategoryGrandTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorCategoryGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorCategoryGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorData1GrandTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorData1GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorData1GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorData1GrandTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorData1GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorData1GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorData1GrandTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorData1GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorData1GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorData1GrandTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorData1GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorData1GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorData1GrandTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorData1GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorData1GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorData1GrandTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorData1GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorData1GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorData2GrandTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorData2GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorData2GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorData2GrandTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorData2GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorData2GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorData2GrandTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorData2GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorData2GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorData2GrandTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorData2GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorData2GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorData2GrandTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorData2GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorData2GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorData2GrandTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorData2GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorData2GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorData3GrandTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorData3GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorData3GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorData3GrandTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorData3GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorData3GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorData3GrandTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorData3GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorData3GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorData3GrandTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorData3GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorData3GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorData3GrandTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorData3GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorData3GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorData3GrandTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorData3GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorData3GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorData4GrandTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorData4GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorData4GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorData4GrandTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorData4GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorData4GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorData4GrandTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorData4GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorData4GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorData4GrandTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorData4GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorData4GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorData4GrandTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorData4GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorData4GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorData4GrandTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorData4GrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorData4GrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorDataABSGrandTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorDataABSGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorDataABSGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table1FontAlignmentHorDataABSGrandTotal() As Integer
        Get
            Return CType(Me("Table1FontAlignmentHorDataABSGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table1FontAlignmentHorDataABSGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table2FontAlignmentHorDataABSGrandTotal() As Integer
        Get
            Return CType(Me("Table2FontAlignmentHorDataABSGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table2FontAlignmentHorDataABSGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table3FontAlignmentHorDataABSGrandTotal() As Integer
        Get
            Return CType(Me("Table3FontAlignmentHorDataABSGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table3FontAlignmentHorDataABSGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table4FontAlignmentHorDataABSGrandTotal() As Integer
        Get
            Return CType(Me("Table4FontAlignmentHorDataABSGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table4FontAlignmentHorDataABSGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property TableActiveFontAlignmentHorDataABSGrandTotal() As Integer
        Get
            Return CType(Me("TableActiveFontAlignmentHorDataABSGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("TableActiveFontAlignmentHorDataABSGrandTotal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property Table0FontAlignmentHorDataRELGrandTotal() As Integer
        Get
            Return CType(Me("Table0FontAlignmentHorDataRELGrandTotal"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("Table0FontAlignmentHorDataRELGrandTotal") = value
        End Set
    End Property
End Class
End Namespace
