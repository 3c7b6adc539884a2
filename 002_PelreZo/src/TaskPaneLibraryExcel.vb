' Builds the task pane by calling InitializeComponent when each instance is constructed.
Partial Friend Class TaskPaneLibraryExcel

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
