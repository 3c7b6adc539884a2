Partial Public Class FrmTableCreator

    ''' <summary>
    ''' Number of the settings panel shown now (1-4); the form title is built from it.
    ''' </summary>
    Private SelectedPanelID As Integer = 1

End Class
