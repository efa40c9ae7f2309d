' Stand-in for LBSoft.IndustrialCtrls.Knobs.LBKnob: a round knob whose Value, between MinValue and MaxValue in steps
' of StepValue, follows the mouse around its dial (or the arrow keys); each change raises KnobChangeValue.
' Its colours are only stored.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Knobs

    Public Class LBKnobEventArgs
        Inherits EventArgs
    End Class

    Public Class LBKnob
        Inherits Control

        Public Enum KnobStyle
            Circular = 0
        End Enum

        ' The dial sweeps 270 degrees, from bottom left (MinValue) clockwise to bottom right (MaxValue).
        Private Const Sweep As Double = 270

        Private _value As Single

        Public Event KnobChangeValue(sender As Object, e As LBKnobEventArgs)

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        End Sub

        Public Property Value As Single
            Get
                Return _value
            End Get
            Set(value As Single)
                If value = _value Then Return
                _value = value
                Invalidate()
                RaiseEvent KnobChangeValue(Me, New LBKnobEventArgs())
            End Set
        End Property

        Public Property MinValue As Single
        Public Property MaxValue As Single = 100
        Public Property StepValue As Single = 1
        Public Property IndicatorColor As Color = Color.Black
        Public Property IndicatorOffset As Single
        Public Property KnobColor As Color = Color.LightGray
        Public Property Renderer As Object
        Public Property ScaleColor As Color
        Public Property Style As KnobStyle

        ' Rounds to a whole number of steps from MinValue and keeps the value on the dial.
        Private Sub SetFromUser(v As Double)
            If StepValue > 0 Then v = MinValue + Math.Round((v - MinValue) / StepValue) * StepValue
            Value = CSng(Math.Min(Math.Max(v, MinValue), MaxValue))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If e.Button = MouseButtons.Left Then SetFromPoint(e.Location)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then SetFromPoint(e.Location)
        End Sub

        Private Sub SetFromPoint(p As Point)
            ' Angle clockwise from the bottom-left end of the dial.
            Dim a = Math.Atan2(p.X - Width / 2, Height / 2 - p.Y) * 180 / Math.PI + Sweep / 2
            If a < 0 Then a += 360
            If a > Sweep Then a = If(a < (Sweep + 360) / 2, Sweep, 0)
            SetFromUser(MinValue + (MaxValue - MinValue) * a / Sweep)
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Return keyData = Keys.Up OrElse keyData = Keys.Down OrElse keyData = Keys.Left OrElse keyData = Keys.Right OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Right Then SetFromUser(_value + StepValue)
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Left Then SetFromUser(_value - StepValue)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim d = Math.Min(Width, Height) - 2
            If d <= 0 Then Return
            Dim c As New PointF(Width / 2.0F, Height / 2.0F)
            Using body As New SolidBrush(KnobColor)
                e.Graphics.FillEllipse(body, c.X - d / 2.0F, c.Y - d / 2.0F, d, d)
            End Using
            Dim part = If(MaxValue > MinValue, (Math.Min(Math.Max(_value, MinValue), MaxValue) - MinValue) / (MaxValue - MinValue), 0)
            Dim a = (part * Sweep - Sweep / 2) * Math.PI / 180
            Dim r = d / 2.0 - 4
            Using mark As New Pen(IndicatorColor, 3)
                e.Graphics.DrawLine(mark, c, New PointF(CSng(c.X + r * Math.Sin(a)), CSng(c.Y - r * Math.Cos(a))))
            End Using
        End Sub
    End Class

End Namespace
