Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports Silverlight
Imports Xunit

' The host's Application.Current is shared, so these tests stay in one class (run one at a time).
Public Class PageTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts the app again at this page
    ''' address and the shared Application.Current is replaced.
    ''' </summary>
    Private ReadOnly _app As App = PluginHost.Start(Of App)(New Uri("http://house.test/site/start.html"))
    ''' <summary>
    ''' The named images and storyboards are looked up on this root element.
    ''' </summary>
    Private ReadOnly _page As FrameworkElement = DirectCast(_app.RootVisual, FrameworkElement)

    <Fact>
    Public Sub StartMakesPageTheRootVisualAndGoesFullScreen()
        Assert.IsType(Of Page)(_app.RootVisual)
        Assert.True(Application.Current.Host.Content.IsFullScreen)
    End Sub

    <Fact>
    Public Sub HoverBeginsEachImagesStoryboardAndLeavingStopsIt()
        ' Each image is paired with its own storyboard; hovering must make that storyboard Active
        ' and leaving must make it Stopped, checked for all three pairs.
        For Each pair In {({"image", "Storyboard1"}), ({"image1", "Storyboard2"}), ({"image2", "Storyboard3"})}
            Dim image = DirectCast(_page.FindName(pair(0)), Image)
            Dim storyboard = DirectCast(_page.FindName(pair(1)), Storyboard)
            PluginHost.MouseMove(image)
            Assert.Equal(ClockState.Active, storyboard.GetCurrentState())
            PluginHost.MouseLeave(image)
            Assert.Equal(ClockState.Stopped, storyboard.GetCurrentState())
        Next
    End Sub

    <Fact>
    Public Sub ClickOnImage2NavigatesToMapBesideTheHostingPage()
        PluginHost.MouseLeftButtonUp(DirectCast(_page.FindName("image2"), Image))
        ' Map.html resolves against the folder of the hosting page, so start.html under /site/
        ' leads to /site/Map.html.
        Assert.Equal(New Uri("http://house.test/site/Map.html"), PluginHost.NavigatedTo)
    End Sub
End Class
