Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled161() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled161"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled161") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled162() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled162"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled162") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled163() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled163"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled163") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled164() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled164"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled164") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled165() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled165"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled165") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled166() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled166"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled166") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled167() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled167"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled167") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled168() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled168"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled168") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled169() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled169"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled169") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AdxShortcutEnabled170() As Boolean
            Get
                Return CType(Me("AdxShortcutEnabled170"),Boolean)
            End Get
            Set
                Me("AdxShortcutEnabled170") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LCS_First_Run() As Boolean
            Get
                Return CType(Me("LCS_First_Run"),Boolean)
            End Get
            Set
                Me("LCS_First_Run") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LCS_Mail() As String
            Get
                Return CType(Me("LCS_Mail"),String)
            End Get
            Set
                Me("LCS_Mail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IBCS compliant")>  _
        Public Property ChartStyleName0() As String
            Get
                Return CType(Me("ChartStyleName0"),String)
            End Get
            Set
                Me("ChartStyleName0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("IBCS compliant")>  _
        Public Property ChartStyleActiveName() As String
            Get
                Return CType(Me("ChartStyleActiveName"),String)
            End Get
            Set
                Me("ChartStyleActiveName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0ColumnFillColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnFillColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnFillColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style0ColumnFillColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnFillColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnFillColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0ColumnFillColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnFillColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnFillColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0ColumnFillColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0ColumnFillColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0ColumnFillColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style0ColumnFillPattern3() As Integer
            Get
                Return CType(Me("Style0ColumnFillPattern3"),Integer)
            End Get
            Set
                Me("Style0ColumnFillPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0ColumnFillPattern4() As Integer
            Get
                Return CType(Me("Style0ColumnFillPattern4"),Integer)
            End Get
            Set
                Me("Style0ColumnFillPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0LineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0LineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0LineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style0LineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0LineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0LineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0LineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0LineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0LineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0LineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0LineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0LineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0LinePattern3() As Integer
            Get
                Return CType(Me("Style0LinePattern3"),Integer)
            End Get
            Set
                Me("Style0LinePattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style0LineSize1() As Double
            Get
                Return CType(Me("Style0LineSize1"),Double)
            End Get
            Set
                Me("Style0LineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style0LineSize2() As Double
            Get
                Return CType(Me("Style0LineSize2"),Double)
            End Get
            Set
                Me("Style0LineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style0LineSize3() As Double
            Get
                Return CType(Me("Style0LineSize3"),Double)
            End Get
            Set
                Me("Style0LineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style0LineSize4() As Double
            Get
                Return CType(Me("Style0LineSize4"),Double)
            End Get
            Set
                Me("Style0LineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0MarkerColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0MarkerColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0MarkerColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style0MarkerColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0MarkerColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0MarkerColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0MarkerColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0MarkerColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0MarkerColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style0MarkerColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0MarkerColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0MarkerColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style0MarkerPattern3() As Integer
            Get
                Return CType(Me("Style0MarkerPattern3"),Integer)
            End Get
            Set
                Me("Style0MarkerPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0MarkerPattern4() As Integer
            Get
                Return CType(Me("Style0MarkerPattern4"),Integer)
            End Get
            Set
                Me("Style0MarkerPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0MarkerSize1() As Double
            Get
                Return CType(Me("Style0MarkerSize1"),Double)
            End Get
            Set
                Me("Style0MarkerSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0MarkerSize2() As Double
            Get
                Return CType(Me("Style0MarkerSize2"),Double)
            End Get
            Set
                Me("Style0MarkerSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0MarkerSize3() As Double
            Get
                Return CType(Me("Style0MarkerSize3"),Double)
            End Get
            Set
                Me("Style0MarkerSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style0MarkerSize4() As Double
            Get
                Return CType(Me("Style0MarkerSize4"),Double)
            End Get
            Set
                Me("Style0MarkerSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1ColumnFillColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnFillColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnFillColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style1ColumnFillColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnFillColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnFillColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1ColumnFillColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnFillColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnFillColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1ColumnFillColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1ColumnFillColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1ColumnFillColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style1ColumnFillPattern3() As Integer
            Get
                Return CType(Me("Style1ColumnFillPattern3"),Integer)
            End Get
            Set
                Me("Style1ColumnFillPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1ColumnFillPattern4() As Integer
            Get
                Return CType(Me("Style1ColumnFillPattern4"),Integer)
            End Get
            Set
                Me("Style1ColumnFillPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1LineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1LineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1LineColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style1LineColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1LineColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1LineColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1LineColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1LineColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1LineColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1LineColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1LineColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1LineColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1LinePattern3() As Integer
            Get
                Return CType(Me("Style1LinePattern3"),Integer)
            End Get
            Set
                Me("Style1LinePattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style1LineSize1() As Double
            Get
                Return CType(Me("Style1LineSize1"),Double)
            End Get
            Set
                Me("Style1LineSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style1LineSize2() As Double
            Get
                Return CType(Me("Style1LineSize2"),Double)
            End Get
            Set
                Me("Style1LineSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style1LineSize3() As Double
            Get
                Return CType(Me("Style1LineSize3"),Double)
            End Get
            Set
                Me("Style1LineSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style1LineSize4() As Double
            Get
                Return CType(Me("Style1LineSize4"),Double)
            End Get
            Set
                Me("Style1LineSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1MarkerColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1MarkerColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1MarkerColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style1MarkerColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1MarkerColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1MarkerColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1MarkerColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1MarkerColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1MarkerColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style1MarkerColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1MarkerColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1MarkerColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style1MarkerPattern3() As Integer
            Get
                Return CType(Me("Style1MarkerPattern3"),Integer)
            End Get
            Set
                Me("Style1MarkerPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1MarkerPattern4() As Integer
            Get
                Return CType(Me("Style1MarkerPattern4"),Integer)
            End Get
            Set
                Me("Style1MarkerPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1MarkerSize1() As Double
            Get
                Return CType(Me("Style1MarkerSize1"),Double)
            End Get
            Set
                Me("Style1MarkerSize1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1MarkerSize2() As Double
            Get
                Return CType(Me("Style1MarkerSize2"),Double)
            End Get
            Set
                Me("Style1MarkerSize2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1MarkerSize3() As Double
            Get
                Return CType(Me("Style1MarkerSize3"),Double)
            End Get
            Set
                Me("Style1MarkerSize3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Style1MarkerSize4() As Double
            Get
                Return CType(Me("Style1MarkerSize4"),Double)
            End Get
            Set
                Me("Style1MarkerSize4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2ColumnFillColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnFillColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnFillColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("166, 166, 166")>  _
        Public Property Style2ColumnFillColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnFillColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnFillColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2ColumnFillColor3() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnFillColor3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnFillColor3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2ColumnFillColor4() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2ColumnFillColor4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2ColumnFillColor4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Style2ColumnFillPattern3() As Integer
            Get
                Return CType(Me("Style2ColumnFillPattern3"),Integer)
            End Get
            Set
                Me("Style2ColumnFillPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2ColumnFillPattern4() As Integer
            Get
                Return CType(Me("Style2ColumnFillPattern4"),Integer)
            End Get
            Set
                Me("Style2ColumnFillPattern4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property Style2LineColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2LineColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2LineColor1") = value
            End Set
        End Property
    End Class
End Namespace
