' Stand-in for the Silverlight browser bridge (System.Windows.Browser): the hosting page's address
' and its window, whose navigation the plug-in host follows.
Namespace Global.System.Windows.Browser

    Public NotInheritable Class HtmlPage
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Window As New HtmlWindow()
        Public Shared Property Document As HtmlDocument
    End Class

    Public Class HtmlWindow
        Friend Sub New()
        End Sub

        Public Sub Navigate(ByVal navigateToUri As Uri)
            Silverlight.PluginHost.Navigated(navigateToUri)
        End Sub
    End Class

    Public Class HtmlDocument
        Private ReadOnly _documentUri As Uri

        Friend Sub New(ByVal documentUri As Uri)
            _documentUri = documentUri
        End Sub

        Public ReadOnly Property DocumentUri As Uri
            Get
                Return _documentUri
            End Get
        End Property
    End Class

End Namespace
