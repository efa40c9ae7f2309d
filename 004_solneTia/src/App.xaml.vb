' Sets up the Silverlight application and, once it starts, shows a new Page as its root visual.
Imports System.Windows

Partial Public Class App
    Inherits Application

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OnStartup(ByVal o As Object, ByVal e As EventArgs) Handles Me.Startup
        Me.RootVisual = New Page()
    End Sub

    Private Sub OnExit(ByVal o As Object, ByVal e As EventArgs) Handles Me.Exit
    End Sub

End Class
