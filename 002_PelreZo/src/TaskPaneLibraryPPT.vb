' Constructs the task pane object, setting it up entirely through InitializeComponent.
Partial Friend Class TaskPaneLibraryPPT

    ''' <summary>
    ''' InitializeComponent runs before anything else touches the pane's members.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
