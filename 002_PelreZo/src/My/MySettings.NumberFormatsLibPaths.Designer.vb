Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarRelAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style2VarRelAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style2VarRelAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarRelAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style2VarRelAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style2VarRelAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style2VarRelAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style2VarRelAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style2VarRelAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarRelAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style3VarRelAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style3VarRelAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarRelAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style3VarRelAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style3VarRelAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3VarRelAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style3VarRelAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style3VarRelAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style3VarRelAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style3VarRelAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style3VarRelAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarRelAxisScenario1Weight() As Double
            Get
                Return CType(Me("Style4VarRelAxisScenario1Weight"),Double)
            End Get
            Set
                Me("Style4VarRelAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarRelAxisScenario2Weight() As Double
            Get
                Return CType(Me("Style4VarRelAxisScenario2Weight"),Double)
            End Get
            Set
                Me("Style4VarRelAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4VarRelAxisScenario3Weight() As Double
            Get
                Return CType(Me("Style4VarRelAxisScenario3Weight"),Double)
            End Get
            Set
                Me("Style4VarRelAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property Style4VarRelAxisScenario4Weight() As Double
            Get
                Return CType(Me("Style4VarRelAxisScenario4Weight"),Double)
            End Get
            Set
                Me("Style4VarRelAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveVarRelAxisScenario1Weight() As Double
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario1Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveVarRelAxisScenario2Weight() As Double
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario2Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario2Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveVarRelAxisScenario3Weight() As Double
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario3Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario3Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.5")>  _
        Public Property StyleActiveVarRelAxisScenario4Weight() As Double
            Get
                Return CType(Me("StyleActiveVarRelAxisScenario4Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarRelAxisScenario4Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style0VarRelLineScenario1Weight() As Double
            Get
                Return CType(Me("Style0VarRelLineScenario1Weight"),Double)
            End Get
            Set
                Me("Style0VarRelLineScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style1VarRelLineScenario1Weight() As Double
            Get
                Return CType(Me("Style1VarRelLineScenario1Weight"),Double)
            End Get
            Set
                Me("Style1VarRelLineScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style2VarRelLineScenario1Weight() As Double
            Get
                Return CType(Me("Style2VarRelLineScenario1Weight"),Double)
            End Get
            Set
                Me("Style2VarRelLineScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style3VarRelLineScenario1Weight() As Double
            Get
                Return CType(Me("Style3VarRelLineScenario1Weight"),Double)
            End Get
            Set
                Me("Style3VarRelLineScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style4VarRelLineScenario1Weight() As Double
            Get
                Return CType(Me("Style4VarRelLineScenario1Weight"),Double)
            End Get
            Set
                Me("Style4VarRelLineScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property StyleActiveVarRelLineScenario1Weight() As Double
            Get
                Return CType(Me("StyleActiveVarRelLineScenario1Weight"),Double)
            End Get
            Set
                Me("StyleActiveVarRelLineScenario1Weight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("General")>  _
        Public Property ToolsNumberFormatGeneral1() As String
            Get
                Return CType(Me("ToolsNumberFormatGeneral1"),String)
            End Get
            Set
                Me("ToolsNumberFormatGeneral1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0;-#,##0")>  _
        Public Property ToolsNumberFormatGeneral2() As String
            Get
                Return CType(Me("ToolsNumberFormatGeneral2"),String)
            End Get
            Set
                Me("ToolsNumberFormatGeneral2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.00;-#,##0.00")>  _
        Public Property ToolsNumberFormatGeneral3() As String
            Get
                Return CType(Me("ToolsNumberFormatGeneral3"),String)
            End Get
            Set
                Me("ToolsNumberFormatGeneral3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0);""-""")>  _
        Public Property ToolsNumberFormatGeneral4() As String
            Get
                Return CType(Me("ToolsNumberFormatGeneral4"),String)
            End Get
            Set
                Me("ToolsNumberFormatGeneral4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.00;(#,##0.00);""-""")>  _
        Public Property ToolsNumberFormatGeneral5() As String
            Get
                Return CType(Me("ToolsNumberFormatGeneral5"),String)
            End Get
            Set
                Me("ToolsNumberFormatGeneral5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00\ [$USD]")>  _
        Public Property ToolsNumberFormatCurrency1() As String
            Get
                Return CType(Me("ToolsNumberFormatCurrency1"),String)
            End Get
            Set
                Me("ToolsNumberFormatCurrency1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00\ [$EUR]")>  _
        Public Property ToolsNumberFormatCurrency2() As String
            Get
                Return CType(Me("ToolsNumberFormatCurrency2"),String)
            End Get
            Set
                Me("ToolsNumberFormatCurrency2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00\ [$GBP]")>  _
        Public Property ToolsNumberFormatCurrency3() As String
            Get
                Return CType(Me("ToolsNumberFormatCurrency3"),String)
            End Get
            Set
                Me("ToolsNumberFormatCurrency3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00\ [$CHF]")>  _
        Public Property ToolsNumberFormatCurrency4() As String
            Get
                Return CType(Me("ToolsNumberFormatCurrency4"),String)
            End Get
            Set
                Me("ToolsNumberFormatCurrency4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00\ [$JPY]")>  _
        Public Property ToolsNumberFormatCurrency5() As String
            Get
                Return CType(Me("ToolsNumberFormatCurrency5"),String)
            End Get
            Set
                Me("ToolsNumberFormatCurrency5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0%")>  _
        Public Property ToolsNumberFormatPercent1() As String
            Get
                Return CType(Me("ToolsNumberFormatPercent1"),String)
            End Get
            Set
                Me("ToolsNumberFormatPercent1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.0%")>  _
        Public Property ToolsNumberFormatPercent2() As String
            Get
                Return CType(Me("ToolsNumberFormatPercent2"),String)
            End Get
            Set
                Me("ToolsNumberFormatPercent2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00%")>  _
        Public Property ToolsNumberFormatPercent3() As String
            Get
                Return CType(Me("ToolsNumberFormatPercent3"),String)
            End Get
            Set
                Me("ToolsNumberFormatPercent3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.000%")>  _
        Public Property ToolsNumberFormatPercent4() As String
            Get
                Return CType(Me("ToolsNumberFormatPercent4"),String)
            End Get
            Set
                Me("ToolsNumberFormatPercent4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.0000%")>  _
        Public Property ToolsNumberFormatPercent5() As String
            Get
                Return CType(Me("ToolsNumberFormatPercent5"),String)
            End Get
            Set
                Me("ToolsNumberFormatPercent5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0x;-#,##0x")>  _
        Public Property ToolsNumberFormatMultiple1() As String
            Get
                Return CType(Me("ToolsNumberFormatMultiple1"),String)
            End Get
            Set
                Me("ToolsNumberFormatMultiple1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.0x;-#,##0.0x")>  _
        Public Property ToolsNumberFormatMultiple2() As String
            Get
                Return CType(Me("ToolsNumberFormatMultiple2"),String)
            End Get
            Set
                Me("ToolsNumberFormatMultiple2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.00x;-#,##0.00x")>  _
        Public Property ToolsNumberFormatMultiple3() As String
            Get
                Return CType(Me("ToolsNumberFormatMultiple3"),String)
            End Get
            Set
                Me("ToolsNumberFormatMultiple3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.000x;-#,##0.000x")>  _
        Public Property ToolsNumberFormatMultiple4() As String
            Get
                Return CType(Me("ToolsNumberFormatMultiple4"),String)
            End Get
            Set
                Me("ToolsNumberFormatMultiple4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#,##0.0000x;-#,##0.0000x")>  _
        Public Property ToolsNumberFormatMultiple5() As String
            Get
                Return CType(Me("ToolsNumberFormatMultiple5"),String)
            End Get
            Set
                Me("ToolsNumberFormatMultiple5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dd.mm.yyyy")>  _
        Public Property ToolsNumberFormatDate1() As String
            Get
                Return CType(Me("ToolsNumberFormatDate1"),String)
            End Get
            Set
                Me("ToolsNumberFormatDate1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dd.mmm.yyyy")>  _
        Public Property ToolsNumberFormatDate2() As String
            Get
                Return CType(Me("ToolsNumberFormatDate2"),String)
            End Get
            Set
                Me("ToolsNumberFormatDate2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mmm.yy")>  _
        Public Property ToolsNumberFormatDate3() As String
            Get
                Return CType(Me("ToolsNumberFormatDate3"),String)
            End Get
            Set
                Me("ToolsNumberFormatDate3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dd-mm-yyyy")>  _
        Public Property ToolsNumberFormatDate4() As String
            Get
                Return CType(Me("ToolsNumberFormatDate4"),String)
            End Get
            Set
                Me("ToolsNumberFormatDate4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mmm-yyyy")>  _
        Public Property ToolsNumberFormatDate5() As String
            Get
                Return CType(Me("ToolsNumberFormatDate5"),String)
            End Get
            Set
                Me("ToolsNumberFormatDate5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0"" : 1""")>  _
        Public Property ToolsNumberFormatRatio1() As String
            Get
                Return CType(Me("ToolsNumberFormatRatio1"),String)
            End Get
            Set
                Me("ToolsNumberFormatRatio1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.0"" : 1""")>  _
        Public Property ToolsNumberFormatRatio2() As String
            Get
                Return CType(Me("ToolsNumberFormatRatio2"),String)
            End Get
            Set
                Me("ToolsNumberFormatRatio2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00"" : 1""")>  _
        Public Property ToolsNumberFormatRatio3() As String
            Get
                Return CType(Me("ToolsNumberFormatRatio3"),String)
            End Get
            Set
                Me("ToolsNumberFormatRatio3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0"":1""")>  _
        Public Property ToolsNumberFormatRatio4() As String
            Get
                Return CType(Me("ToolsNumberFormatRatio4"),String)
            End Get
            Set
                Me("ToolsNumberFormatRatio4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.0"":1""")>  _
        Public Property ToolsNumberFormatRatio5() As String
            Get
                Return CType(Me("ToolsNumberFormatRatio5"),String)
            End Get
            Set
                Me("ToolsNumberFormatRatio5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PathCustomLibExcel() As String
            Get
                Return CType(Me("PathCustomLibExcel"),String)
            End Get
            Set
                Me("PathCustomLibExcel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PathIsCustomLibSetExcel() As Boolean
            Get
                Return CType(Me("PathIsCustomLibSetExcel"),Boolean)
            End Get
            Set
                Me("PathIsCustomLibSetExcel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PathCustomLibPowerPoint() As String
            Get
                Return CType(Me("PathCustomLibPowerPoint"),String)
            End Get
            Set
                Me("PathCustomLibPowerPoint") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PathIsCustomLibSetPowerPoint() As Boolean
            Get
                Return CType(Me("PathIsCustomLibSetPowerPoint"),Boolean)
            End Get
            Set
                Me("PathIsCustomLibSetPowerPoint") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData1() As String
            Get
                Return CType(Me("Table0NumberFormatData1"),String)
            End Get
            Set
                Me("Table0NumberFormatData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData2() As String
            Get
                Return CType(Me("Table0NumberFormatData2"),String)
            End Get
            Set
                Me("Table0NumberFormatData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData3() As String
            Get
                Return CType(Me("Table0NumberFormatData3"),String)
            End Get
            Set
                Me("Table0NumberFormatData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table0NumberFormatData4() As String
            Get
                Return CType(Me("Table0NumberFormatData4"),String)
            End Get
            Set
                Me("Table0NumberFormatData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table0NumberFormatDataABS() As String
            Get
                Return CType(Me("Table0NumberFormatDataABS"),String)
            End Get
            Set
                Me("Table0NumberFormatDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0,0%;-0,0%")>  _
        Public Property Table0NumberFormatDataREL() As String
            Get
                Return CType(Me("Table0NumberFormatDataREL"),String)
            End Get
            Set
                Me("Table0NumberFormatDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData1() As String
            Get
                Return CType(Me("Table1NumberFormatData1"),String)
            End Get
            Set
                Me("Table1NumberFormatData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData2() As String
            Get
                Return CType(Me("Table1NumberFormatData2"),String)
            End Get
            Set
                Me("Table1NumberFormatData2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData3() As String
            Get
                Return CType(Me("Table1NumberFormatData3"),String)
            End Get
            Set
                Me("Table1NumberFormatData3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table1NumberFormatData4() As String
            Get
                Return CType(Me("Table1NumberFormatData4"),String)
            End Get
            Set
                Me("Table1NumberFormatData4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+# ##0;-# ##0")>  _
        Public Property Table1NumberFormatDataABS() As String
            Get
                Return CType(Me("Table1NumberFormatDataABS"),String)
            End Get
            Set
                Me("Table1NumberFormatDataABS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("+0,0%;-0,0%")>  _
        Public Property Table1NumberFormatDataREL() As String
            Get
                Return CType(Me("Table1NumberFormatDataREL"),String)
            End Get
            Set
                Me("Table1NumberFormatDataREL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData1() As String
            Get
                Return CType(Me("Table2NumberFormatData1"),String)
            End Get
            Set
                Me("Table2NumberFormatData1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("# ##0;-# ##0")>  _
        Public Property Table2NumberFormatData2() As String
            Get
                Return CType(Me("Table2NumberFormatData2"),String)
            End Get
            Set
                Me("Table2NumberFormatData2") = value
            End Set
        End Property
    End Class
End Namespace
