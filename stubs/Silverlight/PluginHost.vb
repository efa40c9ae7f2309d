' Stand-in for the Silverlight browser plug-in: it starts an application inside a page at a given
' address, passes mouse input to its elements and follows the page's navigation.
Imports System.Windows
Imports System.Windows.Browser

Public NotInheritable Class PluginHost
    Private Shared _navigatedTo As Uri

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Where the page last navigated; Nothing until it does.
    ''' </summary>
    Public Shared ReadOnly Property NavigatedTo As Uri
        Get
            Return _navigatedTo
        End Get
    End Property

    ''' <summary>
    ''' Starts the application in the page at pageAddress and loads its root visual.
    ''' </summary>
    Public Shared Function Start(Of TApp As {Application, New})(ByVal pageAddress As Uri) As TApp
        HtmlPage.Document = New HtmlDocument(pageAddress)
        _navigatedTo = Nothing
        Dim app As New TApp()
        app.RaiseStartup()
        Dim root = TryCast(app.RootVisual, FrameworkElement)
        If root IsNot Nothing Then root.RaiseLoaded()
        Return app
    End Function

    Public Shared Sub MouseMove(ByVal element As UIElement)
        element.RaiseMouseMove()
    End Sub

    Public Shared Sub MouseLeave(ByVal element As UIElement)
        element.RaiseMouseLeave()
    End Sub

    Public Shared Sub MouseLeftButtonUp(ByVal element As UIElement)
        element.RaiseMouseLeftButtonUp()
    End Sub

    ''' <summary>
    ''' The browser leaves the page, which unloads the application.
    ''' </summary>
    Friend Shared Sub Navigated(ByVal uri As Uri)
        _navigatedTo = uri
        Application.Current.RaiseExit()
    End Sub
End Class
