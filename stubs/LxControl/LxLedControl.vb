' Stand-in for LxControl.LxLedControl, a seven-segment LED display: a Label that shows its Text in ForeColor.
' The segment and bevel settings are only stored.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Public Class LxLedControl
    Inherits Label
    Implements ISupportInitialize

    Public Sub New()
        TextAlign = ContentAlignment.MiddleRight
        Font = New Font(FontFamily.GenericMonospace, 14, FontStyle.Bold)
    End Sub

    Public Property BackColor_1 As Color
    Public Property BackColor_2 As Color
    Public Property BevelRate As Single
    Public Property BorderColor As Color
    Public Property FadedColor As Color
    Public Property HighlightOpaque As Byte
    Public Property SegmentIntervalRatio As Integer
    Public Property SegmentWidthRatio As Integer
    Public Property TotalCharCount As Integer

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
