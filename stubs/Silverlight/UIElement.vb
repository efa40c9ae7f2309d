' Stand-in for the Silverlight runtime's elements (System.Windows): UIElement takes the mouse input
' the plug-in passes it, FrameworkElement is loaded and finds the names of its XAML.
Imports System.Windows.Input

Namespace Global.System.Windows

    Public Class RoutedEventArgs
        Inherits EventArgs
    End Class

    Public Class UIElement
        Public Event MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Public Event MouseLeave(ByVal sender As Object, ByVal e As MouseEventArgs)
        Public Event MouseLeftButtonUp(ByVal sender As Object, ByVal e As MouseButtonEventArgs)

        Friend Sub RaiseMouseMove()
            RaiseEvent MouseMove(Me, New MouseEventArgs())
        End Sub

        Friend Sub RaiseMouseLeave()
            RaiseEvent MouseLeave(Me, New MouseEventArgs())
        End Sub

        Friend Sub RaiseMouseLeftButtonUp()
            RaiseEvent MouseLeftButtonUp(Me, New MouseButtonEventArgs())
        End Sub
    End Class

    Public Class FrameworkElement
        Inherits UIElement

        Friend NameScope As New Dictionary(Of String, Object)

        ''' <summary>
        ''' Here Loaded is raised only through RaiseLoaded, which the plug-in host calls for the
        ''' root visual alone. In Silverlight, each element raises it when it enters the live tree.
        ''' </summary>
        Public Event Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs)

        Public Function FindName(ByVal name As String) As Object
            Dim found As Object = Nothing
            NameScope.TryGetValue(name, found)
            Return found
        End Function

        Friend Sub RaiseLoaded()
            RaiseEvent Loaded(Me, New RoutedEventArgs())
        End Sub
    End Class

End Namespace

Namespace Global.System.Windows.Input

    Public Class MouseEventArgs
        Inherits RoutedEventArgs
    End Class

    Public Class MouseButtonEventArgs
        Inherits MouseEventArgs
    End Class

End Namespace
