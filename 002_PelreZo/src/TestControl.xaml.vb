' A WPF control that applies the Light theme with a Mica backdrop once built, and shows a message
' box on button click.
Imports Wpf.Ui.Appearance
Imports Wpf.Ui.Controls

Public Class TestControl

    Public Sub New()

        InitializeComponent()

        ApplicationThemeManager.Apply(
            ApplicationTheme.Light,
            WindowBackdropType.Mica,
            True
        )


    End Sub

    Private Sub Button_Click_1(sender As Object, e As Windows.RoutedEventArgs)
        MsgBox("YES!!!")
    End Sub

End Class
