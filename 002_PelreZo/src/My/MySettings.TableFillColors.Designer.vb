Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeader2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeader2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeader3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeader3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeader4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeader4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeaderABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeaderREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table0FillColorHeaderGap1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderGap1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Table0FillColorHeaderGap2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderGap2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table0FillColorHeaderGap3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderGap3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeaderGap4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderGap4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeaderGapABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderGapABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeaderGapREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderGapREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeaderGapCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeaderGapCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorData4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorData4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorDataABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorDataABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorDataREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorDataREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeader1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeader1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeader2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeader2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeader3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeader3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeader4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeader4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeaderABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeaderREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table1FillColorHeaderGap1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderGap1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Table1FillColorHeaderGap2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderGap2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table1FillColorHeaderGap3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderGap3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeaderGap4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderGap4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeaderGapABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderGapABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeaderGapREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderGapREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FillColorHeaderGapCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FillColorHeaderGapCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FillColorHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorData4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorData4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorDataABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorDataABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorDataREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorDataREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeader1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeader1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeader2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeader2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeader3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeader3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeader4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeader4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeaderABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeaderREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table2FillColorHeaderGap1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderGap1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Table2FillColorHeaderGap2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderGap2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table2FillColorHeaderGap3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderGap3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeaderGap4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderGap4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeaderGapABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderGapABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeaderGapREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderGapREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FillColorHeaderGapCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FillColorHeaderGapCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FillColorHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorData4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorData4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorDataABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorDataABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorDataREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorDataREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeader1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeader1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeader2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeader2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeader3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeader3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeader4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeader4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeaderABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeaderREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderREL") = value
            End Set
        End Property
    End Class
End Namespace
