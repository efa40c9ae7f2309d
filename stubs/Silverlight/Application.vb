' Stand-in for the Silverlight runtime's Application (System.Windows) and its host content
' (System.Windows.Interop): the application that the plug-in starts and that loads its XAML.
Imports System.Windows.Interop

Namespace Global.System.Windows

    Public Class Application
        Private Shared _current As Application
        Private ReadOnly _host As New SilverlightHost()

        Public Event Startup As EventHandler
        Public Event [Exit] As EventHandler

        Public Sub New()
            _current = Me
        End Sub

        Public Shared ReadOnly Property Current As Application
            Get
                Return _current
            End Get
        End Property

        Public ReadOnly Property Host As SilverlightHost
            Get
                Return _host
            End Get
        End Property

        Public Property RootVisual As UIElement

        ''' <summary>
        ''' Reads the XAML resource "/Assembly;component/Name.xaml" into the component and its names.
        ''' </summary>
        Public Shared Sub LoadComponent(ByVal component As Object, ByVal resourceLocator As Uri)
            Dim parts = resourceLocator.OriginalString.TrimStart("/"c).Split(New Char() {";"c}, 2)
            Dim resourceName = parts(1).Substring("component/".Length)
            Dim assembly = AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.GetName().Name = parts(0))
            Using stream = assembly.GetManifestResourceStream(resourceName)
                If stream Is Nothing Then
                    Throw New IO.IOException("No XAML resource " & resourceLocator.OriginalString)
                End If
                XamlLoader.Load(component, XElement.Load(stream))
            End Using
        End Sub

        Friend Sub RaiseStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseExit()
            RaiseEvent [Exit](Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace Global.System.Windows.Interop

    Public Class SilverlightHost
        Private ReadOnly _content As New Content()

        Public ReadOnly Property Content As Content
            Get
                Return _content
            End Get
        End Property
    End Class

    Public Class Content
        ''' <summary>
        ''' Here the value is only stored. No display change happens and no FullScreenChanged event
        ''' is raised, whereas Silverlight switches the plug-in to full screen and raises that
        ''' event.
        ''' </summary>
        Public Property IsFullScreen As Boolean
    End Class

End Namespace
