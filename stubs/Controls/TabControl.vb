' Stand-in for the Dotnetrix library's TabControl: the standard tab control, with its tabs
' painted in TabColor and the selected one in SelectedTabColor.
Namespace Dotnetrix.Controls

    Public Class TabControl
        Inherits System.Windows.Forms.TabControl

        Public Sub New()
            DrawMode = TabDrawMode.OwnerDrawFixed
        End Sub

        Public Property TabColor As Color = SystemColors.Control
        Public Property SelectedTabColor As Color = SystemColors.ControlLight

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Using fill As New SolidBrush(If(e.Index = SelectedIndex, SelectedTabColor, TabColor)), caption As New SolidBrush(ForeColor)
                e.Graphics.FillRectangle(fill, e.Bounds)
                Dim format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                e.Graphics.DrawString(TabPages(e.Index).Text, Font, caption, e.Bounds, format)
            End Using
            MyBase.OnDrawItem(e)
        End Sub
    End Class

End Namespace
