Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style2LineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2LineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2LineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2LineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2LineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2LineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2LineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2LineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2LineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2LinePattern3() As Integer
            Get
                Return CType(Me("Style2LinePattern3"),Integer)
            End Get
            Set
                Me("Style2LinePattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style2LineSize1() As Double
            Get
                Return CType(Me("Style2LineSize1"),Double)
            End Get
            Set
                Me("Style2LineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style2LineSize2() As Double
            Get
                Return CType(Me("Style2LineSize2"),Double)
            End Get
            Set
                Me("Style2LineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style2LineSize3() As Double
            Get
                Return CType(Me("Style2LineSize3"),Double)
            End Get
            Set
                Me("Style2LineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style2LineSize4() As Double
            Get
                Return CType(Me("Style2LineSize4"),Double)
            End Get
            Set
                Me("Style2LineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2MarkerColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2MarkerColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2MarkerColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style2MarkerColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2MarkerColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2MarkerColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2MarkerColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2MarkerColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2MarkerColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2MarkerColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2MarkerColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2MarkerColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style2MarkerPattern3() As Integer
            Get
                Return CType(Me("Style2MarkerPattern3"),Integer)
            End Get
            Set
                Me("Style2MarkerPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2MarkerPattern4() As Integer
            Get
                Return CType(Me("Style2MarkerPattern4"),Integer)
            End Get
            Set
                Me("Style2MarkerPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2MarkerSize1() As Double
            Get
                Return CType(Me("Style2MarkerSize1"),Double)
            End Get
            Set
                Me("Style2MarkerSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2MarkerSize2() As Double
            Get
                Return CType(Me("Style2MarkerSize2"),Double)
            End Get
            Set
                Me("Style2MarkerSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2MarkerSize3() As Double
            Get
                Return CType(Me("Style2MarkerSize3"),Double)
            End Get
            Set
                Me("Style2MarkerSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style2MarkerSize4() As Double
            Get
                Return CType(Me("Style2MarkerSize4"),Double)
            End Get
            Set
                Me("Style2MarkerSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3ColumnFillColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3ColumnFillColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3ColumnFillColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style3ColumnFillColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3ColumnFillColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3ColumnFillColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3ColumnFillColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3ColumnFillColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3ColumnFillColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3ColumnFillColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3ColumnFillColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3ColumnFillColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style3ColumnFillPattern3() As Integer
            Get
                Return CType(Me("Style3ColumnFillPattern3"),Integer)
            End Get
            Set
                Me("Style3ColumnFillPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3ColumnFillPattern4() As Integer
            Get
                Return CType(Me("Style3ColumnFillPattern4"),Integer)
            End Get
            Set
                Me("Style3ColumnFillPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3LineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3LineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3LineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style3LineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3LineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3LineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3LineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3LineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3LineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3LineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3LineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3LineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3LinePattern3() As Integer
            Get
                Return CType(Me("Style3LinePattern3"),Integer)
            End Get
            Set
                Me("Style3LinePattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style3LineSize1() As Double
            Get
                Return CType(Me("Style3LineSize1"),Double)
            End Get
            Set
                Me("Style3LineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style3LineSize2() As Double
            Get
                Return CType(Me("Style3LineSize2"),Double)
            End Get
            Set
                Me("Style3LineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style3LineSize3() As Double
            Get
                Return CType(Me("Style3LineSize3"),Double)
            End Get
            Set
                Me("Style3LineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style3LineSize4() As Double
            Get
                Return CType(Me("Style3LineSize4"),Double)
            End Get
            Set
                Me("Style3LineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3MarkerColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3MarkerColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3MarkerColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style3MarkerColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3MarkerColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3MarkerColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3MarkerColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3MarkerColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3MarkerColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style3MarkerColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3MarkerColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3MarkerColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style3MarkerPattern3() As Integer
            Get
                Return CType(Me("Style3MarkerPattern3"),Integer)
            End Get
            Set
                Me("Style3MarkerPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3MarkerPattern4() As Integer
            Get
                Return CType(Me("Style3MarkerPattern4"),Integer)
            End Get
            Set
                Me("Style3MarkerPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3MarkerSize1() As Double
            Get
                Return CType(Me("Style3MarkerSize1"),Double)
            End Get
            Set
                Me("Style3MarkerSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3MarkerSize2() As Double
            Get
                Return CType(Me("Style3MarkerSize2"),Double)
            End Get
            Set
                Me("Style3MarkerSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3MarkerSize3() As Double
            Get
                Return CType(Me("Style3MarkerSize3"),Double)
            End Get
            Set
                Me("Style3MarkerSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style3MarkerSize4() As Double
            Get
                Return CType(Me("Style3MarkerSize4"),Double)
            End Get
            Set
                Me("Style3MarkerSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4ColumnFillColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4ColumnFillColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4ColumnFillColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style4ColumnFillColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4ColumnFillColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4ColumnFillColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4ColumnFillColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4ColumnFillColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4ColumnFillColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4ColumnFillColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4ColumnFillColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4ColumnFillColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style4ColumnFillPattern3() As Integer
            Get
                Return CType(Me("Style4ColumnFillPattern3"),Integer)
            End Get
            Set
                Me("Style4ColumnFillPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4ColumnFillPattern4() As Integer
            Get
                Return CType(Me("Style4ColumnFillPattern4"),Integer)
            End Get
            Set
                Me("Style4ColumnFillPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4LineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4LineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4LineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style4LineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4LineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4LineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4LineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4LineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4LineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4LineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4LineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4LineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4LinePattern3() As Integer
            Get
                Return CType(Me("Style4LinePattern3"),Integer)
            End Get
            Set
                Me("Style4LinePattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style4LineSize1() As Double
            Get
                Return CType(Me("Style4LineSize1"),Double)
            End Get
            Set
                Me("Style4LineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style4LineSize2() As Double
            Get
                Return CType(Me("Style4LineSize2"),Double)
            End Get
            Set
                Me("Style4LineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style4LineSize3() As Double
            Get
                Return CType(Me("Style4LineSize3"),Double)
            End Get
            Set
                Me("Style4LineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style4LineSize4() As Double
            Get
                Return CType(Me("Style4LineSize4"),Double)
            End Get
            Set
                Me("Style4LineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4MarkerColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4MarkerColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4MarkerColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style4MarkerColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4MarkerColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4MarkerColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4MarkerColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4MarkerColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4MarkerColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style4MarkerColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4MarkerColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4MarkerColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style4MarkerPattern3() As Integer
            Get
                Return CType(Me("Style4MarkerPattern3"),Integer)
            End Get
            Set
                Me("Style4MarkerPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4MarkerPattern4() As Integer
            Get
                Return CType(Me("Style4MarkerPattern4"),Integer)
            End Get
            Set
                Me("Style4MarkerPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4MarkerSize1() As Double
            Get
                Return CType(Me("Style4MarkerSize1"),Double)
            End Get
            Set
                Me("Style4MarkerSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4MarkerSize2() As Double
            Get
                Return CType(Me("Style4MarkerSize2"),Double)
            End Get
            Set
                Me("Style4MarkerSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4MarkerSize3() As Double
            Get
                Return CType(Me("Style4MarkerSize3"),Double)
            End Get
            Set
                Me("Style4MarkerSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style4MarkerSize4() As Double
            Get
                Return CType(Me("Style4MarkerSize4"),Double)
            End Get
            Set
                Me("Style4MarkerSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveColumnFillColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveColumnFillColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveColumnFillColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property StyleActiveColumnFillColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveColumnFillColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveColumnFillColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property StyleActiveColumnFillColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveColumnFillColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveColumnFillColor3") = value
            End Set
        End Property
        
    End Class
End Namespace
