Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternData4() As Integer
            Get
                Return CType(Me("TableActiveFillPatternData4"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternDataABS() As Integer
            Get
                Return CType(Me("TableActiveFillPatternDataABS"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternDataREL() As Integer
            Get
                Return CType(Me("TableActiveFillPatternDataREL"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeader1() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeader1"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeader2() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeader2"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeader3() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeader3"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeader3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeader4() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeader4"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeader4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderABS() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderABS"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderREL() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderREL"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderGap1() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderGap1"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderGap1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderGap2() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderGap2"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderGap2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property TableActiveFillPatternHeaderGap3() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderGap3"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderGap3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderGap4() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderGap4"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderGap4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderGapABS() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderGapABS"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderGapABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderGapREL() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderGapREL"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderGapREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFillPatternHeaderGapCategory() As Integer
            Get
                Return CType(Me("TableActiveFillPatternHeaderGapCategory"),Integer)
            End Get
            Set
                Me("TableActiveFillPatternHeaderGapCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Table0ColCategoriesWidth() As Double
            Get
                Return CType(Me("Table0ColCategoriesWidth"),Double)
            End Get
            Set
                Me("Table0ColCategoriesWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0ColCategoriesDataGapWidth() As Double
            Get
                Return CType(Me("Table0ColCategoriesDataGapWidth"),Double)
            End Get
            Set
                Me("Table0ColCategoriesDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table0ColStandardWidth() As Double
            Get
                Return CType(Me("Table0ColStandardWidth"),Double)
            End Get
            Set
                Me("Table0ColStandardWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table0ColStandardGapWidth() As Double
            Get
                Return CType(Me("Table0ColStandardGapWidth"),Double)
            End Get
            Set
                Me("Table0ColStandardGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0ColDataSectionsGapWidth() As Double
            Get
                Return CType(Me("Table0ColDataSectionsGapWidth"),Double)
            End Get
            Set
                Me("Table0ColDataSectionsGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0ColVarDataGapWidth() As Double
            Get
                Return CType(Me("Table0ColVarDataGapWidth"),Double)
            End Get
            Set
                Me("Table0ColVarDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0ColVarVarGapWidth() As Double
            Get
                Return CType(Me("Table0ColVarVarGapWidth"),Double)
            End Get
            Set
                Me("Table0ColVarVarGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table0ColVarAbsRelGapWidth() As Double
            Get
                Return CType(Me("Table0ColVarAbsRelGapWidth"),Double)
            End Get
            Set
                Me("Table0ColVarAbsRelGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table0ColVarAbsNumericalWidth() As Double
            Get
                Return CType(Me("Table0ColVarAbsNumericalWidth"),Double)
            End Get
            Set
                Me("Table0ColVarAbsNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table0ColVarRelNumericalWidth() As Double
            Get
                Return CType(Me("Table0ColVarRelNumericalWidth"),Double)
            End Get
            Set
                Me("Table0ColVarRelNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Table1ColCategoriesWidth() As Double
            Get
                Return CType(Me("Table1ColCategoriesWidth"),Double)
            End Get
            Set
                Me("Table1ColCategoriesWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1ColCategoriesDataGapWidth() As Double
            Get
                Return CType(Me("Table1ColCategoriesDataGapWidth"),Double)
            End Get
            Set
                Me("Table1ColCategoriesDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table1ColStandardWidth() As Double
            Get
                Return CType(Me("Table1ColStandardWidth"),Double)
            End Get
            Set
                Me("Table1ColStandardWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table1ColStandardGapWidth() As Double
            Get
                Return CType(Me("Table1ColStandardGapWidth"),Double)
            End Get
            Set
                Me("Table1ColStandardGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1ColDataSectionsGapWidth() As Double
            Get
                Return CType(Me("Table1ColDataSectionsGapWidth"),Double)
            End Get
            Set
                Me("Table1ColDataSectionsGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1ColVarDataGapWidth() As Double
            Get
                Return CType(Me("Table1ColVarDataGapWidth"),Double)
            End Get
            Set
                Me("Table1ColVarDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1ColVarVarGapWidth() As Double
            Get
                Return CType(Me("Table1ColVarVarGapWidth"),Double)
            End Get
            Set
                Me("Table1ColVarVarGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table1ColVarAbsRelGapWidth() As Double
            Get
                Return CType(Me("Table1ColVarAbsRelGapWidth"),Double)
            End Get
            Set
                Me("Table1ColVarAbsRelGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table1ColVarAbsNumericalWidth() As Double
            Get
                Return CType(Me("Table1ColVarAbsNumericalWidth"),Double)
            End Get
            Set
                Me("Table1ColVarAbsNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table1ColVarRelNumericalWidth() As Double
            Get
                Return CType(Me("Table1ColVarRelNumericalWidth"),Double)
            End Get
            Set
                Me("Table1ColVarRelNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Table2ColCategoriesWidth() As Double
            Get
                Return CType(Me("Table2ColCategoriesWidth"),Double)
            End Get
            Set
                Me("Table2ColCategoriesWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2ColCategoriesDataGapWidth() As Double
            Get
                Return CType(Me("Table2ColCategoriesDataGapWidth"),Double)
            End Get
            Set
                Me("Table2ColCategoriesDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table2ColStandardWidth() As Double
            Get
                Return CType(Me("Table2ColStandardWidth"),Double)
            End Get
            Set
                Me("Table2ColStandardWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table2ColStandardGapWidth() As Double
            Get
                Return CType(Me("Table2ColStandardGapWidth"),Double)
            End Get
            Set
                Me("Table2ColStandardGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2ColDataSectionsGapWidth() As Double
            Get
                Return CType(Me("Table2ColDataSectionsGapWidth"),Double)
            End Get
            Set
                Me("Table2ColDataSectionsGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2ColVarDataGapWidth() As Double
            Get
                Return CType(Me("Table2ColVarDataGapWidth"),Double)
            End Get
            Set
                Me("Table2ColVarDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2ColVarVarGapWidth() As Double
            Get
                Return CType(Me("Table2ColVarVarGapWidth"),Double)
            End Get
            Set
                Me("Table2ColVarVarGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table2ColVarAbsRelGapWidth() As Double
            Get
                Return CType(Me("Table2ColVarAbsRelGapWidth"),Double)
            End Get
            Set
                Me("Table2ColVarAbsRelGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table2ColVarAbsNumericalWidth() As Double
            Get
                Return CType(Me("Table2ColVarAbsNumericalWidth"),Double)
            End Get
            Set
                Me("Table2ColVarAbsNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table2ColVarRelNumericalWidth() As Double
            Get
                Return CType(Me("Table2ColVarRelNumericalWidth"),Double)
            End Get
            Set
                Me("Table2ColVarRelNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Table3ColCategoriesWidth() As Double
            Get
                Return CType(Me("Table3ColCategoriesWidth"),Double)
            End Get
            Set
                Me("Table3ColCategoriesWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3ColCategoriesDataGapWidth() As Double
            Get
                Return CType(Me("Table3ColCategoriesDataGapWidth"),Double)
            End Get
            Set
                Me("Table3ColCategoriesDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table3ColStandardWidth() As Double
            Get
                Return CType(Me("Table3ColStandardWidth"),Double)
            End Get
            Set
                Me("Table3ColStandardWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table3ColStandardGapWidth() As Double
            Get
                Return CType(Me("Table3ColStandardGapWidth"),Double)
            End Get
            Set
                Me("Table3ColStandardGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3ColDataSectionsGapWidth() As Double
            Get
                Return CType(Me("Table3ColDataSectionsGapWidth"),Double)
            End Get
            Set
                Me("Table3ColDataSectionsGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3ColVarDataGapWidth() As Double
            Get
                Return CType(Me("Table3ColVarDataGapWidth"),Double)
            End Get
            Set
                Me("Table3ColVarDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3ColVarVarGapWidth() As Double
            Get
                Return CType(Me("Table3ColVarVarGapWidth"),Double)
            End Get
            Set
                Me("Table3ColVarVarGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table3ColVarAbsRelGapWidth() As Double
            Get
                Return CType(Me("Table3ColVarAbsRelGapWidth"),Double)
            End Get
            Set
                Me("Table3ColVarAbsRelGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table3ColVarAbsNumericalWidth() As Double
            Get
                Return CType(Me("Table3ColVarAbsNumericalWidth"),Double)
            End Get
            Set
                Me("Table3ColVarAbsNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table3ColVarRelNumericalWidth() As Double
            Get
                Return CType(Me("Table3ColVarRelNumericalWidth"),Double)
            End Get
            Set
                Me("Table3ColVarRelNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Table4ColCategoriesWidth() As Double
            Get
                Return CType(Me("Table4ColCategoriesWidth"),Double)
            End Get
            Set
                Me("Table4ColCategoriesWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4ColCategoriesDataGapWidth() As Double
            Get
                Return CType(Me("Table4ColCategoriesDataGapWidth"),Double)
            End Get
            Set
                Me("Table4ColCategoriesDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table4ColStandardWidth() As Double
            Get
                Return CType(Me("Table4ColStandardWidth"),Double)
            End Get
            Set
                Me("Table4ColStandardWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table4ColStandardGapWidth() As Double
            Get
                Return CType(Me("Table4ColStandardGapWidth"),Double)
            End Get
            Set
                Me("Table4ColStandardGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4ColDataSectionsGapWidth() As Double
            Get
                Return CType(Me("Table4ColDataSectionsGapWidth"),Double)
            End Get
            Set
                Me("Table4ColDataSectionsGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4ColVarDataGapWidth() As Double
            Get
                Return CType(Me("Table4ColVarDataGapWidth"),Double)
            End Get
            Set
                Me("Table4ColVarDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4ColVarVarGapWidth() As Double
            Get
                Return CType(Me("Table4ColVarVarGapWidth"),Double)
            End Get
            Set
                Me("Table4ColVarVarGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Table4ColVarAbsRelGapWidth() As Double
            Get
                Return CType(Me("Table4ColVarAbsRelGapWidth"),Double)
            End Get
            Set
                Me("Table4ColVarAbsRelGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table4ColVarAbsNumericalWidth() As Double
            Get
                Return CType(Me("Table4ColVarAbsNumericalWidth"),Double)
            End Get
            Set
                Me("Table4ColVarAbsNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Table4ColVarRelNumericalWidth() As Double
            Get
                Return CType(Me("Table4ColVarRelNumericalWidth"),Double)
            End Get
            Set
                Me("Table4ColVarRelNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property TableActiveColCategoriesWidth() As Double
            Get
                Return CType(Me("TableActiveColCategoriesWidth"),Double)
            End Get
            Set
                Me("TableActiveColCategoriesWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveColCategoriesDataGapWidth() As Double
            Get
                Return CType(Me("TableActiveColCategoriesDataGapWidth"),Double)
            End Get
            Set
                Me("TableActiveColCategoriesDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property TableActiveColStandardWidth() As Double
            Get
                Return CType(Me("TableActiveColStandardWidth"),Double)
            End Get
            Set
                Me("TableActiveColStandardWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property TableActiveColStandardGapWidth() As Double
            Get
                Return CType(Me("TableActiveColStandardGapWidth"),Double)
            End Get
            Set
                Me("TableActiveColStandardGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveColDataSectionsGapWidth() As Double
            Get
                Return CType(Me("TableActiveColDataSectionsGapWidth"),Double)
            End Get
            Set
                Me("TableActiveColDataSectionsGapWidth") = value
            End Set
        End Property
        
    End Class
End Namespace
