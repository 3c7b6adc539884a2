Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnFillPattern1() As Integer
            Get
                Return CType(Me("Style0ColumnFillPattern1"),Integer)
            End Get
            Set
                Me("Style0ColumnFillPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0ColumnFillPattern2() As Integer
            Get
                Return CType(Me("Style0ColumnFillPattern2"),Integer)
            End Get
            Set
                Me("Style0ColumnFillPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0ColumnLineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnLineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnLineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style0ColumnLineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnLineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnLineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0ColumnLineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnLineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnLineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0ColumnLineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnLineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnLineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style0DataLabelsOutlineCheck() As Boolean
            Get
                Return CType(Me("Style0DataLabelsOutlineCheck"),Boolean)
            End Get
            Set
                Me("Style0DataLabelsOutlineCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style0DataLabelsOutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0DataLabelsOutlineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0DataLabelsOutlineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property Style0DataLabelsOutlineRadius() As Integer
            Get
                Return CType(Me("Style0DataLabelsOutlineRadius"),Integer)
            End Get
            Set
                Me("Style0DataLabelsOutlineRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0LinePattern1() As Integer
            Get
                Return CType(Me("Style0LinePattern1"),Integer)
            End Get
            Set
                Me("Style0LinePattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0LinePattern2() As Integer
            Get
                Return CType(Me("Style0LinePattern2"),Integer)
            End Get
            Set
                Me("Style0LinePattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0LinePattern4() As Integer
            Get
                Return CType(Me("Style0LinePattern4"),Integer)
            End Get
            Set
                Me("Style0LinePattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0LineStyle1() As Integer
            Get
                Return CType(Me("Style0LineStyle1"),Integer)
            End Get
            Set
                Me("Style0LineStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0LineStyle2() As Integer
            Get
                Return CType(Me("Style0LineStyle2"),Integer)
            End Get
            Set
                Me("Style0LineStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0LineStyle3() As Integer
            Get
                Return CType(Me("Style0LineStyle3"),Integer)
            End Get
            Set
                Me("Style0LineStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0LineStyle4() As Integer
            Get
                Return CType(Me("Style0LineStyle4"),Integer)
            End Get
            Set
                Me("Style0LineStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0MarkerPattern1() As Integer
            Get
                Return CType(Me("Style0MarkerPattern1"),Integer)
            End Get
            Set
                Me("Style0MarkerPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0MarkerPattern2() As Integer
            Get
                Return CType(Me("Style0MarkerPattern2"),Integer)
            End Get
            Set
                Me("Style0MarkerPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0MarkerStyle1() As Integer
            Get
                Return CType(Me("Style0MarkerStyle1"),Integer)
            End Get
            Set
                Me("Style0MarkerStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0MarkerStyle2() As Integer
            Get
                Return CType(Me("Style0MarkerStyle2"),Integer)
            End Get
            Set
                Me("Style0MarkerStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0MarkerStyle3() As Integer
            Get
                Return CType(Me("Style0MarkerStyle3"),Integer)
            End Get
            Set
                Me("Style0MarkerStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0MarkerStyle4() As Integer
            Get
                Return CType(Me("Style0MarkerStyle4"),Integer)
            End Get
            Set
                Me("Style0MarkerStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0StackedBorderStyle8() As Integer
            Get
                Return CType(Me("Style0StackedBorderStyle8"),Integer)
            End Get
            Set
                Me("Style0StackedBorderStyle8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight1() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight1"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight2() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight2"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight3() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight3"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight4() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight4"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight5() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight5"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight6() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight6"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight7() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight7"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0StackedBorderWeight8() As Double
            Get
                Return CType(Me("Style0StackedBorderWeight8"),Double)
            End Get
            Set
                Me("Style0StackedBorderWeight8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarAbsAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style0VarAbsAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarAbsAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarAbsAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarAbsAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarAbsAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0VarAbsAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style0VarAbsAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarAbsAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarRelAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style0VarRelAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarRelAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0VarRelAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0VarRelAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0VarRelAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0VarRelAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0VarRelAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style0VarRelAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style0VarRelAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnFillPattern1() As Integer
            Get
                Return CType(Me("Style1ColumnFillPattern1"),Integer)
            End Get
            Set
                Me("Style1ColumnFillPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1ColumnFillPattern2() As Integer
            Get
                Return CType(Me("Style1ColumnFillPattern2"),Integer)
            End Get
            Set
                Me("Style1ColumnFillPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1ColumnLineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnLineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnLineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style1ColumnLineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnLineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnLineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1ColumnLineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnLineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnLineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1ColumnLineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnLineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnLineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style1DataLabelsOutlineCheck() As Boolean
            Get
                Return CType(Me("Style1DataLabelsOutlineCheck"),Boolean)
            End Get
            Set
                Me("Style1DataLabelsOutlineCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style1DataLabelsOutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1DataLabelsOutlineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1DataLabelsOutlineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property Style1DataLabelsOutlineRadius() As Integer
            Get
                Return CType(Me("Style1DataLabelsOutlineRadius"),Integer)
            End Get
            Set
                Me("Style1DataLabelsOutlineRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1LinePattern1() As Integer
            Get
                Return CType(Me("Style1LinePattern1"),Integer)
            End Get
            Set
                Me("Style1LinePattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1LinePattern2() As Integer
            Get
                Return CType(Me("Style1LinePattern2"),Integer)
            End Get
            Set
                Me("Style1LinePattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1LinePattern4() As Integer
            Get
                Return CType(Me("Style1LinePattern4"),Integer)
            End Get
            Set
                Me("Style1LinePattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1LineStyle1() As Integer
            Get
                Return CType(Me("Style1LineStyle1"),Integer)
            End Get
            Set
                Me("Style1LineStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1LineStyle2() As Integer
            Get
                Return CType(Me("Style1LineStyle2"),Integer)
            End Get
            Set
                Me("Style1LineStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1LineStyle3() As Integer
            Get
                Return CType(Me("Style1LineStyle3"),Integer)
            End Get
            Set
                Me("Style1LineStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1LineStyle4() As Integer
            Get
                Return CType(Me("Style1LineStyle4"),Integer)
            End Get
            Set
                Me("Style1LineStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1MarkerPattern1() As Integer
            Get
                Return CType(Me("Style1MarkerPattern1"),Integer)
            End Get
            Set
                Me("Style1MarkerPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1MarkerPattern2() As Integer
            Get
                Return CType(Me("Style1MarkerPattern2"),Integer)
            End Get
            Set
                Me("Style1MarkerPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1MarkerStyle1() As Integer
            Get
                Return CType(Me("Style1MarkerStyle1"),Integer)
            End Get
            Set
                Me("Style1MarkerStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1MarkerStyle2() As Integer
            Get
                Return CType(Me("Style1MarkerStyle2"),Integer)
            End Get
            Set
                Me("Style1MarkerStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1MarkerStyle3() As Integer
            Get
                Return CType(Me("Style1MarkerStyle3"),Integer)
            End Get
            Set
                Me("Style1MarkerStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1MarkerStyle4() As Integer
            Get
                Return CType(Me("Style1MarkerStyle4"),Integer)
            End Get
            Set
                Me("Style1MarkerStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle1() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle1"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle2() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle2"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle3() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle3"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle4() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle4"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle5() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle5"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle6() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle6"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle7() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle7"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1StackedBorderStyle8() As Integer
            Get
                Return CType(Me("Style1StackedBorderStyle8"),Integer)
            End Get
            Set
                Me("Style1StackedBorderStyle8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight1() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight1"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight2() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight2"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight3() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight3"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight4() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight4"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight5() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight5"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight6() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight6"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight7() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight7"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1StackedBorderWeight8() As Double
            Get
                Return CType(Me("Style1StackedBorderWeight8"),Double)
            End Get
            Set
                Me("Style1StackedBorderWeight8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarAbsAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style1VarAbsAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarAbsAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarAbsAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarAbsAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarAbsAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1VarAbsAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style1VarAbsAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarAbsAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarRelAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style1VarRelAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarRelAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1VarRelAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1VarRelAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1VarRelAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1VarRelAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1VarRelAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style1VarRelAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style1VarRelAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnFillPattern1() As Integer
            Get
                Return CType(Me("Style2ColumnFillPattern1"),Integer)
            End Get
            Set
                Me("Style2ColumnFillPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2ColumnFillPattern2() As Integer
            Get
                Return CType(Me("Style2ColumnFillPattern2"),Integer)
            End Get
            Set
                Me("Style2ColumnFillPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2ColumnLineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnLineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnLineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style2ColumnLineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnLineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnLineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2ColumnLineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnLineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnLineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2ColumnLineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnLineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnLineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style2DataLabelsOutlineCheck() As Boolean
            Get
                Return CType(Me("Style2DataLabelsOutlineCheck"),Boolean)
            End Get
            Set
                Me("Style2DataLabelsOutlineCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style2DataLabelsOutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2DataLabelsOutlineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2DataLabelsOutlineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property Style2DataLabelsOutlineRadius() As Integer
            Get
                Return CType(Me("Style2DataLabelsOutlineRadius"),Integer)
            End Get
            Set
                Me("Style2DataLabelsOutlineRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2LinePattern1() As Integer
            Get
                Return CType(Me("Style2LinePattern1"),Integer)
            End Get
            Set
                Me("Style2LinePattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2LinePattern2() As Integer
            Get
                Return CType(Me("Style2LinePattern2"),Integer)
            End Get
            Set
                Me("Style2LinePattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2LinePattern4() As Integer
            Get
                Return CType(Me("Style2LinePattern4"),Integer)
            End Get
            Set
                Me("Style2LinePattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2LineStyle1() As Integer
            Get
                Return CType(Me("Style2LineStyle1"),Integer)
            End Get
            Set
                Me("Style2LineStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2LineStyle2() As Integer
            Get
                Return CType(Me("Style2LineStyle2"),Integer)
            End Get
            Set
                Me("Style2LineStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2LineStyle3() As Integer
            Get
                Return CType(Me("Style2LineStyle3"),Integer)
            End Get
            Set
                Me("Style2LineStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2LineStyle4() As Integer
            Get
                Return CType(Me("Style2LineStyle4"),Integer)
            End Get
            Set
                Me("Style2LineStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2MarkerPattern1() As Integer
            Get
                Return CType(Me("Style2MarkerPattern1"),Integer)
            End Get
            Set
                Me("Style2MarkerPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2MarkerPattern2() As Integer
            Get
                Return CType(Me("Style2MarkerPattern2"),Integer)
            End Get
            Set
                Me("Style2MarkerPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2MarkerStyle1() As Integer
            Get
                Return CType(Me("Style2MarkerStyle1"),Integer)
            End Get
            Set
                Me("Style2MarkerStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2MarkerStyle2() As Integer
            Get
                Return CType(Me("Style2MarkerStyle2"),Integer)
            End Get
            Set
                Me("Style2MarkerStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2MarkerStyle3() As Integer
            Get
                Return CType(Me("Style2MarkerStyle3"),Integer)
            End Get
            Set
                Me("Style2MarkerStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2MarkerStyle4() As Integer
            Get
                Return CType(Me("Style2MarkerStyle4"),Integer)
            End Get
            Set
                Me("Style2MarkerStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle1() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle1"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle2() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle2"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle3() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle3"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle4() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle4"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle5() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle5"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle6() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle6"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle7() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle7"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2StackedBorderStyle8() As Integer
            Get
                Return CType(Me("Style2StackedBorderStyle8"),Integer)
            End Get
            Set
                Me("Style2StackedBorderStyle8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight1() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight1"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight2() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight2"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight3() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight3"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight4() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight4"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight5() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight5"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight6() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight6"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight7() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight7"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2StackedBorderWeight8() As Double
            Get
                Return CType(Me("Style2StackedBorderWeight8"),Double)
            End Get
            Set
                Me("Style2StackedBorderWeight8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarAbsAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style2VarAbsAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarAbsAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarAbsAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarAbsAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarAbsAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2VarAbsAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style2VarAbsAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarAbsAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarRelAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style2VarRelAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarRelAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2VarRelAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2VarRelAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2VarRelAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2VarRelAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2VarRelAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style2VarRelAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style2VarRelAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnFillPattern1() As Integer
            Get
                Return CType(Me("Style3ColumnFillPattern1"),Integer)
            End Get
            Set
                Me("Style3ColumnFillPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3ColumnFillPattern2() As Integer
            Get
                Return CType(Me("Style3ColumnFillPattern2"),Integer)
            End Get
            Set
                Me("Style3ColumnFillPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style3DataLabelsOutlineCheck() As Boolean
            Get
                Return CType(Me("Style3DataLabelsOutlineCheck"),Boolean)
            End Get
            Set
                Me("Style3DataLabelsOutlineCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style3DataLabelsOutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3DataLabelsOutlineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3DataLabelsOutlineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property Style3DataLabelsOutlineRadius() As Integer
            Get
                Return CType(Me("Style3DataLabelsOutlineRadius"),Integer)
            End Get
            Set
                Me("Style3DataLabelsOutlineRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle1() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle1"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle2() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle2"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle3() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle3"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle4() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle4"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle5() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle5"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle6() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle6"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle7() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle7"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3StackedBorderStyle8() As Integer
            Get
                Return CType(Me("Style3StackedBorderStyle8"),Integer)
            End Get
            Set
                Me("Style3StackedBorderStyle8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight1() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight1"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight2() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight2"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight3() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight3"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight4() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight4"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight5() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight5"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight6() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight6"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3StackedBorderWeight7() As Double
            Get
                Return CType(Me("Style3StackedBorderWeight7"),Double)
            End Get
            Set
                Me("Style3StackedBorderWeight7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarAbsAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style3VarAbsAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarAbsAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3VarAbsAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3VarAbsAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3VarAbsAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3VarAbsAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style3VarAbsAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style3VarAbsAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Style4DataLabelsOutlineCheck() As Boolean
            Get
                Return CType(Me("Style4DataLabelsOutlineCheck"),Boolean)
            End Get
            Set
                Me("Style4DataLabelsOutlineCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style4DataLabelsOutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4DataLabelsOutlineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4DataLabelsOutlineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property Style4DataLabelsOutlineRadius() As Integer
            Get
                Return CType(Me("Style4DataLabelsOutlineRadius"),Integer)
            End Get
            Set
                Me("Style4DataLabelsOutlineRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle1() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle1"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle2() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle2"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle3() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle3"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle4() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle4"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle5() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle5"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle6() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle6"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle7() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle7"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4StackedBorderStyle8() As Integer
            Get
                Return CType(Me("Style4StackedBorderStyle8"),Integer)
            End Get
            Set
                Me("Style4StackedBorderStyle8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarAbsAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style4VarAbsAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarAbsAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4VarAbsAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarAbsAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarAbsAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4VarAbsAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("Style4VarAbsAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("Style4VarAbsAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StyleActiveDataLabelsOutlineCheck() As Boolean
            Get
                Return CType(Me("StyleActiveDataLabelsOutlineCheck"),Boolean)
            End Get
            Set
                Me("StyleActiveDataLabelsOutlineCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property StyleActiveDataLabelsOutlineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveDataLabelsOutlineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveDataLabelsOutlineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property StyleActiveDataLabelsOutlineRadius() As Integer
            Get
                Return CType(Me("StyleActiveDataLabelsOutlineRadius"),Integer)
            End Get
            Set
                Me("StyleActiveDataLabelsOutlineRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property StyleActiveHighlightColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveHighlightColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveHighlightColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight1() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight1"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight2() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight2"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight3() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight3"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight4() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight4"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight5() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight5"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight6() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight6"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight7() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight7"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveStackedBorderWeight8() As Double
            Get
                Return CType(Me("StyleActiveStackedBorderWeight8"),Double)
            End Get
            Set
                Me("StyleActiveStackedBorderWeight8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarAbsAxisScenario1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property StyleActiveVarAbsAxisScenario2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarAbsAxisScenario3Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario3Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario3Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsAxisScenario3LinePattern() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario3LinePattern"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario3LinePattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveVarAbsAxisScenario4Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario4Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario4Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveVarAbsAxisScenario4LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario4LineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario4LineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property StyleActiveVarLineColorNeg() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarLineColorNeg"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarLineColorNeg") = value
            End Set
        End Property
    End Class
End Namespace
