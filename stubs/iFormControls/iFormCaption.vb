' Stand-in for iFormControls.iFormCaption: a Label that shows CaptionText; its look (glass, gradient, text colours) is only stored.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class iFormCaption
    Inherits Label

    Public Enum iFormGlassStyle
        [Default] = 0
        Bottom = 1
        Glass1 = 2
        Inner = 3
        Rounded = 4
    End Enum

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    Public Property CaptionText As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Public ReadOnly Property Colors As New List(Of iFormAlphaColor)
    Public Property Border As Boolean
    Public Property BorderColor As Color
    Public Property ContentPadding As Padding
    Public Property CornerRadius As Integer
    Public Property Corners As Corner
    Public Property Rounded As Boolean
    Public Property GlassAlpha As Integer
    Public Property GlassEffect As Boolean
    Public Property GlassStyle As iFormGlassStyle
    Public Property Gradient As Boolean
    Public Property GradientMode As LinearGradientMode
    Public Property GradientOffset As Single
    Public Property GradientSize As Size
    Public Property GradientWrapMode As WrapMode
    Public Property Grayscale As Boolean
    Public Property ImageAlpha As Integer
    Public Property ImagePosition As CaptionImagePosition
    Public Property ImageSize As Size
    Public Property TextColor1 As Color
    Public Property TextColor2 As Color
    Public Property TextGradient As Boolean
    Public Property TextShadow As Boolean
End Class
