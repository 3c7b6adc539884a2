Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerHeaderCategory() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerHeaderCategory"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFillColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFillColorHeaderCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFillColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderCategory() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderCategory"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderCategory() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderCategory"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderCategory() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderCategory"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderCategory() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderCategory"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderCategory() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderCategory"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderCategory() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderCategory"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData1Total() As String
            Get
                Return CType(Me("Table0NumberFormatData1Total"),String)
            End Get
            Set
                Me("Table0NumberFormatData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData1Total() As String
            Get
                Return CType(Me("Table1NumberFormatData1Total"),String)
            End Get
            Set
                Me("Table1NumberFormatData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData1Total() As String
            Get
                Return CType(Me("Table2NumberFormatData1Total"),String)
            End Get
            Set
                Me("Table2NumberFormatData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData1Total() As String
            Get
                Return CType(Me("Table3NumberFormatData1Total"),String)
            End Get
            Set
                Me("Table3NumberFormatData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData1Total() As String
            Get
                Return CType(Me("Table4NumberFormatData1Total"),String)
            End Get
            Set
                Me("Table4NumberFormatData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData1Total() As String
            Get
                Return CType(Me("TableActiveNumberFormatData1Total"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData2Total() As String
            Get
                Return CType(Me("Table0NumberFormatData2Total"),String)
            End Get
            Set
                Me("Table0NumberFormatData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData2Total() As String
            Get
                Return CType(Me("Table1NumberFormatData2Total"),String)
            End Get
            Set
                Me("Table1NumberFormatData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData2Total() As String
            Get
                Return CType(Me("Table2NumberFormatData2Total"),String)
            End Get
            Set
                Me("Table2NumberFormatData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData2Total() As String
            Get
                Return CType(Me("Table3NumberFormatData2Total"),String)
            End Get
            Set
                Me("Table3NumberFormatData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData2Total() As String
            Get
                Return CType(Me("Table4NumberFormatData2Total"),String)
            End Get
            Set
                Me("Table4NumberFormatData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData2Total() As String
            Get
                Return CType(Me("TableActiveNumberFormatData2Total"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData3Total() As String
            Get
                Return CType(Me("Table0NumberFormatData3Total"),String)
            End Get
            Set
                Me("Table0NumberFormatData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData3Total() As String
            Get
                Return CType(Me("Table1NumberFormatData3Total"),String)
            End Get
            Set
                Me("Table1NumberFormatData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData3Total() As String
            Get
                Return CType(Me("Table2NumberFormatData3Total"),String)
            End Get
            Set
                Me("Table2NumberFormatData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData3Total() As String
            Get
                Return CType(Me("Table3NumberFormatData3Total"),String)
            End Get
            Set
                Me("Table3NumberFormatData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData3Total() As String
            Get
                Return CType(Me("Table4NumberFormatData3Total"),String)
            End Get
            Set
                Me("Table4NumberFormatData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData3Total() As String
            Get
                Return CType(Me("TableActiveNumberFormatData3Total"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData4Total() As String
            Get
                Return CType(Me("Table0NumberFormatData4Total"),String)
            End Get
            Set
                Me("Table0NumberFormatData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData4Total() As String
            Get
                Return CType(Me("Table1NumberFormatData4Total"),String)
            End Get
            Set
                Me("Table1NumberFormatData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData4Total() As String
            Get
                Return CType(Me("Table2NumberFormatData4Total"),String)
            End Get
            Set
                Me("Table2NumberFormatData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData4Total() As String
            Get
                Return CType(Me("Table3NumberFormatData4Total"),String)
            End Get
            Set
                Me("Table3NumberFormatData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData4Total() As String
            Get
                Return CType(Me("Table4NumberFormatData4Total"),String)
            End Get
            Set
                Me("Table4NumberFormatData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData4Total() As String
            Get
                Return CType(Me("TableActiveNumberFormatData4Total"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table0NumberFormatDataABSTotal() As String
            Get
                Return CType(Me("Table0NumberFormatDataABSTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table1NumberFormatDataABSTotal() As String
            Get
                Return CType(Me("Table1NumberFormatDataABSTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table2NumberFormatDataABSTotal() As String
            Get
                Return CType(Me("Table2NumberFormatDataABSTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table3NumberFormatDataABSTotal() As String
            Get
                Return CType(Me("Table3NumberFormatDataABSTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table4NumberFormatDataABSTotal() As String
            Get
                Return CType(Me("Table4NumberFormatDataABSTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatDataABSTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatDataABSTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table0NumberFormatDataRELTotal() As String
            Get
                Return CType(Me("Table0NumberFormatDataRELTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table1NumberFormatDataRELTotal() As String
            Get
                Return CType(Me("Table1NumberFormatDataRELTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table2NumberFormatDataRELTotal() As String
            Get
                Return CType(Me("Table2NumberFormatDataRELTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table3NumberFormatDataRELTotal() As String
            Get
                Return CType(Me("Table3NumberFormatDataRELTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table4NumberFormatDataRELTotal() As String
            Get
                Return CType(Me("Table4NumberFormatDataRELTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property TableActiveNumberFormatDataRELTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatDataRELTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData1GrandTotal() As String
            Get
                Return CType(Me("Table0NumberFormatData1GrandTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData1GrandTotal() As String
            Get
                Return CType(Me("Table1NumberFormatData1GrandTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData1GrandTotal() As String
            Get
                Return CType(Me("Table2NumberFormatData1GrandTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData1GrandTotal() As String
            Get
                Return CType(Me("Table3NumberFormatData1GrandTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData1GrandTotal() As String
            Get
                Return CType(Me("Table4NumberFormatData1GrandTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData1GrandTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatData1GrandTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData2GrandTotal() As String
            Get
                Return CType(Me("Table0NumberFormatData2GrandTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData2GrandTotal() As String
            Get
                Return CType(Me("Table1NumberFormatData2GrandTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData2GrandTotal() As String
            Get
                Return CType(Me("Table2NumberFormatData2GrandTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData2GrandTotal() As String
            Get
                Return CType(Me("Table3NumberFormatData2GrandTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData2GrandTotal() As String
            Get
                Return CType(Me("Table4NumberFormatData2GrandTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData2GrandTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatData2GrandTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData3GrandTotal() As String
            Get
                Return CType(Me("Table0NumberFormatData3GrandTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData3GrandTotal() As String
            Get
                Return CType(Me("Table1NumberFormatData3GrandTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData3GrandTotal() As String
            Get
                Return CType(Me("Table2NumberFormatData3GrandTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData3GrandTotal() As String
            Get
                Return CType(Me("Table3NumberFormatData3GrandTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData3GrandTotal() As String
            Get
                Return CType(Me("Table4NumberFormatData3GrandTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData3GrandTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatData3GrandTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData3GrandTotal") = value
            End Set
        End Property
    End Class
End Namespace
