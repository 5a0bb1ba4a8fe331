' Stand-in for the CustomScrollBar library's ScrollBarEx control: a flat scroll bar whose
' thumb the user drags or clicks to; it keeps Value within Minimum..Maximum and raises Scroll.
Namespace CustomScrollBar

    Public Enum ScrollBarOrientation
        Horizontal
        Vertical
    End Enum

    Public Class ScrollBarEx
        Inherits Control

        Private _minimum As Integer = 0
        Private _maximum As Integer = 100
        Private _value As Integer = 0
        Private dragging As Boolean

        Public Event Scroll As ScrollEventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Orientation As ScrollBarOrientation = ScrollBarOrientation.Vertical
        Public Property BorderColor As Color = Color.Gray

        Public Property Minimum As Integer
            Get
                Return _minimum
            End Get
            Set(value As Integer)
                _minimum = value
                If _maximum < value Then _maximum = value
                Me.Value = _value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(value As Integer)
                _maximum = value
                If _minimum > value Then _minimum = value
                Me.Value = _value
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = Math.Min(Math.Max(value, _minimum), _maximum)
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property Length As Integer
            Get
                Return If(Orientation = ScrollBarOrientation.Horizontal, Width, Height)
            End Get
        End Property

        Private ReadOnly Property ThumbSize As Integer
            Get
                Return Math.Max(8, Math.Min(Width, Height))
            End Get
        End Property

        Private Function ThumbRectangle() As Rectangle
            Dim range As Integer = _maximum - _minimum
            Dim travel As Integer = Math.Max(0, Length - ThumbSize)
            Dim position As Integer = If(range = 0, 0, CInt(CLng(_value - _minimum) * travel \ range))
            If Orientation = ScrollBarOrientation.Horizontal Then
                Return New Rectangle(position, 0, ThumbSize, Height - 1)
            End If
            Return New Rectangle(0, position, Width - 1, ThumbSize)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Using brush As New SolidBrush(ForeColor), pen As New Pen(BorderColor)
                Dim thumb As Rectangle = ThumbRectangle()
                e.Graphics.FillRectangle(brush, thumb)
                e.Graphics.DrawRectangle(pen, thumb)
                e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
            MyBase.OnPaint(e)
        End Sub

        Private Sub ScrollTo(point As Point, type As ScrollEventType)
            Dim along As Integer = If(Orientation = ScrollBarOrientation.Horizontal, point.X, point.Y) - ThumbSize \ 2
            Dim travel As Integer = Math.Max(1, Length - ThumbSize)
            Dim oldValue As Integer = _value
            Value = _minimum + CInt(Math.Round(CDbl(along) * (_maximum - _minimum) / travel))
            RaiseEvent Scroll(Me, New ScrollEventArgs(type, oldValue, _value, If(Orientation = ScrollBarOrientation.Horizontal, ScrollOrientation.HorizontalScroll, ScrollOrientation.VerticalScroll)))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then
                dragging = True
                ScrollTo(e.Location, ScrollEventType.ThumbTrack)
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragging Then ScrollTo(e.Location, ScrollEventType.ThumbTrack)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            If dragging Then
                dragging = False
                ScrollTo(e.Location, ScrollEventType.EndScroll)
            End If
            MyBase.OnMouseUp(e)
        End Sub
    End Class

End Namespace
