''' <summary>
''' Opens examinations.pdf from the application's startup folder in its default viewer when help1
''' loads.
''' </summary>
Public Class Help

    Private Sub help1_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles help1.Loaded
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + "\examinations.pdf")
    End Sub


End Class
