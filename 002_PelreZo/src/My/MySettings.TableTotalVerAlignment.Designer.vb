Option Strict On
Option Explicit On

Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table1FontAlignmentHorDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table2FontAlignmentHorDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table3FontAlignmentHorDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Table4FontAlignmentHorDataRELGrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TableActiveFontAlignmentHorDataRELGrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorDataRELGrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerCategoryTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerCategoryTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerCategoryTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerCategoryTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerCategoryTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerCategoryTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerCategoryTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerCategoryTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerCategoryTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerCategoryTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerCategoryTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerCategoryTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData1Total() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData1Total"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData1Total() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData1Total"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData1Total() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData1Total"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData1Total() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData1Total"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData1Total() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData1Total"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData1Total() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData1Total"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData2Total() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData2Total"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData2Total() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData2Total"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData2Total() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData2Total"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData2Total() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData2Total"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData2Total() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData2Total"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData2Total() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData2Total"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData2Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData3Total() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData3Total"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData3Total() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData3Total"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData3Total() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData3Total"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData3Total() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData3Total"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData3Total() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData3Total"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData3Total() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData3Total"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData3Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData4Total() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData4Total"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData4Total() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData4Total"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData4Total() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData4Total"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData4Total() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData4Total"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData4Total() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData4Total"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData4Total() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData4Total"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData4Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerDataABSTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerDataABSTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerDataABSTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerDataABSTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerDataABSTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerDataABSTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerDataABSTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerDataABSTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerDataABSTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerDataABSTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerDataABSTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerDataABSTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerDataRELTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerDataRELTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerDataRELTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerDataRELTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerDataRELTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerDataRELTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerDataRELTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerDataRELTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerDataRELTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerDataRELTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerDataRELTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerDataRELTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerCategoryGrandTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerCategoryGrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerCategoryGrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerCategoryGrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerCategoryGrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerCategoryGrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerCategoryGrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerCategoryGrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData1GrandTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData1GrandTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData1GrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData1GrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData1GrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData1GrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData1GrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData1GrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData1GrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData1GrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData1GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData1GrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData2GrandTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData2GrandTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table1FontAlignmentVerData2GrandTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentVerData2GrandTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentVerData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table2FontAlignmentVerData2GrandTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentVerData2GrandTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentVerData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table3FontAlignmentVerData2GrandTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentVerData2GrandTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentVerData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table4FontAlignmentVerData2GrandTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentVerData2GrandTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentVerData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TableActiveFontAlignmentVerData2GrandTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentVerData2GrandTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentVerData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Table0FontAlignmentVerData3GrandTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentVerData3GrandTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentVerData3GrandTotal") = value
            End Set
        End Property
        
    End Class
    
End Namespace
