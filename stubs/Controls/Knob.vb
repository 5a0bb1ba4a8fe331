' Stand-in for the AuSharp library's Knob control: a round dial drawn between Minimum and
' Maximum at Value, with its caption (Text) under it.
Namespace AuSharp

    Public Enum KnobStyle
        [Single]
    End Enum

    Public Enum TextKnobRelation
        Knobcentric
    End Enum

    Public Class Knob
        Inherits Control

        Private _value As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Minimum As Integer = 0
        Public Property Maximum As Integer = 100
        Public Property KnobRadius As Integer = 16
        Public Property KnobColor As Color = Color.WhiteSmoke
        Public Property MarkerColor As Color = Color.Black
        Public Property TickColor As Color = Color.Gray
        Public Property KnobBorderStyle As KnobStyle
        Public Property TextKnobRelation As TextKnobRelation

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = Math.Min(Math.Max(value, Minimum), Maximum)
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim center As New Point(Width \ 2, KnobRadius + 4)
            Dim dial As New Rectangle(center.X - KnobRadius, center.Y - KnobRadius, 2 * KnobRadius, 2 * KnobRadius)
            ' The marker sweeps 270 degrees, from bottom left (Minimum) to bottom right (Maximum).
            Dim fraction As Double = If(Maximum = Minimum, 0, (_value - Minimum) / CDbl(Maximum - Minimum))
            Dim angle As Double = (135 + 270 * fraction) * Math.PI / 180
            Using fill As New SolidBrush(KnobColor), border As New Pen(TickColor), marker As New Pen(MarkerColor, 2), caption As New SolidBrush(ForeColor)
                e.Graphics.FillEllipse(fill, dial)
                e.Graphics.DrawEllipse(border, dial)
                e.Graphics.DrawLine(marker, center, New Point(center.X + CInt(Math.Cos(angle) * (KnobRadius - 3)), center.Y + CInt(Math.Sin(angle) * (KnobRadius - 3))))
                Dim size As SizeF = e.Graphics.MeasureString(Text, Font)
                e.Graphics.DrawString(Text, Font, caption, (Width - size.Width) / 2, dial.Bottom + 4)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
