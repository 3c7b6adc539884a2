Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveColVarDataGapWidth() As Double
            Get
                Return CType(Me("TableActiveColVarDataGapWidth"),Double)
            End Get
            Set
                Me("TableActiveColVarDataGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveColVarVarGapWidth() As Double
            Get
                Return CType(Me("TableActiveColVarVarGapWidth"),Double)
            End Get
            Set
                Me("TableActiveColVarVarGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property TableActiveColVarAbsRelGapWidth() As Double
            Get
                Return CType(Me("TableActiveColVarAbsRelGapWidth"),Double)
            End Get
            Set
                Me("TableActiveColVarAbsRelGapWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property TableActiveColVarAbsNumericalWidth() As Double
            Get
                Return CType(Me("TableActiveColVarAbsNumericalWidth"),Double)
            End Get
            Set
                Me("TableActiveColVarAbsNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property TableActiveColVarRelNumericalWidth() As Double
            Get
                Return CType(Me("TableActiveColVarRelNumericalWidth"),Double)
            End Get
            Set
                Me("TableActiveColVarRelNumericalWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table0RowStandardHeight() As Double
            Get
                Return CType(Me("Table0RowStandardHeight"),Double)
            End Get
            Set
                Me("Table0RowStandardHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table0RowHeaderHeight() As Double
            Get
                Return CType(Me("Table0RowHeaderHeight"),Double)
            End Get
            Set
                Me("Table0RowHeaderHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table0RowHeaderGapHeight() As Double
            Get
                Return CType(Me("Table0RowHeaderGapHeight"),Double)
            End Get
            Set
                Me("Table0RowHeaderGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table0RowTotalHeight() As Double
            Get
                Return CType(Me("Table0RowTotalHeight"),Double)
            End Get
            Set
                Me("Table0RowTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table0RowTotalGapHeight() As Double
            Get
                Return CType(Me("Table0RowTotalGapHeight"),Double)
            End Get
            Set
                Me("Table0RowTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table0RowGrandTotalHeight() As Double
            Get
                Return CType(Me("Table0RowGrandTotalHeight"),Double)
            End Get
            Set
                Me("Table0RowGrandTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property Table0RowGrandTotalGapHeight() As Double
            Get
                Return CType(Me("Table0RowGrandTotalGapHeight"),Double)
            End Get
            Set
                Me("Table0RowGrandTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table1RowStandardHeight() As Double
            Get
                Return CType(Me("Table1RowStandardHeight"),Double)
            End Get
            Set
                Me("Table1RowStandardHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table1RowHeaderHeight() As Double
            Get
                Return CType(Me("Table1RowHeaderHeight"),Double)
            End Get
            Set
                Me("Table1RowHeaderHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table1RowHeaderGapHeight() As Double
            Get
                Return CType(Me("Table1RowHeaderGapHeight"),Double)
            End Get
            Set
                Me("Table1RowHeaderGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table1RowTotalHeight() As Double
            Get
                Return CType(Me("Table1RowTotalHeight"),Double)
            End Get
            Set
                Me("Table1RowTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table1RowTotalGapHeight() As Double
            Get
                Return CType(Me("Table1RowTotalGapHeight"),Double)
            End Get
            Set
                Me("Table1RowTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table1RowGrandTotalHeight() As Double
            Get
                Return CType(Me("Table1RowGrandTotalHeight"),Double)
            End Get
            Set
                Me("Table1RowGrandTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property Table1RowGrandTotalGapHeight() As Double
            Get
                Return CType(Me("Table1RowGrandTotalGapHeight"),Double)
            End Get
            Set
                Me("Table1RowGrandTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table2RowStandardHeight() As Double
            Get
                Return CType(Me("Table2RowStandardHeight"),Double)
            End Get
            Set
                Me("Table2RowStandardHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table2RowHeaderHeight() As Double
            Get
                Return CType(Me("Table2RowHeaderHeight"),Double)
            End Get
            Set
                Me("Table2RowHeaderHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table2RowHeaderGapHeight() As Double
            Get
                Return CType(Me("Table2RowHeaderGapHeight"),Double)
            End Get
            Set
                Me("Table2RowHeaderGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table2RowTotalHeight() As Double
            Get
                Return CType(Me("Table2RowTotalHeight"),Double)
            End Get
            Set
                Me("Table2RowTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table2RowTotalGapHeight() As Double
            Get
                Return CType(Me("Table2RowTotalGapHeight"),Double)
            End Get
            Set
                Me("Table2RowTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table2RowGrandTotalHeight() As Double
            Get
                Return CType(Me("Table2RowGrandTotalHeight"),Double)
            End Get
            Set
                Me("Table2RowGrandTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property Table2RowGrandTotalGapHeight() As Double
            Get
                Return CType(Me("Table2RowGrandTotalGapHeight"),Double)
            End Get
            Set
                Me("Table2RowGrandTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table3RowStandardHeight() As Double
            Get
                Return CType(Me("Table3RowStandardHeight"),Double)
            End Get
            Set
                Me("Table3RowStandardHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table3RowHeaderHeight() As Double
            Get
                Return CType(Me("Table3RowHeaderHeight"),Double)
            End Get
            Set
                Me("Table3RowHeaderHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table3RowHeaderGapHeight() As Double
            Get
                Return CType(Me("Table3RowHeaderGapHeight"),Double)
            End Get
            Set
                Me("Table3RowHeaderGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table3RowTotalHeight() As Double
            Get
                Return CType(Me("Table3RowTotalHeight"),Double)
            End Get
            Set
                Me("Table3RowTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table3RowTotalGapHeight() As Double
            Get
                Return CType(Me("Table3RowTotalGapHeight"),Double)
            End Get
            Set
                Me("Table3RowTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table3RowGrandTotalHeight() As Double
            Get
                Return CType(Me("Table3RowGrandTotalHeight"),Double)
            End Get
            Set
                Me("Table3RowGrandTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property Table3RowGrandTotalGapHeight() As Double
            Get
                Return CType(Me("Table3RowGrandTotalGapHeight"),Double)
            End Get
            Set
                Me("Table3RowGrandTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table4RowStandardHeight() As Double
            Get
                Return CType(Me("Table4RowStandardHeight"),Double)
            End Get
            Set
                Me("Table4RowStandardHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table4RowHeaderHeight() As Double
            Get
                Return CType(Me("Table4RowHeaderHeight"),Double)
            End Get
            Set
                Me("Table4RowHeaderHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table4RowHeaderGapHeight() As Double
            Get
                Return CType(Me("Table4RowHeaderGapHeight"),Double)
            End Get
            Set
                Me("Table4RowHeaderGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table4RowTotalHeight() As Double
            Get
                Return CType(Me("Table4RowTotalHeight"),Double)
            End Get
            Set
                Me("Table4RowTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property Table4RowTotalGapHeight() As Double
            Get
                Return CType(Me("Table4RowTotalGapHeight"),Double)
            End Get
            Set
                Me("Table4RowTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property Table4RowGrandTotalHeight() As Double
            Get
                Return CType(Me("Table4RowGrandTotalHeight"),Double)
            End Get
            Set
                Me("Table4RowGrandTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property Table4RowGrandTotalGapHeight() As Double
            Get
                Return CType(Me("Table4RowGrandTotalGapHeight"),Double)
            End Get
            Set
                Me("Table4RowGrandTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property TableActiveRowStandardHeight() As Double
            Get
                Return CType(Me("TableActiveRowStandardHeight"),Double)
            End Get
            Set
                Me("TableActiveRowStandardHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property TableActiveRowHeaderHeight() As Double
            Get
                Return CType(Me("TableActiveRowHeaderHeight"),Double)
            End Get
            Set
                Me("TableActiveRowHeaderHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property TableActiveRowHeaderGapHeight() As Double
            Get
                Return CType(Me("TableActiveRowHeaderGapHeight"),Double)
            End Get
            Set
                Me("TableActiveRowHeaderGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property TableActiveRowTotalHeight() As Double
            Get
                Return CType(Me("TableActiveRowTotalHeight"),Double)
            End Get
            Set
                Me("TableActiveRowTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3.75")>  _
        Public Property TableActiveRowTotalGapHeight() As Double
            Get
                Return CType(Me("TableActiveRowTotalGapHeight"),Double)
            End Get
            Set
                Me("TableActiveRowTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17.25")>  _
        Public Property TableActiveRowGrandTotalHeight() As Double
            Get
                Return CType(Me("TableActiveRowGrandTotalHeight"),Double)
            End Get
            Set
                Me("TableActiveRowGrandTotalHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property TableActiveRowGrandTotalGapHeight() As Double
            Get
                Return CType(Me("TableActiveRowGrandTotalGapHeight"),Double)
            End Get
            Set
                Me("TableActiveRowGrandTotalGapHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table0FontStyleHeaderCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table0FontStyleHeaderCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table0FontStyleHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table1FontStyleHeaderCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table1FontStyleHeaderCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table1FontStyleHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table2FontStyleHeaderCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table2FontStyleHeaderCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table2FontStyleHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table3FontStyleHeaderCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table3FontStyleHeaderCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table3FontStyleHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property Table4FontStyleHeaderCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("Table4FontStyleHeaderCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Table4FontStyleHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 10pt")>  _
        Public Property TableActiveFontStyleHeaderCategory() As Global.System.Drawing.Font
            Get
                Return CType(Me("TableActiveFontStyleHeaderCategory"),Global.System.Drawing.Font)
            End Get
            Set
                Me("TableActiveFontStyleHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table0FontColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Table0FontColorHeaderCategory")
                If b Is Nothing Then
                    Return Nothing
                Else
                    Return CType(b, Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table0FontColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table1FontColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Table1FontColorHeaderCategory")
                If b Is Nothing Then
                    Return Nothing
                Else
                    Return CType(b, Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table1FontColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table2FontColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Table2FontColorHeaderCategory")
                If b Is Nothing Then
                    Return Nothing
                Else
                    Return CType(b, Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table2FontColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table3FontColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Table3FontColorHeaderCategory")
                If b Is Nothing Then
                    Return Nothing
                Else
                    Return CType(b, Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table3FontColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Table4FontColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("Table4FontColorHeaderCategory")
                If b Is Nothing Then
                    Return Nothing
                Else
                    Return CType(b, Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Table4FontColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TableActiveFontColorHeaderCategory() As Global.System.Drawing.Color
            Get
                Dim b As Object = Me("TableActiveFontColorHeaderCategory")
                If b Is Nothing Then
                    Return Nothing
                Else
                    Return CType(b, Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("TableActiveFontColorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table0FontAlignmentHorHeaderCategory() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorHeaderCategory"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table1FontAlignmentHorHeaderCategory() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorHeaderCategory"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table2FontAlignmentHorHeaderCategory() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorHeaderCategory"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table3FontAlignmentHorHeaderCategory() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorHeaderCategory"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Table4FontAlignmentHorHeaderCategory() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorHeaderCategory"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TableActiveFontAlignmentHorHeaderCategory() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorHeaderCategory"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerHeaderCategory() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerHeaderCategory"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerHeaderCategory() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerHeaderCategory"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerHeaderCategory() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerHeaderCategory"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerHeaderCategory() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerHeaderCategory"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerHeaderCategory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerHeaderCategory() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerHeaderCategory"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerHeaderCategory") = value
            End Set
        End Property
    End Class
End Namespace
