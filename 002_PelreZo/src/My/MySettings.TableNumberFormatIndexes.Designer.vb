Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData2INT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData2INT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData2INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData2INT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData2INT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData2INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData3INT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData3INT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData3INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData3INT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData3INT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData3INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData3INT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData3INT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData3INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData3INT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData3INT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData3INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData3INT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData3INT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData3INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData3INT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData3INT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData3INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData4INT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData4INT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData4INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData4INT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData4INT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData4INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData4INT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData4INT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData4INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData4INT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData4INT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData4INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData4INT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData4INT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData4INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData4INT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData4INT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData4INT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatDataABSINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatDataABSINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatDataABSINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatDataABSINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatDataABSINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatDataABSINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatDataABSINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatDataABSINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatDataABSINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatDataABSINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatDataABSINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatDataABSINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatDataABSINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatDataABSINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatDataABSINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatDataABSINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatDataABSINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatDataABSINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table0NumberFormatDataRELINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatDataRELINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatDataRELINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table1NumberFormatDataRELINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatDataRELINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatDataRELINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table2NumberFormatDataRELINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatDataRELINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatDataRELINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table3NumberFormatDataRELINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatDataRELINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatDataRELINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table4NumberFormatDataRELINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatDataRELINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatDataRELINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property TableActiveNumberFormatDataRELINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatDataRELINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatDataRELINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData1TotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData1TotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData1TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData1TotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData1TotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData1TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData1TotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData1TotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData1TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData1TotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData1TotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData1TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData1TotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData1TotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData1TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData1TotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData1TotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData1TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData2TotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData2TotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData2TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData2TotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData2TotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData2TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData2TotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData2TotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData2TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData2TotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData2TotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData2TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData2TotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData2TotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData2TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData2TotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData2TotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData2TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData3TotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData3TotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData3TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData3TotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData3TotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData3TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData3TotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData3TotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData3TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData3TotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData3TotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData3TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData3TotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData3TotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData3TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData3TotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData3TotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData3TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData4TotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData4TotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData4TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData4TotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData4TotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData4TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData4TotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData4TotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData4TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData4TotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData4TotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData4TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData4TotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData4TotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData4TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData4TotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData4TotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData4TotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatDataABSTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatDataABSTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatDataABSTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatDataABSTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatDataABSTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatDataABSTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatDataABSTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatDataABSTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatDataABSTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatDataABSTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatDataABSTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatDataABSTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatDataABSTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatDataABSTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatDataABSTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatDataABSTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatDataABSTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatDataABSTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table0NumberFormatDataRELTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatDataRELTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatDataRELTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table1NumberFormatDataRELTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatDataRELTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatDataRELTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table2NumberFormatDataRELTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatDataRELTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatDataRELTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table3NumberFormatDataRELTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatDataRELTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatDataRELTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table4NumberFormatDataRELTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatDataRELTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatDataRELTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property TableActiveNumberFormatDataRELTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatDataRELTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatDataRELTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData1GrandTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData1GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData1GrandTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData1GrandTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData1GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData1GrandTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData1GrandTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData1GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData1GrandTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData1GrandTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData1GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData1GrandTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData1GrandTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData1GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData1GrandTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData1GrandTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData1GrandTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData1GrandTotalINT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData2GrandTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData2GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData2GrandTotalINT") = value
            End Set
        End Property

    End Class
End Namespace
