Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Input
Imports System.Windows.Media.Animation
Imports System.Windows.Browser

Public Partial Class Page
    Inherits UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each image drives its own storyboard: image, image1 and image2 use Storyboard1, 2 and 3.
    ''' </summary>
    Private Sub image_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image.MouseLeave
        ' Stop returns the animated values to their starting state.
        Me.Storyboard1.Stop()
    End Sub

    ''' <summary>
    ''' Fires on every mouse move over the image, so Begin runs repeatedly.
    ''' </summary>
    Private Sub image_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image.MouseMove
        Me.Storyboard1.Begin()
    End Sub

    Private Sub image1_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image1.MouseLeave
        Me.Storyboard2.Stop()
    End Sub

    Private Sub image1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image1.MouseMove
        Me.Storyboard2.Begin()
    End Sub

    Private Sub image2_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image2.MouseLeave
        Me.Storyboard3.Stop()
    End Sub

    Private Sub image2_MouseLeftButtonUp(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles image2.MouseLeftButtonUp
        ' Map.html resolves against the hosting page's address, so a host at /site/start.html
        ' leads to /site/Map.html.
        HtmlPage.Window.Navigate(New Uri(HtmlPage.Document.DocumentUri, "Map.html"))
    End Sub

    Private Sub image2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image2.MouseMove
        Me.Storyboard3.Begin()
    End Sub

    Private Sub Page_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Application.Current.Host.Content.IsFullScreen = True
    End Sub
End Class
