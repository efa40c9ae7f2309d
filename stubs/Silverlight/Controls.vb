' Stand-in for the Silverlight runtime's controls (System.Windows.Controls): they hold their
' content and draw nothing.
Namespace Global.System.Windows.Controls

    Public Class UserControl
        Inherits FrameworkElement

        Public Property Content As UIElement
    End Class

    Public Class Grid
        Inherits FrameworkElement

        Public ReadOnly Property Children As New List(Of UIElement)
    End Class

    Public Class Image
        Inherits FrameworkElement
    End Class

End Namespace
