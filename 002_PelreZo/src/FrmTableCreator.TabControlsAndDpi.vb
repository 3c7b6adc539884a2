Partial Class FrmTableCreator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control below is declared WithEvents, so any method whose Handles clause names it is
    ''' attached when the field is assigned and detached when the field is reassigned or set to
    ''' Nothing. Replacing a control at run time therefore moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents LblSection4 As System.Windows.Forms.Label
    Friend WithEvents LblSection5 As System.Windows.Forms.Label
    Friend WithEvents LblSection6 As System.Windows.Forms.Label
    Friend WithEvents LblSection7 As System.Windows.Forms.Label
    Friend WithEvents LblSection8 As System.Windows.Forms.Label
    Friend WithEvents LblSection9 As System.Windows.Forms.Label
    Friend WithEvents LblSection10 As System.Windows.Forms.Label
    Friend WithEvents PanelSections As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabColumns As System.Windows.Forms.TabPage
    Friend WithEvents TabRows As System.Windows.Forms.TabPage
    Friend WithEvents TabVariance As System.Windows.Forms.TabPage
    Friend WithEvents TabFinalization As System.Windows.Forms.TabPage
    Friend WithEvents BtnDestAdd As System.Windows.Forms.Button
    Friend WithEvents BtnDestRemove As System.Windows.Forms.Button
    Friend WithEvents TxtDest As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PanelTab1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTab3 As System.Windows.Forms.Panel
    Friend WithEvents PanelTab2 As System.Windows.Forms.Panel
    Friend WithEvents PanelTab4 As System.Windows.Forms.Panel
    Friend WithEvents BtnPrevious1 As System.Windows.Forms.Button
    Friend WithEvents BtnNext1 As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious3 As System.Windows.Forms.Button
    Friend WithEvents BtnNext3 As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious2 As System.Windows.Forms.Button
    Friend WithEvents BtnNext2 As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious4 As System.Windows.Forms.Button
    Friend WithEvents BtnNext4 As System.Windows.Forms.Button
    Friend WithEvents CheckSampleNumerical As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSampleCategory As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSampleHeader As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSampleData As System.Windows.Forms.Panel
    Friend WithEvents CheckSampleData As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Lbl7 As System.Windows.Forms.Label
    Friend WithEvents PanelVarList As System.Windows.Forms.Panel
    Friend WithEvents LblListBox As System.Windows.Forms.Label
    Friend WithEvents Lbl12 As System.Windows.Forms.Label
    Friend WithEvents PanelCreate As System.Windows.Forms.Panel
    Friend WithEvents BtnCreate As System.Windows.Forms.Button
    Friend WithEvents CheckSampleHeaderVar As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSampleVar As System.Windows.Forms.Panel

    ''' <summary>
    ''' Returns 96 divided by the form's horizontal DPI. That is 1.0 at 96 DPI and drops as DPI
    ''' rises: 120 DPI gives 0.8, and 144 DPI gives about 0.667. Vertical DPI is never read.
    ''' </summary>
    Private Function DPI_check() As Single
        ' Starts at the 96 baseline so the variable has a defined value before the read. Once the
        ' read succeeds, the value is overwritten, and the factor is exactly 1.0 only when the
        ' display really runs at 96 DPI.
        Dim dpiX As Single = 96.0F
        ' CreateGraphics needs the form's window handle and creates it if it does not exist yet.
        Dim graphics As System.Drawing.Graphics = Me.CreateGraphics()
        ' The Graphics object wraps a native device context. Try/Finally releases it even if
        ' reading DpiX throws, and in that case the exception still leaves the function, so the
        ' default value is never returned.
        Try
            ' The horizontal value is copied out before disposal because the Graphics object
            ' cannot be used after Dispose.
            dpiX = graphics.DpiX
        Finally
            ' Disposing here rather than waiting for finalization frees the device context as soon
            ' as the value is read, which matters if this is called repeatedly during layout.
            graphics.Dispose()
        End Try
        ' DpiX is never zero for a real display, so this division gives a finite factor.
        Return 96.0F / dpiX
    End Function

End Class
