Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property Table4FontColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorDataABSTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorDataABSTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorDataABSTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorDataABSTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorDataRELTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorDataRELTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorDataRELTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorDataRELTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorDataRELTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorDataRELTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorDataRELTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorDataRELTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorCategoryGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorCategoryGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorCategoryGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorData1GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData1GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData1GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorData2GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData2GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData2GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorData3GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData3GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData3GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorData4GrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorData4GrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorData4GrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorDataABSGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorDataABSGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorDataABSGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table0FontColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table0FontColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table0FontColorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table1FontColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table1FontColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table1FontColorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table2FontColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table2FontColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table2FontColorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table3FontColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table3FontColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table3FontColorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property Table4FontColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("Table4FontColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Table4FontColorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("Black")>  _
        Public Property TableActiveFontColorDataRELGrandTotal() As Global.System.Drawing.Color
            Get
                Return CType(Me("TableActiveFontColorDataRELGrandTotal"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TableActiveFontColorDataRELGrandTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("0")>  _
        Public Property Table0FontAlignmentHorCategoryTotal() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorCategoryTotal"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("0")>  _
        Public Property Table1FontAlignmentHorCategoryTotal() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorCategoryTotal"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("0")>  _
        Public Property Table2FontAlignmentHorCategoryTotal() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorCategoryTotal"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("0")>  _
        Public Property Table3FontAlignmentHorCategoryTotal() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorCategoryTotal"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("0")>  _
        Public Property Table4FontAlignmentHorCategoryTotal() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorCategoryTotal"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("0")>  _
        Public Property TableActiveFontAlignmentHorCategoryTotal() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorCategoryTotal"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorCategoryTotal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("2")>  _
        Public Property Table0FontAlignmentHorData1Total() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorData1Total"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("2")>  _
        Public Property Table1FontAlignmentHorData1Total() As Integer
            Get
                Return CType(Me("Table1FontAlignmentHorData1Total"),Integer)
            End Get
            Set
                Me("Table1FontAlignmentHorData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("2")>  _
        Public Property Table2FontAlignmentHorData1Total() As Integer
            Get
                Return CType(Me("Table2FontAlignmentHorData1Total"),Integer)
            End Get
            Set
                Me("Table2FontAlignmentHorData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("2")>  _
        Public Property Table3FontAlignmentHorData1Total() As Integer
            Get
                Return CType(Me("Table3FontAlignmentHorData1Total"),Integer)
            End Get
            Set
                Me("Table3FontAlignmentHorData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("2")>  _
        Public Property Table4FontAlignmentHorData1Total() As Integer
            Get
                Return CType(Me("Table4FontAlignmentHorData1Total"),Integer)
            End Get
            Set
                Me("Table4FontAlignmentHorData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("2")>  _
        Public Property TableActiveFontAlignmentHorData1Total() As Integer
            Get
                Return CType(Me("TableActiveFontAlignmentHorData1Total"),Integer)
            End Get
            Set
                Me("TableActiveFontAlignmentHorData1Total") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValue("2")>  _
        Public Property Table0FontAlignmentHorData2Total() As Integer
            Get
                Return CType(Me("Table0FontAlignmentHorData2Total"),Integer)
            End Get
            Set
                Me("Table0FontAlignmentHorData2Total") = value
            End Set
        End Property
        
    End Class
End Namespace
