Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StyleActiveVarAbsAxisScenario3LineStyle() As Integer
            Get
                Return CType(Me("StyleActiveVarAbsAxisScenario3LineStyle"), Integer)
            End Get
            Set
                Me("StyleActiveVarAbsAxisScenario3LineStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0AxisColor() As System.Drawing.Color
            Get
                Return CType(Me("Style0AxisColor"), System.Drawing.Color)
            End Get
            Set
                Me("Style0AxisColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0AxisPattern() As Integer
            Get
                Return CType(Me("Style0AxisPattern"), Integer)
            End Get
            Set
                Me("Style0AxisPattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0AxisStyle() As Integer
            Get
                Return CType(Me("Style0AxisStyle"), Integer)
            End Get
            Set
                Me("Style0AxisStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0AxisWeight() As Double
            Get
                Return CType(Me("Style0AxisWeight"), Double)
            End Get
            Set
                Me("Style0AxisWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1AxisColor() As System.Drawing.Color
            Get
                Return CType(Me("Style1AxisColor"), System.Drawing.Color)
            End Get
            Set
                Me("Style1AxisColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style1AxisPattern() As Integer
            Get
                Return CType(Me("Style1AxisPattern"), Integer)
            End Get
            Set
                Me("Style1AxisPattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style1AxisStyle() As Integer
            Get
                Return CType(Me("Style1AxisStyle"), Integer)
            End Get
            Set
                Me("Style1AxisStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style1AxisWeight() As Double
            Get
                Return CType(Me("Style1AxisWeight"), Double)
            End Get
            Set
                Me("Style1AxisWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2AxisColor() As System.Drawing.Color
            Get
                Return CType(Me("Style2AxisColor"), System.Drawing.Color)
            End Get
            Set
                Me("Style2AxisColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style2AxisPattern() As Integer
            Get
                Return CType(Me("Style2AxisPattern"), Integer)
            End Get
            Set
                Me("Style2AxisPattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style2AxisStyle() As Integer
            Get
                Return CType(Me("Style2AxisStyle"), Integer)
            End Get
            Set
                Me("Style2AxisStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style2AxisWeight() As Double
            Get
                Return CType(Me("Style2AxisWeight"), Double)
            End Get
            Set
                Me("Style2AxisWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3AxisColor() As System.Drawing.Color
            Get
                Return CType(Me("Style3AxisColor"), System.Drawing.Color)
            End Get
            Set
                Me("Style3AxisColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style3AxisPattern() As Integer
            Get
                Return CType(Me("Style3AxisPattern"), Integer)
            End Get
            Set
                Me("Style3AxisPattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style3AxisStyle() As Integer
            Get
                Return CType(Me("Style3AxisStyle"), Integer)
            End Get
            Set
                Me("Style3AxisStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style3AxisWeight() As Double
            Get
                Return CType(Me("Style3AxisWeight"), Double)
            End Get
            Set
                Me("Style3AxisWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4AxisColor() As System.Drawing.Color
            Get
                Return CType(Me("Style4AxisColor"), System.Drawing.Color)
            End Get
            Set
                Me("Style4AxisColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style4AxisPattern() As Integer
            Get
                Return CType(Me("Style4AxisPattern"), Integer)
            End Get
            Set
                Me("Style4AxisPattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style4AxisStyle() As Integer
            Get
                Return CType(Me("Style4AxisStyle"), Integer)
            End Get
            Set
                Me("Style4AxisStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style4AxisWeight() As Double
            Get
                Return CType(Me("Style4AxisWeight"), Double)
            End Get
            Set
                Me("Style4AxisWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveAxisColor() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveAxisColor"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveAxisColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StyleActiveAxisPattern() As Integer
            Get
                Return CType(Me("StyleActiveAxisPattern"), Integer)
            End Get
            Set
                Me("StyleActiveAxisPattern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StyleActiveAxisStyle() As Integer
            Get
                Return CType(Me("StyleActiveAxisStyle"), Integer)
            End Get
            Set
                Me("StyleActiveAxisStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StyleActiveAxisWeight() As Double
            Get
                Return CType(Me("StyleActiveAxisWeight"), Double)
            End Get
            Set
                Me("StyleActiveAxisWeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor1() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor1"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor2() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor2"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor3() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor3"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor4() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor4"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor5() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor5"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor6() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor6"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor7() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor7"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style0StackedColor8() As System.Drawing.Color
            Get
                Return CType(Me("Style0StackedColor8"), System.Drawing.Color)
            End Get
            Set
                Me("Style0StackedColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor1() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor1"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor2() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor2"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor3() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor3"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor4() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor4"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor5() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor5"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor6() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor6"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor7() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor7"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style1StackedColor8() As System.Drawing.Color
            Get
                Return CType(Me("Style1StackedColor8"), System.Drawing.Color)
            End Get
            Set
                Me("Style1StackedColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor1() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor1"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor2() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor2"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor3() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor3"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor4() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor4"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor5() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor5"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor6() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor6"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor7() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor7"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style2StackedColor8() As System.Drawing.Color
            Get
                Return CType(Me("Style2StackedColor8"), System.Drawing.Color)
            End Get
            Set
                Me("Style2StackedColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor1() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor1"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor2() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor2"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor3() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor3"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor4() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor4"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor5() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor5"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor6() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor6"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor7() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor7"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style3StackedColor8() As System.Drawing.Color
            Get
                Return CType(Me("Style3StackedColor8"), System.Drawing.Color)
            End Get
            Set
                Me("Style3StackedColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor1() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor1"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor2() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor2"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor3() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor3"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor4() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor4"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor5() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor5"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor6() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor6"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor7() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor7"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Style4StackedColor8() As System.Drawing.Color
            Get
                Return CType(Me("Style4StackedColor8"), System.Drawing.Color)
            End Get
            Set
                Me("Style4StackedColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor1() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor1"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor2() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor2"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor3() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor3"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor4() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor4"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor5() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor5"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor6() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor6"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor7() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor7"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property StyleActiveStackedColor8() As System.Drawing.Color
            Get
                Return CType(Me("StyleActiveStackedColor8"), System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveStackedColor8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0StackedPattern1() As Integer
            Get
                Return CType(Me("Style0StackedPattern1"), Integer)
            End Get
            Set
                Me("Style0StackedPattern1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0StackedPattern2() As Integer
            Get
                Return CType(Me("Style0StackedPattern2"), Integer)
            End Get
            Set
                Me("Style0StackedPattern2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0StackedPattern3() As Integer
            Get
                Return CType(Me("Style0StackedPattern3"), Integer)
            End Get
            Set
                Me("Style0StackedPattern3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0StackedPattern4() As Integer
            Get
                Return CType(Me("Style0StackedPattern4"), Integer)
            End Get
            Set
                Me("Style0StackedPattern4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Style0StackedPattern5() As Integer
            Get
                Return CType(Me("Style0StackedPattern5"), Integer)
            End Get
            Set
                Me("Style0StackedPattern5") = value
            End Set
        End Property

    End Class
End Namespace
