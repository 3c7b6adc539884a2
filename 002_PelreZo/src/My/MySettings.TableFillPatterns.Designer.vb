Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternData3() As Integer
            Get
                Return CType(Me("Table2FillPatternData3"),Integer)
            End Get
            Set
                Me("Table2FillPatternData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternData4() As Integer
            Get
                Return CType(Me("Table2FillPatternData4"),Integer)
            End Get
            Set
                Me("Table2FillPatternData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternDataABS() As Integer
            Get
                Return CType(Me("Table2FillPatternDataABS"),Integer)
            End Get
            Set
                Me("Table2FillPatternDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternDataREL() As Integer
            Get
                Return CType(Me("Table2FillPatternDataREL"),Integer)
            End Get
            Set
                Me("Table2FillPatternDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeader1() As Integer
            Get
                Return CType(Me("Table2FillPatternHeader1"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeader2() As Integer
            Get
                Return CType(Me("Table2FillPatternHeader2"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeader3() As Integer
            Get
                Return CType(Me("Table2FillPatternHeader3"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeader4() As Integer
            Get
                Return CType(Me("Table2FillPatternHeader4"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderABS() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderABS"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderREL() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderREL"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderGap1() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderGap1"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderGap2() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderGap2"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table2FillPatternHeaderGap3() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderGap3"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderGap4() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderGap4"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderGapABS() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderGapABS"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderGapREL() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderGapREL"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternHeaderGapCategory() As Integer
            Get
                Return CType(Me("Table2FillPatternHeaderGapCategory"),Integer)
            End Get
            Set
                Me("Table2FillPatternHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternCategory() As Integer
            Get
                Return CType(Me("Table3FillPatternCategory"),Integer)
            End Get
            Set
                Me("Table3FillPatternCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternData1() As Integer
            Get
                Return CType(Me("Table3FillPatternData1"),Integer)
            End Get
            Set
                Me("Table3FillPatternData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternData2() As Integer
            Get
                Return CType(Me("Table3FillPatternData2"),Integer)
            End Get
            Set
                Me("Table3FillPatternData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternData3() As Integer
            Get
                Return CType(Me("Table3FillPatternData3"),Integer)
            End Get
            Set
                Me("Table3FillPatternData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternData4() As Integer
            Get
                Return CType(Me("Table3FillPatternData4"),Integer)
            End Get
            Set
                Me("Table3FillPatternData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternDataABS() As Integer
            Get
                Return CType(Me("Table3FillPatternDataABS"),Integer)
            End Get
            Set
                Me("Table3FillPatternDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternDataREL() As Integer
            Get
                Return CType(Me("Table3FillPatternDataREL"),Integer)
            End Get
            Set
                Me("Table3FillPatternDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeader1() As Integer
            Get
                Return CType(Me("Table3FillPatternHeader1"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeader2() As Integer
            Get
                Return CType(Me("Table3FillPatternHeader2"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeader3() As Integer
            Get
                Return CType(Me("Table3FillPatternHeader3"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeader4() As Integer
            Get
                Return CType(Me("Table3FillPatternHeader4"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderABS() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderABS"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderREL() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderREL"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderGap1() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderGap1"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderGap2() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderGap2"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table3FillPatternHeaderGap3() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderGap3"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderGap4() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderGap4"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderGapABS() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderGapABS"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderGapREL() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderGapREL"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FillPatternHeaderGapCategory() As Integer
            Get
                Return CType(Me("Table3FillPatternHeaderGapCategory"),Integer)
            End Get
            Set
                Me("Table3FillPatternHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternCategory() As Integer
            Get
                Return CType(Me("Table4FillPatternCategory"),Integer)
            End Get
            Set
                Me("Table4FillPatternCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternData1() As Integer
            Get
                Return CType(Me("Table4FillPatternData1"),Integer)
            End Get
            Set
                Me("Table4FillPatternData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternData2() As Integer
            Get
                Return CType(Me("Table4FillPatternData2"),Integer)
            End Get
            Set
                Me("Table4FillPatternData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternData3() As Integer
            Get
                Return CType(Me("Table4FillPatternData3"),Integer)
            End Get
            Set
                Me("Table4FillPatternData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternData4() As Integer
            Get
                Return CType(Me("Table4FillPatternData4"),Integer)
            End Get
            Set
                Me("Table4FillPatternData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternDataABS() As Integer
            Get
                Return CType(Me("Table4FillPatternDataABS"),Integer)
            End Get
            Set
                Me("Table4FillPatternDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternDataREL() As Integer
            Get
                Return CType(Me("Table4FillPatternDataREL"),Integer)
            End Get
            Set
                Me("Table4FillPatternDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeader1() As Integer
            Get
                Return CType(Me("Table4FillPatternHeader1"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeader2() As Integer
            Get
                Return CType(Me("Table4FillPatternHeader2"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeader3() As Integer
            Get
                Return CType(Me("Table4FillPatternHeader3"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeader4() As Integer
            Get
                Return CType(Me("Table4FillPatternHeader4"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderABS() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderABS"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderREL() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderREL"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderGap1() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderGap1"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderGap2() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderGap2"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table4FillPatternHeaderGap3() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderGap3"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderGap4() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderGap4"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderGapABS() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderGapABS"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderGapREL() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderGapREL"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FillPatternHeaderGapCategory() As Integer
            Get
                Return CType(Me("Table4FillPatternHeaderGapCategory"),Integer)
            End Get
            Set
                Me("Table4FillPatternHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData1() As String
            Get
                Return CType(Me("TableActiveNumberFormatData1"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData2() As String
            Get
                Return CType(Me("TableActiveNumberFormatData2"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData3() As String
            Get
                Return CType(Me("TableActiveNumberFormatData3"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData4() As String
            Get
                Return CType(Me("TableActiveNumberFormatData4"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatDataABS() As String
            Get
                Return CType(Me("TableActiveNumberFormatDataABS"),String)
            End Get
            Set
                Me("TableActiveNumberFormatDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0,0%;-0,0%")>  _
        Public Property TableActiveNumberFormatDataREL() As String
            Get
                Return CType(Me("TableActiveNumberFormatDataREL"),String)
            End Get
            Set
                Me("TableActiveNumberFormatDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleData1() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleData2() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleData3() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleData4() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleDataABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleDataABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleDataREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleDataREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleHeader1() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleHeader1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleHeader2() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleHeader2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleHeader3() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleHeader3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleHeader3") = value
            End Set
        End Property
        
    End Class
End Namespace
