' Does the Silverlight host's part for solneTia: starts the app in the page at the address given on
' the command line, passes a move, a leave and a click to its images and prints what the page did.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports Silverlight

Module Program

    Sub Main(ByVal args As String())
        Dim pageAddress As New Uri(args(0))
        Dim app = PluginHost.Start(Of solneTia.App)(pageAddress)
        Dim page = DirectCast(app.RootVisual, FrameworkElement)
        Console.WriteLine("started at {0}: root visual {1}, full screen {2}",
                          pageAddress, page.GetType().Name, app.Host.Content.IsFullScreen)

        Dim image = DirectCast(page.FindName("image"), Image)
        Dim image2 = DirectCast(page.FindName("image2"), Image)
        Dim storyboard1 = DirectCast(page.FindName("Storyboard1"), Storyboard)

        PluginHost.MouseMove(image)
        Console.WriteLine("move over image: Storyboard1 {0}", storyboard1.GetCurrentState())
        PluginHost.MouseLeave(image)
        Console.WriteLine("leave image: Storyboard1 {0}", storyboard1.GetCurrentState())
        PluginHost.MouseLeftButtonUp(image2)
        Console.WriteLine("click image2: navigates to {0}", PluginHost.NavigatedTo)
    End Sub

End Module
