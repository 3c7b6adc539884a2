' Declares the controls of a Windows Forms dialog and builds none of them, so each field holds
' Nothing until it is assigned a control. The fields include numeric up-downs for scenario columns
' and section rows, check boxes, radio buttons, list boxes, panels and labels. Each is declared
' WithEvents, so any method with a Handles clause on one of them receives its events. Because they
' are Friend, other code in the same assembly can read their values.
Imports QlmLicenseLib
Imports QlmControls
Imports System.Threading.Thread
Imports Screen = System.Windows.Forms.Screen
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Interop
Imports System.Windows.Threading
Imports ObroVik.XL
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class FrmTableCreator
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    Friend WithEvents PictureBox12 As PictureBox
    ''' <summary>
    ''' This is the first of four scenario column counters, numbered 1 to 4; the other three are
    ''' declared at UpDownColsScenario2 to UpDownColsScenario4.
    ''' </summary>
    Friend WithEvents UpDownColsScenario1 As NumericUpDown
    Friend WithEvents LblSection1 As Label
    ''' <summary>
    ''' This is the first of ten section row counters, numbered 1 to 10; sections 2 to 10 follow
    ''' after CheckCategoryColGap. Code that loops over sections by number has to reach all ten
    ''' fields.
    ''' </summary>
    Friend WithEvents UpDownRowsSection1 As NumericUpDown
    Friend WithEvents CheckSectionTotals As CheckBox
    Friend WithEvents RadioCategoryLabelsMiddle As RadioButton
    Friend WithEvents RadioCategoryLabelsLeft As RadioButton
    Friend WithEvents CheckCategoryLabels As CheckBox
    Friend WithEvents CheckColsGap As CheckBox
    Friend WithEvents CheckGrandTotalGap As CheckBox
    Friend WithEvents CheckAddVarianceAbsolute As CheckBox
    Friend WithEvents CheckAddVarianceRelative As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents UpDownColsScenario2 As NumericUpDown
    Friend WithEvents UpDownColsScenario3 As NumericUpDown
    Friend WithEvents UpDownColsScenario4 As NumericUpDown
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    ''' <summary>
    ''' These are two pairs of radio buttons, one pair for absolute variance and one for relative
    ''' variance, each offering a numerical or a placeholder choice.
    ''' </summary>
    Friend WithEvents RadioVarianceAbsoluteNumerical As RadioButton
    Friend WithEvents RadioVarianceAbsolutePlaceholder As RadioButton
    Friend WithEvents RadioVarianceRelativePlaceholder As RadioButton
    Friend WithEvents RadioVarianceRelativeNumerical As RadioButton
    Friend WithEvents LBoxScenarios As ListBox
    Friend WithEvents CheckCategoryColGap As CheckBox
    Friend WithEvents CheckVarianceGapOuter As CheckBox
    Friend WithEvents UpDownRowsSection2 As NumericUpDown
    Friend WithEvents UpDownRowsSection3 As NumericUpDown
    Friend WithEvents UpDownRowsSection4 As NumericUpDown
    Friend WithEvents UpDownRowsSection5 As NumericUpDown
    Friend WithEvents UpDownRowsSection6 As NumericUpDown
    Friend WithEvents UpDownRowsSection7 As NumericUpDown
    Friend WithEvents UpDownRowsSection8 As NumericUpDown
    Friend WithEvents UpDownRowsSection9 As NumericUpDown
    Friend WithEvents UpDownRowsSection10 As NumericUpDown
    Friend WithEvents CheckSectionGap As CheckBox
    Friend WithEvents CheckGrandTotal As CheckBox
    Friend WithEvents CheckVarianceGapInner As CheckBox
    Friend WithEvents CheckSecondDataSet As CheckBox
    ''' <summary>
    ''' This is a CheckedListBox, so it holds a checked state for each item as well as the
    ''' selection.
    ''' </summary>
    Friend WithEvents CheckedListBoxVariances As CheckedListBox
    Friend WithEvents CheckVarianceGapData As CheckBox
    Friend WithEvents CheckSecondDataSetGap As CheckBox
    Friend WithEvents CheckHeadersGap As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    ''' <summary>
    ''' These are panels that group related controls.
    ''' </summary>
    Friend WithEvents PanelABSsmall As Panel
    Friend WithEvents PanelRELsmall As Panel
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents PanelABS As Panel
    Friend WithEvents PanelREL As Panel
    Friend WithEvents PanelVarGaps As Panel
    Friend WithEvents PanelSecondDataset As Panel
    Friend WithEvents PanelGrandTotal As Panel
    Friend WithEvents PanelCategoryLabels As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Lbl1 As Label
    Friend WithEvents Lbl8 As Label
    Friend WithEvents LblSection2 As Label
    Friend WithEvents LblSection3 As Label

#End Region

End Class
