Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorData4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorData4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorDataABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorDataABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorDataREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorDataREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FillColorHeader1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FillColorHeader1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FillColorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternCategory() As Integer
            Get
                Return CType(Me("Table0FillPatternCategory"),Integer)
            End Get
            Set
                Me("Table0FillPatternCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternData1() As Integer
            Get
                Return CType(Me("Table0FillPatternData1"),Integer)
            End Get
            Set
                Me("Table0FillPatternData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternData2() As Integer
            Get
                Return CType(Me("Table0FillPatternData2"),Integer)
            End Get
            Set
                Me("Table0FillPatternData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternData3() As Integer
            Get
                Return CType(Me("Table0FillPatternData3"),Integer)
            End Get
            Set
                Me("Table0FillPatternData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternData4() As Integer
            Get
                Return CType(Me("Table0FillPatternData4"),Integer)
            End Get
            Set
                Me("Table0FillPatternData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternDataABS() As Integer
            Get
                Return CType(Me("Table0FillPatternDataABS"),Integer)
            End Get
            Set
                Me("Table0FillPatternDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternDataREL() As Integer
            Get
                Return CType(Me("Table0FillPatternDataREL"),Integer)
            End Get
            Set
                Me("Table0FillPatternDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeader1() As Integer
            Get
                Return CType(Me("Table0FillPatternHeader1"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeader2() As Integer
            Get
                Return CType(Me("Table0FillPatternHeader2"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeader3() As Integer
            Get
                Return CType(Me("Table0FillPatternHeader3"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeader4() As Integer
            Get
                Return CType(Me("Table0FillPatternHeader4"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderABS() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderABS"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderGap1() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderGap1"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderGap2() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderGap2"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table0FillPatternHeaderGap3() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderGap3"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderGap4() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderGap4"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderGapABS() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderGapABS"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderGapCategory() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderGapCategory"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderGapREL() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderGapREL"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FillPatternHeaderREL() As Integer
            Get
                Return CType(Me("Table0FillPatternHeaderREL"),Integer)
            End Get
            Set
                Me("Table0FillPatternHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData3() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData3"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData4() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData4"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerDataABS() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerDataABS"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerDataREL() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerDataREL"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerHeader1() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerHeader1"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerHeader2() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerHeader2"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerHeader3() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerHeader3"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerHeader4() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerHeader4"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerHeaderABS() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerHeaderABS"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerHeaderREL() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerHeaderREL"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleCategoryGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleCategoryGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleCategoryTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleCategoryTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleData1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData1GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData1GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData1Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData1Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleData2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData2Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData2Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleData3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData3Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData3Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleData4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleData4Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleData4Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleDataABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleDataABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleDataABSTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleDataABSTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleDataREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleDataREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table0FontStyleDataRELTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleDataRELTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleHeader1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleHeader1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleHeader2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleHeader2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleHeader3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleHeader3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleHeader4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleHeader4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleHeaderABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleHeaderABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleHeaderREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleHeaderREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData3GrandTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData3GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData3GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData4GrandTotal() As String
            Get
                Return CType(Me("Table0NumberFormatData4GrandTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatData4GrandTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatData4GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatData4GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table0NumberFormatDataABSGrandTotal() As String
            Get
                Return CType(Me("Table0NumberFormatDataABSGrandTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0NumberFormatDataABSGrandTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatDataABSGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatDataABSGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table0NumberFormatDataRELGrandTotal() As String
            Get
                Return CType(Me("Table0NumberFormatDataRELGrandTotal"),String)
            End Get
            Set
                Me("Table0NumberFormatDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table0NumberFormatDataRELGrandTotalINT() As Integer
            Get
                Return CType(Me("Table0NumberFormatDataRELGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table0NumberFormatDataRELGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternCategory() As Integer
            Get
                Return CType(Me("Table1FillPatternCategory"),Integer)
            End Get
            Set
                Me("Table1FillPatternCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternData1() As Integer
            Get
                Return CType(Me("Table1FillPatternData1"),Integer)
            End Get
            Set
                Me("Table1FillPatternData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternData2() As Integer
            Get
                Return CType(Me("Table1FillPatternData2"),Integer)
            End Get
            Set
                Me("Table1FillPatternData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternData3() As Integer
            Get
                Return CType(Me("Table1FillPatternData3"),Integer)
            End Get
            Set
                Me("Table1FillPatternData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternData4() As Integer
            Get
                Return CType(Me("Table1FillPatternData4"),Integer)
            End Get
            Set
                Me("Table1FillPatternData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternDataABS() As Integer
            Get
                Return CType(Me("Table1FillPatternDataABS"),Integer)
            End Get
            Set
                Me("Table1FillPatternDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternDataREL() As Integer
            Get
                Return CType(Me("Table1FillPatternDataREL"),Integer)
            End Get
            Set
                Me("Table1FillPatternDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeader1() As Integer
            Get
                Return CType(Me("Table1FillPatternHeader1"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeader2() As Integer
            Get
                Return CType(Me("Table1FillPatternHeader2"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeader3() As Integer
            Get
                Return CType(Me("Table1FillPatternHeader3"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeader4() As Integer
            Get
                Return CType(Me("Table1FillPatternHeader4"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderABS() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderABS"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderGap1() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderGap1"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderGap2() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderGap2"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table1FillPatternHeaderGap3() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderGap3"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderGap4() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderGap4"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderGapABS() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderGapABS"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderGapCategory() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderGapCategory"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderGapREL() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderGapREL"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FillPatternHeaderREL() As Integer
            Get
                Return CType(Me("Table1FillPatternHeaderREL"),Integer)
            End Get
            Set
                Me("Table1FillPatternHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerCategory() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerCategory"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData1() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData1"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData2() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData2"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData3() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData3"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData4() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData4"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerDataABS() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerDataABS"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerDataREL() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerDataREL"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerHeader1() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerHeader1"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerHeader2() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerHeader2"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerHeader3() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerHeader3"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerHeader4() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerHeader4"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerHeaderABS() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerHeaderABS"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerHeaderREL() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerHeaderREL"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleCategoryGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleCategoryGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleCategoryTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleCategoryTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleData1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData1GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData1GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData1Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData1Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleData2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData2Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData2Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleData3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData3Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData3Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleData4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleData4Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleData4Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleDataABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleDataABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleDataABSTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleDataABSTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleDataREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleDataREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table1FontStyleDataRELTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleDataRELTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleHeader1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleHeader1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleHeader2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleHeader2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleHeader3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleHeader3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleHeader4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleHeader4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleHeaderABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleHeaderABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleHeaderREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleHeaderREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData2GrandTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData2GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData2GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData3GrandTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData3GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData3GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData4GrandTotal() As String
            Get
                Return CType(Me("Table1NumberFormatData4GrandTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatData4GrandTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatData4GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatData4GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table1NumberFormatDataABSGrandTotal() As String
            Get
                Return CType(Me("Table1NumberFormatDataABSGrandTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1NumberFormatDataABSGrandTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatDataABSGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatDataABSGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table1NumberFormatDataRELGrandTotal() As String
            Get
                Return CType(Me("Table1NumberFormatDataRELGrandTotal"),String)
            End Get
            Set
                Me("Table1NumberFormatDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table1NumberFormatDataRELGrandTotalINT() As Integer
            Get
                Return CType(Me("Table1NumberFormatDataRELGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table1NumberFormatDataRELGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternCategory() As Integer
            Get
                Return CType(Me("Table2FillPatternCategory"),Integer)
            End Get
            Set
                Me("Table2FillPatternCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternData1() As Integer
            Get
                Return CType(Me("Table2FillPatternData1"),Integer)
            End Get
            Set
                Me("Table2FillPatternData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FillPatternData2() As Integer
            Get
                Return CType(Me("Table2FillPatternData2"),Integer)
            End Get
            Set
                Me("Table2FillPatternData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerCategory() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerCategory"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData1() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData1"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData2() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData2"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData3() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData3"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData4() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData4"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerDataABS() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerDataABS"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerDataREL() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerDataREL"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerHeader1() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerHeader1"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerHeader2() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerHeader2"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerHeader3() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerHeader3"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerHeader4() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerHeader4"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerHeaderABS() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerHeaderABS"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerHeaderREL() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerHeaderREL"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleCategoryGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleCategoryGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleCategoryTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleCategoryTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleData1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData1GrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData1GrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData1Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData1Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleData2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData2Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData2Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleData3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData3Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData3Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleData4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleData4Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleData4Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleDataABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleDataABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleDataABSTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleDataABSTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleDataREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleDataREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table2FontStyleDataRELTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleDataRELTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleHeader1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleHeader1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleHeader2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleHeader2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleHeader3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleHeader3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleHeader4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleHeader4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleHeaderABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleHeaderABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleHeaderREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleHeaderREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData2GrandTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData2GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData2GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData3() As String
            Get
                Return CType(Me("Table2NumberFormatData3"),String)
            End Get
            Set
                Me("Table2NumberFormatData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData3GrandTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData3GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData3GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData4() As String
            Get
                Return CType(Me("Table2NumberFormatData4"),String)
            End Get
            Set
                Me("Table2NumberFormatData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData4GrandTotal() As String
            Get
                Return CType(Me("Table2NumberFormatData4GrandTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatData4GrandTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatData4GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatData4GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table2NumberFormatDataABS() As String
            Get
                Return CType(Me("Table2NumberFormatDataABS"),String)
            End Get
            Set
                Me("Table2NumberFormatDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table2NumberFormatDataABSGrandTotal() As String
            Get
                Return CType(Me("Table2NumberFormatDataABSGrandTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2NumberFormatDataABSGrandTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatDataABSGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatDataABSGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0,0%;-0,0%")>  _
        Public Property Table2NumberFormatDataREL() As String
            Get
                Return CType(Me("Table2NumberFormatDataREL"),String)
            End Get
            Set
                Me("Table2NumberFormatDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table2NumberFormatDataRELGrandTotal() As String
            Get
                Return CType(Me("Table2NumberFormatDataRELGrandTotal"),String)
            End Get
            Set
                Me("Table2NumberFormatDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table2NumberFormatDataRELGrandTotalINT() As Integer
            Get
                Return CType(Me("Table2NumberFormatDataRELGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table2NumberFormatDataRELGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table3FillColorHeaderGap1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderGap1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Table3FillColorHeaderGap2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderGap2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table3FillColorHeaderGap3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderGap3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeaderGap4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderGap4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeaderGapABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderGapABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeaderGapCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderGapCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FillColorHeaderGapREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FillColorHeaderGapREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FillColorHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerCategory() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerCategory"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData1() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData1"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData2() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData2"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData3() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData3"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData4() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData4"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerDataABS() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerDataABS"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerDataREL() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerDataREL"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerHeader1() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerHeader1"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerHeader2() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerHeader2"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerHeader3() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerHeader3"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerHeader4() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerHeader4"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerHeaderABS() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerHeaderABS"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerHeaderREL() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerHeaderREL"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleCategoryGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleCategoryGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleCategoryTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleCategoryTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleData1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData1Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData1Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleData2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData2Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData2Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleData3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData3Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData3Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleData4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleData4Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleData4Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleDataABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleDataABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleDataABSTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleDataABSTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleDataREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleDataREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table3FontStyleDataRELTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleDataRELTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleHeader1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleHeader1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleHeader2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleHeader2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleHeader3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleHeader3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleHeader4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleHeader4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleHeaderABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleHeaderABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleHeaderREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleHeaderREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData1() As String
            Get
                Return CType(Me("Table3NumberFormatData1"),String)
            End Get
            Set
                Me("Table3NumberFormatData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData2() As String
            Get
                Return CType(Me("Table3NumberFormatData2"),String)
            End Get
            Set
                Me("Table3NumberFormatData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData2GrandTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData2GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData2GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData3() As String
            Get
                Return CType(Me("Table3NumberFormatData3"),String)
            End Get
            Set
                Me("Table3NumberFormatData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData3GrandTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData3GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData3GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData4() As String
            Get
                Return CType(Me("Table3NumberFormatData4"),String)
            End Get
            Set
                Me("Table3NumberFormatData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table3NumberFormatData4GrandTotal() As String
            Get
                Return CType(Me("Table3NumberFormatData4GrandTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatData4GrandTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatData4GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatData4GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table3NumberFormatDataABS() As String
            Get
                Return CType(Me("Table3NumberFormatDataABS"),String)
            End Get
            Set
                Me("Table3NumberFormatDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table3NumberFormatDataABSGrandTotal() As String
            Get
                Return CType(Me("Table3NumberFormatDataABSGrandTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3NumberFormatDataABSGrandTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatDataABSGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatDataABSGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0,0%;-0,0%")>  _
        Public Property Table3NumberFormatDataREL() As String
            Get
                Return CType(Me("Table3NumberFormatDataREL"),String)
            End Get
            Set
                Me("Table3NumberFormatDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table3NumberFormatDataRELGrandTotal() As String
            Get
                Return CType(Me("Table3NumberFormatDataRELGrandTotal"),String)
            End Get
            Set
                Me("Table3NumberFormatDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table3NumberFormatDataRELGrandTotalINT() As Integer
            Get
                Return CType(Me("Table3NumberFormatDataRELGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table3NumberFormatDataRELGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorData4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorData4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorDataABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorDataABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorDataREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorDataREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeader1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeader1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeader2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeader2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeader3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeader3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeader4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeader4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeaderABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table4FillColorHeaderGap1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderGap1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Table4FillColorHeaderGap2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderGap2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Table4FillColorHeaderGap3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderGap3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeaderGap4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderGap4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeaderGapABS() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderGapABS"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeaderGapCategory() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderGapCategory"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeaderGapREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderGapREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FillColorHeaderREL() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FillColorHeaderREL"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FillColorHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerCategory() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerCategory"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData1() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData1"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData2() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData2"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData3() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData3"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData4() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData4"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerDataABS() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerDataABS"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerDataREL() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerDataREL"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerHeader1() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerHeader1"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerHeader2() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerHeader2"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerHeader3() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerHeader3"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerHeader4() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerHeader4"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerHeaderABS() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerHeaderABS"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerHeaderREL() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerHeaderREL"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleCategoryGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleCategoryGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleCategoryTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleCategoryTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleData1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData1Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData1Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleData2() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData2Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData2Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleData3() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData3Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData3Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleData4() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData4"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleData4Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleData4Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleDataABS() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleDataABS"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleDataABSTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleDataABSTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleDataREL() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleDataREL"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property Table4FontStyleDataRELTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleDataRELTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleHeader1() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleHeader1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData1() As String
            Get
                Return CType(Me("Table4NumberFormatData1"),String)
            End Get
            Set
                Me("Table4NumberFormatData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData2() As String
            Get
                Return CType(Me("Table4NumberFormatData2"),String)
            End Get
            Set
                Me("Table4NumberFormatData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData2GrandTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData2GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData2GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData3() As String
            Get
                Return CType(Me("Table4NumberFormatData3"),String)
            End Get
            Set
                Me("Table4NumberFormatData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData3GrandTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData3GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData3GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData4() As String
            Get
                Return CType(Me("Table4NumberFormatData4"),String)
            End Get
            Set
                Me("Table4NumberFormatData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table4NumberFormatData4GrandTotal() As String
            Get
                Return CType(Me("Table4NumberFormatData4GrandTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatData4GrandTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatData4GrandTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatData4GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table4NumberFormatDataABS() As String
            Get
                Return CType(Me("Table4NumberFormatDataABS"),String)
            End Get
            Set
                Me("Table4NumberFormatDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table4NumberFormatDataABSGrandTotal() As String
            Get
                Return CType(Me("Table4NumberFormatDataABSGrandTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4NumberFormatDataABSGrandTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatDataABSGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatDataABSGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0,0%;-0,0%")>  _
        Public Property Table4NumberFormatDataREL() As String
            Get
                Return CType(Me("Table4NumberFormatDataREL"),String)
            End Get
            Set
                Me("Table4NumberFormatDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property Table4NumberFormatDataRELGrandTotal() As String
            Get
                Return CType(Me("Table4NumberFormatDataRELGrandTotal"),String)
            End Get
            Set
                Me("Table4NumberFormatDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Table4NumberFormatDataRELGrandTotalINT() As Integer
            Get
                Return CType(Me("Table4NumberFormatDataRELGrandTotalINT"),Integer)
            End Get
            Set
                Me("Table4NumberFormatDataRELGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleCategoryGrandTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleCategoryGrandTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleCategoryTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleCategoryTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData1Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData1Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData2Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData2Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData3Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData3Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleData4Total() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleData4Total"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleDataABSTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleDataABSTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt, style=Bold")>  _
        Public Property TableActiveFontStyleDataRELTotal() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleDataRELTotal"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData2GrandTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData2GrandTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData2GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData3GrandTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData3GrandTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData3GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatData4GrandTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatData4GrandTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatData4GrandTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatData4GrandTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatData4GrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property TableActiveNumberFormatDataABSGrandTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatDataABSGrandTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveNumberFormatDataABSGrandTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatDataABSGrandTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatDataABSGrandTotalINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0.0%;-0.0%")>  _
        Public Property TableActiveNumberFormatDataRELGrandTotal() As String
            Get
                Return CType(Me("TableActiveNumberFormatDataRELGrandTotal"),String)
            End Get
            Set
                Me("TableActiveNumberFormatDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property TableActiveNumberFormatDataRELGrandTotalINT() As Integer
            Get
                Return CType(Me("TableActiveNumberFormatDataRELGrandTotalINT"),Integer)
            End Get
            Set
                Me("TableActiveNumberFormatDataRELGrandTotalINT") = value
            End Set
        End Property
    End Class
End Namespace
