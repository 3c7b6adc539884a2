Partial Public Class FrmChtCreatorStackedWiz

    ''' <summary>
    ''' Creates and lays out the wizard's controls (its fields are declared in the designer files).
    ''' Placeholder until issue 11 writes it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Throw New NotImplementedException("issue 11")
    End Sub

End Class
