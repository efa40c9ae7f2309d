' Stand-in for iFormControls.iFormGlassButton: a Button; its glow and inner border are only stored.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Public Class iFormGlassButton
    Inherits Button

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    Public Property GlowColor As Color
    Public Property InnerBorderColor As Color
    Public Property SolidBackground As Boolean
End Class
