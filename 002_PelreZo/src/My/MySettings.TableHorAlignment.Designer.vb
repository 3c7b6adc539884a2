Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorHeaderABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorHeaderABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorHeaderREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorHeaderREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FontAlignmentHorCategory() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorCategory"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorData1() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorData1"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorData2() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorData2"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorData3() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorData3"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorData4() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorData4"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorDataABS() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorDataABS"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorDataREL() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorDataREL"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorHeader1() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorHeader1"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorHeader2() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorHeader2"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorHeader3() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorHeader3"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorHeader4() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorHeader4"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorHeaderABS() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorHeaderABS"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table0FontAlignmentHorHeaderREL() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorHeaderREL"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FontAlignmentHorCategory() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorCategory"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorData1() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorData1"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorData2() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorData2"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorData3() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorData3"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorData4() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorData4"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorDataABS() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorDataABS"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorDataREL() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorDataREL"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorHeader1() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorHeader1"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorHeader2() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorHeader2"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorHeader3() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorHeader3"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorHeader4() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorHeader4"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorHeaderABS() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorHeaderABS"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorHeaderREL() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorHeaderREL"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FontAlignmentHorCategory() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorCategory"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorData1() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorData1"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorData2() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorData2"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorData3() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorData3"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorData4() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorData4"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorDataABS() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorDataABS"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorDataREL() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorDataREL"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorHeader1() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorHeader1"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorHeader2() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorHeader2"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorHeader3() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorHeader3"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorHeader4() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorHeader4"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorHeaderABS() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorHeaderABS"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorHeaderREL() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorHeaderREL"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FontAlignmentHorCategory() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorCategory"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorData1() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorData1"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorData2() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorData2"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorData3() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorData3"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorData4() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorData4"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorDataABS() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorDataABS"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorDataREL() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorDataREL"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorHeader1() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorHeader1"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorHeader2() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorHeader2"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorHeader3() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorHeader3"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorHeader4() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorHeader4"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorHeaderABS() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorHeaderABS"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorHeaderREL() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorHeaderREL"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FontAlignmentHorCategory() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorCategory"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorData1() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorData1"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorData2() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorData2"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorData3() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorData3"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorData4() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorData4"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorDataABS() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorDataABS"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorDataREL() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorDataREL"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorHeader1() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorHeader1"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorHeader2() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorHeader2"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorHeader3() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorHeader3"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorHeader4() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorHeader4"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorHeaderABS() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorHeaderABS"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorHeaderREL() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorHeaderREL"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerCategory() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerCategory"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData1() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData1"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData2() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData2"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData2") = value
            End Set
        End Property
        
    End Class
End Namespace
