' Stand-in for LBSoft.IndustrialCtrls.Meters.LBAnalogMeter: a control that draws a half-circle scale from MinValue to
' MaxValue with a needle at Value and the value written under it. Its colours and glass look are only stored.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Meters

    Public Class LBAnalogMeter
        Inherits Control

        Public Enum AnalogMeterStyle
            Circular = 0
        End Enum

        Private _value As Double
        Private _minValue As Double
        Private _maxValue As Double = 100

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(value As Double)
                _value = value
                Invalidate()
            End Set
        End Property

        Public Property MinValue As Double
            Get
                Return _minValue
            End Get
            Set(value As Double)
                _minValue = value
                Invalidate()
            End Set
        End Property

        Public Property MaxValue As Double
            Get
                Return _maxValue
            End Get
            Set(value As Double)
                _maxValue = value
                Invalidate()
            End Set
        End Property

        Public Property BodyColor As Color
        Public Property MeterStyle As AnalogMeterStyle
        Public Property NeedleColor As Color = Color.Black
        Public Property Renderer As Object
        Public Property ScaleColor As Color
        Public Property ScaleDivisions As Integer
        Public Property ScaleSubDivisions As Integer
        Public Property ViewGlass As Boolean

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r = Math.Min(Width \ 2, Height) - 8
            If r <= 0 Then Return
            Dim c As New Point(Width \ 2, r + 4)
            Dim part = If(_maxValue > _minValue, (Math.Min(Math.Max(_value, _minValue), _maxValue) - _minValue) / (_maxValue - _minValue), 0)
            Dim angle = Math.PI * (1 - part)
            e.Graphics.DrawArc(Pens.Gray, c.X - r, c.Y - r, 2 * r, 2 * r, 180, 180)
            Using needle As New Pen(NeedleColor, 2)
                e.Graphics.DrawLine(needle, c, New PointF(CSng(c.X + r * Math.Cos(angle)), CSng(c.Y - r * Math.Sin(angle))))
            End Using
            TextRenderer.DrawText(e.Graphics, _value.ToString("0.##"), Font, New Point(c.X - r, c.Y + 2), ForeColor)
        End Sub
    End Class

End Namespace
