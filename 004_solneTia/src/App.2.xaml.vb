Imports System.Windows

Public Partial Class App
    Inherits Application

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OnStartup(ByVal o As Object, ByVal e As EventArgs) Handles Me.Startup
        ' RootVisual can be set only once, so Page stays the whole interface.
        Me.RootVisual = New Page()
    End Sub

    Private Sub OnExit(ByVal o As Object, ByVal e As EventArgs) Handles Me.Exit

    End Sub
End Class
