' Stand-in for the PresentationControls library's CheckBoxComboBox: a combo box whose items
' each carry a check box. Picking an item in the drop-down toggles its check, and Text lists
' the checked items (raising TextChanged).
Namespace PresentationControls

    Public Class CheckBoxProperties
        Public Property ForeColor As Color = SystemColors.ControlText
    End Class

    Public Class CheckBoxComboBoxItem
        Private ReadOnly owner As CheckBoxComboBox
        Private _checked As Boolean

        Friend Sub New(owner As CheckBoxComboBox)
            Me.owner = owner
        End Sub

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                owner.ShowCheckedItems()
            End Set
        End Property
    End Class

    Public Class CheckBoxComboBox
        Inherits ComboBox

        Private ReadOnly _checkBoxItems As New List(Of CheckBoxComboBoxItem)

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Property CheckBoxProperties As New CheckBoxProperties
        Public Property DisplayMemberSingleItem As String = ""

        ''' <summary>One entry per item of Items, at the same index.</summary>
        Public ReadOnly Property CheckBoxItems As List(Of CheckBoxComboBoxItem)
            Get
                Do While _checkBoxItems.Count < Items.Count
                    _checkBoxItems.Add(New CheckBoxComboBoxItem(Me))
                Loop
                If _checkBoxItems.Count > Items.Count Then _checkBoxItems.RemoveRange(Items.Count, _checkBoxItems.Count - Items.Count)
                Return _checkBoxItems
            End Get
        End Property

        Friend Sub ShowCheckedItems()
            Dim names As New List(Of String)
            For i As Integer = 0 To Math.Min(Items.Count, _checkBoxItems.Count) - 1
                If _checkBoxItems(i).Checked Then names.Add(GetItemText(Items(i)))
            Next
            Text = String.Join("; ", names)
        End Sub

        ''' <summary>
        ''' Picking an item toggles its check. Listeners of SelectionChangeCommitted see the picked
        ''' index and the checks with this pick; SelectedIndexChanged is raised again after them.
        ''' </summary>
        Protected Overrides Sub OnSelectionChangeCommitted(e As EventArgs)
            Dim picked As Integer = SelectedIndex
            If picked >= 0 Then CheckBoxItems(picked).Checked = Not CheckBoxItems(picked).Checked
            MyBase.OnSelectionChangeCommitted(e)
            If picked >= 0 Then MyBase.OnSelectedIndexChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            ShowCheckedItems()
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim box As New Rectangle(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Height - 2, e.Bounds.Height - 2)
                ControlPaint.DrawCheckBox(e.Graphics, box, If(CheckBoxItems(e.Index).Checked, ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                Using caption As New SolidBrush(CheckBoxProperties.ForeColor)
                    e.Graphics.DrawString(GetItemText(Items(e.Index)), e.Font, caption, box.Right + 2, e.Bounds.Y)
                End Using
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

End Namespace
