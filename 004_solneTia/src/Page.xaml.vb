' Animates three images and links one to a map page. Moving the mouse over an image starts its
' storyboard, and leaving the image stops it. Releasing the left button over the third image sends
' the browser to Map.html. Loading the control requests full screen.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation

Partial Public Class Page
    Inherits UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub image_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image.MouseLeave
        Me.Storyboard1.Stop()
    End Sub


    ''' <summary>
    ''' Begin is called on every mouse move, not only on entry, so the storyboard is started again
    ''' each time the pointer moves.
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
        ' The relative name resolves against the hosting document's address, so a document at
        ' /site/index.html leads to /site/Map.html.
        Dim url As New System.Uri(System.Windows.Browser.HtmlPage.Document.DocumentUri, "Map.html")
        System.Windows.Browser.HtmlPage.Window.Navigate(url)
    End Sub

    Private Sub image2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles image2.MouseMove
        Me.Storyboard3.Begin()
    End Sub

    Private Sub Page_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Full screen is requested as soon as the control finishes loading, before any mouse
        ' handler has run.
        Application.Current.Host.Content.IsFullScreen = True
    End Sub

End Class
