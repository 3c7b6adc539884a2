Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property Style4VarLineColorNeutral() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4VarLineColorNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4VarLineColorNeutral") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property StyleActiveVarLineColorNeutral() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveVarLineColorNeutral"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveVarLineColorNeutral") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style0FontCommentsNumberColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0FontCommentsNumberColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0FontCommentsNumberColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style1FontCommentsNumberColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1FontCommentsNumberColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1FontCommentsNumberColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style2FontCommentsNumberColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2FontCommentsNumberColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2FontCommentsNumberColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style3FontCommentsNumberColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3FontCommentsNumberColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3FontCommentsNumberColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style4FontCommentsNumberColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4FontCommentsNumberColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4FontCommentsNumberColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property StyleActiveFontCommentsNumberColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveFontCommentsNumberColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveFontCommentsNumberColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style0CommentsNumberLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0CommentsNumberLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0CommentsNumberLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style0CommentsNumberLineWeight() As Double
            Get
                Return CType(Me("Style0CommentsNumberLineWeight"),Double)
            End Get
            Set
                Me("Style0CommentsNumberLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style0CommentsNumberFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0CommentsNumberFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0CommentsNumberFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style1CommentsNumberLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1CommentsNumberLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1CommentsNumberLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style1CommentsNumberLineWeight() As Double
            Get
                Return CType(Me("Style1CommentsNumberLineWeight"),Double)
            End Get
            Set
                Me("Style1CommentsNumberLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style1CommentsNumberFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1CommentsNumberFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1CommentsNumberFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style2CommentsNumberLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2CommentsNumberLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2CommentsNumberLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style2CommentsNumberLineWeight() As Double
            Get
                Return CType(Me("Style2CommentsNumberLineWeight"),Double)
            End Get
            Set
                Me("Style2CommentsNumberLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style2CommentsNumberFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2CommentsNumberFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2CommentsNumberFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style3CommentsNumberLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3CommentsNumberLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3CommentsNumberLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style3CommentsNumberLineWeight() As Double
            Get
                Return CType(Me("Style3CommentsNumberLineWeight"),Double)
            End Get
            Set
                Me("Style3CommentsNumberLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style3CommentsNumberFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3CommentsNumberFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3CommentsNumberFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property Style4CommentsNumberLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4CommentsNumberLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4CommentsNumberLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property Style4CommentsNumberLineWeight() As Double
            Get
                Return CType(Me("Style4CommentsNumberLineWeight"),Double)
            End Get
            Set
                Me("Style4CommentsNumberLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style4CommentsNumberFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4CommentsNumberFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4CommentsNumberFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 100, 255")>  _
        Public Property StyleActiveCommentsNumberLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveCommentsNumberLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveCommentsNumberLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
        Public Property StyleActiveCommentsNumberLineWeight() As Double
            Get
                Return CType(Me("StyleActiveCommentsNumberLineWeight"),Double)
            End Get
            Set
                Me("StyleActiveCommentsNumberLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property StyleActiveCommentsNumberFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveCommentsNumberFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveCommentsNumberFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style0CommentsLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0CommentsLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0CommentsLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style0CommentsLineWeight() As Double
            Get
                Return CType(Me("Style0CommentsLineWeight"),Double)
            End Get
            Set
                Me("Style0CommentsLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style0CommentsFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style0CommentsFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style0CommentsFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style1CommentsLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1CommentsLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1CommentsLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style1CommentsLineWeight() As Double
            Get
                Return CType(Me("Style1CommentsLineWeight"),Double)
            End Get
            Set
                Me("Style1CommentsLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style1CommentsFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style1CommentsFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style1CommentsFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style2CommentsLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2CommentsLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2CommentsLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style2CommentsLineWeight() As Double
            Get
                Return CType(Me("Style2CommentsLineWeight"),Double)
            End Get
            Set
                Me("Style2CommentsLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style2CommentsFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style2CommentsFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style2CommentsFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style3CommentsLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3CommentsLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3CommentsLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style3CommentsLineWeight() As Double
            Get
                Return CType(Me("Style3CommentsLineWeight"),Double)
            End Get
            Set
                Me("Style3CommentsLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style3CommentsFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style3CommentsFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style3CommentsFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Style4CommentsLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4CommentsLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4CommentsLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property Style4CommentsLineWeight() As Double
            Get
                Return CType(Me("Style4CommentsLineWeight"),Double)
            End Get
            Set
                Me("Style4CommentsLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Style4CommentsFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Style4CommentsFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Style4CommentsFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property StyleActiveCommentsLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveCommentsLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveCommentsLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property StyleActiveCommentsLineWeight() As Double
            Get
                Return CType(Me("StyleActiveCommentsLineWeight"),Double)
            End Get
            Set
                Me("StyleActiveCommentsLineWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property StyleActiveCommentsFillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("StyleActiveCommentsFillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("StyleActiveCommentsFillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Style0CommentsRounded() As Boolean
            Get
                Return CType(Me("Style0CommentsRounded"),Boolean)
            End Get
            Set
                Me("Style0CommentsRounded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Style1CommentsRounded() As Boolean
            Get
                Return CType(Me("Style1CommentsRounded"),Boolean)
            End Get
            Set
                Me("Style1CommentsRounded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Style2CommentsRounded() As Boolean
            Get
                Return CType(Me("Style2CommentsRounded"),Boolean)
            End Get
            Set
                Me("Style2CommentsRounded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Style3CommentsRounded() As Boolean
            Get
                Return CType(Me("Style3CommentsRounded"),Boolean)
            End Get
            Set
                Me("Style3CommentsRounded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Style4CommentsRounded() As Boolean
            Get
                Return CType(Me("Style4CommentsRounded"),Boolean)
            End Get
            Set
                Me("Style4CommentsRounded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property StyleActiveCommentsRounded() As Boolean
            Get
                Return CType(Me("StyleActiveCommentsRounded"),Boolean)
            End Get
            Set
                Me("StyleActiveCommentsRounded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style0CommentsNCountNumber() As Double
            Get
                Return CType(Me("Style0CommentsNCountNumber"),Double)
            End Get
            Set
                Me("Style0CommentsNCountNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style1CommentsNCountNumber() As Double
            Get
                Return CType(Me("Style1CommentsNCountNumber"),Double)
            End Get
            Set
                Me("Style1CommentsNCountNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style2CommentsNCountNumber() As Double
            Get
                Return CType(Me("Style2CommentsNCountNumber"),Double)
            End Get
            Set
                Me("Style2CommentsNCountNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style3CommentsNCountNumber() As Double
            Get
                Return CType(Me("Style3CommentsNCountNumber"),Double)
            End Get
            Set
                Me("Style3CommentsNCountNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Style4CommentsNCountNumber() As Double
            Get
                Return CType(Me("Style4CommentsNCountNumber"),Double)
            End Get
            Set
                Me("Style4CommentsNCountNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property StyleActiveCommentsNCountNumber() As Double
            Get
                Return CType(Me("StyleActiveCommentsNCountNumber"),Double)
            End Get
            Set
                Me("StyleActiveCommentsNCountNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style0CommentsNCountComment() As Double
            Get
                Return CType(Me("Style0CommentsNCountComment"),Double)
            End Get
            Set
                Me("Style0CommentsNCountComment") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style1CommentsNCountComment() As Double
            Get
                Return CType(Me("Style1CommentsNCountComment"),Double)
            End Get
            Set
                Me("Style1CommentsNCountComment") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style2CommentsNCountComment() As Double
            Get
                Return CType(Me("Style2CommentsNCountComment"),Double)
            End Get
            Set
                Me("Style2CommentsNCountComment") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style3CommentsNCountComment() As Double
            Get
                Return CType(Me("Style3CommentsNCountComment"),Double)
            End Get
            Set
                Me("Style3CommentsNCountComment") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Style4CommentsNCountComment() As Double
            Get
                Return CType(Me("Style4CommentsNCountComment"),Double)
            End Get
            Set
                Me("Style4CommentsNCountComment") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StyleActiveCommentsNCountComment() As Double
            Get
                Return CType(Me("StyleActiveCommentsNCountComment"),Double)
            End Get
            Set
                Me("StyleActiveCommentsNCountComment") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property Style0CommentsNumberSize() As Double
            Get
                Return CType(Me("Style0CommentsNumberSize"),Double)
            End Get
            Set
                Me("Style0CommentsNumberSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property Style1CommentsNumberSize() As Double
            Get
                Return CType(Me("Style1CommentsNumberSize"),Double)
            End Get
            Set
                Me("Style1CommentsNumberSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property Style2CommentsNumberSize() As Double
            Get
                Return CType(Me("Style2CommentsNumberSize"),Double)
            End Get
            Set
                Me("Style2CommentsNumberSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property Style3CommentsNumberSize() As Double
            Get
                Return CType(Me("Style3CommentsNumberSize"),Double)
            End Get
            Set
                Me("Style3CommentsNumberSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property Style4CommentsNumberSize() As Double
            Get
                Return CType(Me("Style4CommentsNumberSize"),Double)
            End Get
            Set
                Me("Style4CommentsNumberSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property StyleActiveCommentsNumberSize() As Double
            Get
                Return CType(Me("StyleActiveCommentsNumberSize"),Double)
            End Get
            Set
                Me("StyleActiveCommentsNumberSize") = value
            End Set
        End Property
    End Class
End Namespace
