Partial Public Class App
    Inherits System.Windows.Application

    Private _contentLoaded As Boolean

    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/solneTia;component/App.xaml", Global.System.UriKind.Relative))
    End Sub
End Class
