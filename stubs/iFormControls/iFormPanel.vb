' Stand-in for iFormControls.iFormPanel: a Panel that holds controls; its look (gradient, corners, image) is only stored.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class iFormPanel
    Inherits Panel

    Public ReadOnly Property Colors As New List(Of iFormAlphaColor)
    Public Property Border As Boolean
    Public Property BorderColor As Color
    Public Property ContentPadding As Padding
    Public Property CornerRadius As Integer
    Public Property Corners As Corner
    Public Property Rounded As Boolean
    Public Property Gradient As Boolean
    Public Property GradientMode As LinearGradientMode
    Public Property GradientOffset As Single
    Public Property GradientSize As Size
    Public Property GradientWrapMode As WrapMode
    Public Property Grayscale As Boolean
    Public Property Image As Image
    Public Property ImageAlpha As Integer
    Public Property ImagePadding As Padding
    Public Property ImagePosition As ImagePosition
    Public Property ImageSize As Size
End Class
