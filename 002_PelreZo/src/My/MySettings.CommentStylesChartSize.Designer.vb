Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ToolsOthersRowSizeCounter() As Integer
            Get
                Return CType(Me("ToolsOthersRowSizeCounter"),Integer)
            End Get
            Set
                Me("ToolsOthersRowSizeCounter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ToolsOthersViewFullscreen() As Boolean
            Get
                Return CType(Me("ToolsOthersViewFullscreen"),Boolean)
            End Get
            Set
                Me("ToolsOthersViewFullscreen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0CommentsNumberLineStyle() As Integer
            Get
                Return CType(Me("Style0CommentsNumberLineStyle"),Integer)
            End Get
            Set
                Me("Style0CommentsNumberLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0CommentsNumberFillPattern() As Integer
            Get
                Return CType(Me("Style0CommentsNumberFillPattern"),Integer)
            End Get
            Set
                Me("Style0CommentsNumberFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1CommentsNumberLineStyle() As Integer
            Get
                Return CType(Me("Style1CommentsNumberLineStyle"),Integer)
            End Get
            Set
                Me("Style1CommentsNumberLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1CommentsNumberFillPattern() As Integer
            Get
                Return CType(Me("Style1CommentsNumberFillPattern"),Integer)
            End Get
            Set
                Me("Style1CommentsNumberFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2CommentsNumberLineStyle() As Integer
            Get
                Return CType(Me("Style2CommentsNumberLineStyle"),Integer)
            End Get
            Set
                Me("Style2CommentsNumberLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2CommentsNumberFillPattern() As Integer
            Get
                Return CType(Me("Style2CommentsNumberFillPattern"),Integer)
            End Get
            Set
                Me("Style2CommentsNumberFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3CommentsNumberLineStyle() As Integer
            Get
                Return CType(Me("Style3CommentsNumberLineStyle"),Integer)
            End Get
            Set
                Me("Style3CommentsNumberLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3CommentsNumberFillPattern() As Integer
            Get
                Return CType(Me("Style3CommentsNumberFillPattern"),Integer)
            End Get
            Set
                Me("Style3CommentsNumberFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4CommentsNumberLineStyle() As Integer
            Get
                Return CType(Me("Style4CommentsNumberLineStyle"),Integer)
            End Get
            Set
                Me("Style4CommentsNumberLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4CommentsNumberFillPattern() As Integer
            Get
                Return CType(Me("Style4CommentsNumberFillPattern"),Integer)
            End Get
            Set
                Me("Style4CommentsNumberFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveCommentsNumberLineStyle() As Integer
            Get
                Return CType(Me("StyleActiveCommentsNumberLineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveCommentsNumberLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveCommentsNumberFillPattern() As Integer
            Get
                Return CType(Me("StyleActiveCommentsNumberFillPattern"),Integer)
            End Get
            Set
                Me("StyleActiveCommentsNumberFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0CommentsLineStyle() As Integer
            Get
                Return CType(Me("Style0CommentsLineStyle"),Integer)
            End Get
            Set
                Me("Style0CommentsLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style0CommentsFillPattern() As Integer
            Get
                Return CType(Me("Style0CommentsFillPattern"),Integer)
            End Get
            Set
                Me("Style0CommentsFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1CommentsLineStyle() As Integer
            Get
                Return CType(Me("Style1CommentsLineStyle"),Integer)
            End Get
            Set
                Me("Style1CommentsLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style1CommentsFillPattern() As Integer
            Get
                Return CType(Me("Style1CommentsFillPattern"),Integer)
            End Get
            Set
                Me("Style1CommentsFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2CommentsLineStyle() As Integer
            Get
                Return CType(Me("Style2CommentsLineStyle"),Integer)
            End Get
            Set
                Me("Style2CommentsLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style2CommentsFillPattern() As Integer
            Get
                Return CType(Me("Style2CommentsFillPattern"),Integer)
            End Get
            Set
                Me("Style2CommentsFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3CommentsLineStyle() As Integer
            Get
                Return CType(Me("Style3CommentsLineStyle"),Integer)
            End Get
            Set
                Me("Style3CommentsLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style3CommentsFillPattern() As Integer
            Get
                Return CType(Me("Style3CommentsFillPattern"),Integer)
            End Get
            Set
                Me("Style3CommentsFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4CommentsLineStyle() As Integer
            Get
                Return CType(Me("Style4CommentsLineStyle"),Integer)
            End Get
            Set
                Me("Style4CommentsLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style4CommentsFillPattern() As Integer
            Get
                Return CType(Me("Style4CommentsFillPattern"),Integer)
            End Get
            Set
                Me("Style4CommentsFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveCommentsLineStyle() As Integer
            Get
                Return CType(Me("StyleActiveCommentsLineStyle"),Integer)
            End Get
            Set
                Me("StyleActiveCommentsLineStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StyleActiveCommentsFillPattern() As Integer
            Get
                Return CType(Me("StyleActiveCommentsFillPattern"),Integer)
            End Get
            Set
                Me("StyleActiveCommentsFillPattern") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property Style0ChartHeightWidth() As Double
            Get
                Return CType(Me("Style0ChartHeightWidth"),Double)
            End Get
            Set
                Me("Style0ChartHeightWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property Style1ChartHeightWidth() As Double
            Get
                Return CType(Me("Style1ChartHeightWidth"),Double)
            End Get
            Set
                Me("Style1ChartHeightWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property Style2ChartHeightWidth() As Double
            Get
                Return CType(Me("Style2ChartHeightWidth"),Double)
            End Get
            Set
                Me("Style2ChartHeightWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property Style3ChartHeightWidth() As Double
            Get
                Return CType(Me("Style3ChartHeightWidth"),Double)
            End Get
            Set
                Me("Style3ChartHeightWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property Style4ChartHeightWidth() As Double
            Get
                Return CType(Me("Style4ChartHeightWidth"),Double)
            End Get
            Set
                Me("Style4ChartHeightWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property StyleActiveChartHeightWidth() As Double
            Get
                Return CType(Me("StyleActiveChartHeightWidth"),Double)
            End Get
            Set
                Me("StyleActiveChartHeightWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Style0ChartSize() As Double
            Get
                Return CType(Me("Style0ChartSize"),Double)
            End Get
            Set
                Me("Style0ChartSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Style1ChartSize() As Double
            Get
                Return CType(Me("Style1ChartSize"),Double)
            End Get
            Set
                Me("Style1ChartSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Style2ChartSize() As Double
            Get
                Return CType(Me("Style2ChartSize"),Double)
            End Get
            Set
                Me("Style2ChartSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Style3ChartSize() As Double
            Get
                Return CType(Me("Style3ChartSize"),Double)
            End Get
            Set
                Me("Style3ChartSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Style4ChartSize() As Double
            Get
                Return CType(Me("Style4ChartSize"),Double)
            End Get
            Set
                Me("Style4ChartSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property StyleActiveChartSize() As Double
            Get
                Return CType(Me("StyleActiveChartSize"),Double)
            End Get
            Set
                Me("StyleActiveChartSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolsOthersIfErrorEmpty() As Boolean
            Get
                Return CType(Me("ToolsOthersIfErrorEmpty"),Boolean)
            End Get
            Set
                Me("ToolsOthersIfErrorEmpty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ToolsOthersIfErrorZero() As Boolean
            Get
                Return CType(Me("ToolsOthersIfErrorZero"),Boolean)
            End Get
            Set
                Me("ToolsOthersIfErrorZero") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ToolsOthersIfErrorCustom() As Boolean
            Get
                Return CType(Me("ToolsOthersIfErrorCustom"),Boolean)
            End Get
            Set
                Me("ToolsOthersIfErrorCustom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Text")>  _
        Public Property ToolsOthersIfErrorCustomText() As String
            Get
                Return CType(Me("ToolsOthersIfErrorCustomText"),String)
            End Get
            Set
                Me("ToolsOthersIfErrorCustomText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesBorderStyleNew() As Integer
            Get
                Return CType(Me("ToolsNotesBorderStyleNew"),Integer)
            End Get
            Set
                Me("ToolsNotesBorderStyleNew") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesBorderStyle1() As Integer
            Get
                Return CType(Me("ToolsNotesBorderStyle1"),Integer)
            End Get
            Set
                Me("ToolsNotesBorderStyle1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesBorderStyle2() As Integer
            Get
                Return CType(Me("ToolsNotesBorderStyle2"),Integer)
            End Get
            Set
                Me("ToolsNotesBorderStyle2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesBorderStyle3() As Integer
            Get
                Return CType(Me("ToolsNotesBorderStyle3"),Integer)
            End Get
            Set
                Me("ToolsNotesBorderStyle3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property ToolsNotesBorderWeightNew() As Double
            Get
                Return CType(Me("ToolsNotesBorderWeightNew"),Double)
            End Get
            Set
                Me("ToolsNotesBorderWeightNew") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property ToolsNotesBorderWeight1() As Double
            Get
                Return CType(Me("ToolsNotesBorderWeight1"),Double)
            End Get
            Set
                Me("ToolsNotesBorderWeight1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property ToolsNotesBorderWeight2() As Double
            Get
                Return CType(Me("ToolsNotesBorderWeight2"),Double)
            End Get
            Set
                Me("ToolsNotesBorderWeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property ToolsNotesBorderWeight3() As Double
            Get
                Return CType(Me("ToolsNotesBorderWeight3"),Double)
            End Get
            Set
                Me("ToolsNotesBorderWeight3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesFillPatternNew() As Integer
            Get
                Return CType(Me("ToolsNotesFillPatternNew"),Integer)
            End Get
            Set
                Me("ToolsNotesFillPatternNew") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesFillPattern1() As Integer
            Get
                Return CType(Me("ToolsNotesFillPattern1"),Integer)
            End Get
            Set
                Me("ToolsNotesFillPattern1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesFillPattern2() As Integer
            Get
                Return CType(Me("ToolsNotesFillPattern2"),Integer)
            End Get
            Set
                Me("ToolsNotesFillPattern2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ToolsNotesFillPattern3() As Integer
            Get
                Return CType(Me("ToolsNotesFillPattern3"),Integer)
            End Get
            Set
                Me("ToolsNotesFillPattern3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut4() As String
            Get
                Return CType(Me("AdxShortcut4"),String)
            End Get
            Set
                Me("AdxShortcut4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut5() As String
            Get
                Return CType(Me("AdxShortcut5"),String)
            End Get
            Set
                Me("AdxShortcut5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut6() As String
            Get
                Return CType(Me("AdxShortcut6"),String)
            End Get
            Set
                Me("AdxShortcut6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut7() As String
            Get
                Return CType(Me("AdxShortcut7"),String)
            End Get
            Set
                Me("AdxShortcut7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut8() As String
            Get
                Return CType(Me("AdxShortcut8"),String)
            End Get
            Set
                Me("AdxShortcut8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut9() As String
            Get
                Return CType(Me("AdxShortcut9"),String)
            End Get
            Set
                Me("AdxShortcut9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut10() As String
            Get
                Return CType(Me("AdxShortcut10"),String)
            End Get
            Set
                Me("AdxShortcut10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut11() As String
            Get
                Return CType(Me("AdxShortcut11"),String)
            End Get
            Set
                Me("AdxShortcut11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut12() As String
            Get
                Return CType(Me("AdxShortcut12"),String)
            End Get
            Set
                Me("AdxShortcut12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut13() As String
            Get
                Return CType(Me("AdxShortcut13"),String)
            End Get
            Set
                Me("AdxShortcut13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut14() As String
            Get
                Return CType(Me("AdxShortcut14"),String)
            End Get
            Set
                Me("AdxShortcut14") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut15() As String
            Get
                Return CType(Me("AdxShortcut15"),String)
            End Get
            Set
                Me("AdxShortcut15") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut16() As String
            Get
                Return CType(Me("AdxShortcut16"),String)
            End Get
            Set
                Me("AdxShortcut16") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut17() As String
            Get
                Return CType(Me("AdxShortcut17"),String)
            End Get
            Set
                Me("AdxShortcut17") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut18() As String
            Get
                Return CType(Me("AdxShortcut18"),String)
            End Get
            Set
                Me("AdxShortcut18") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut19() As String
            Get
                Return CType(Me("AdxShortcut19"),String)
            End Get
            Set
                Me("AdxShortcut19") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut20() As String
            Get
                Return CType(Me("AdxShortcut20"),String)
            End Get
            Set
                Me("AdxShortcut20") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut21() As String
            Get
                Return CType(Me("AdxShortcut21"),String)
            End Get
            Set
                Me("AdxShortcut21") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut22() As String
            Get
                Return CType(Me("AdxShortcut22"),String)
            End Get
            Set
                Me("AdxShortcut22") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut23() As String
            Get
                Return CType(Me("AdxShortcut23"),String)
            End Get
            Set
                Me("AdxShortcut23") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AdxShortcut24() As String
            Get
                Return CType(Me("AdxShortcut24"),String)
            End Get
            Set
                Me("AdxShortcut24") = value
            End Set
        End Property
    End Class
End Namespace
