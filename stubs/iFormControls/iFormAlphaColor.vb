' Stand-in for iFormControls.iFormAlphaColor: one colour with its alpha, as the panels and captions list them.
Imports System.Drawing
Imports System.Windows.Forms

Public Class iFormAlphaColor
    Public Property Alpha As Integer = 255
    Public Property Color As Color = Color.Empty
    Public Property Parent As Control
End Class
