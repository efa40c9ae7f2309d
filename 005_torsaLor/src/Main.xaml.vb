''' <summary>
''' Calls HomeSettings.LoadControl once the window has finished loading.
''' </summary>
Class Main

    Private Sub Main_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        HomeSettings.LoadControl()
    End Sub

End Class
