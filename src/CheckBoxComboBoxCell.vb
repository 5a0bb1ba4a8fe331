Imports System.Security.Permissions
Imports System.Windows.Forms

''' <summary>
''' Text cell whose editor is a checkable combo list. The stored value is a string of item names,
''' and when editing starts, each item whose name appears in that string is ticked.
''' </summary>
Public Class CheckBoxComboBoxCell
    Inherits DataGridViewTextBoxCell

    Public Sub New()
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)

        ' The text box cell's own initialization is not called: under Mono it puts its text box in
        ' place of this cell's editing control.

        Dim ctl As CheckBoxComboBoxEditingControl = DataGridView.EditingControl

        ' Any exception in this block is swallowed, e.g. indexing CheckBoxItems(0) when the list
        ' is empty, and the ticks set so far are kept.
        Try

            Dim elementoEncontrado As Boolean = False

            For i As Integer = 0 To ctl.Items.Count - 1

                ' The check is a case-insensitive substring test, so a name contained in a longer
                ' stored name also matches; a Nothing value becomes "" and matches no item.
                If Convert.ToString(Me.Value).ToLower.Contains(ctl.Items(i).ToString.ToLower) Then

                    ctl.CheckBoxItems(i).Checked = True
                    elementoEncontrado = True

                Else

                    ctl.CheckBoxItems(i).Checked = False

                End If

            Next

            If elementoEncontrado = False Then
                ' When nothing matched, as with a new row's empty value, the first item is ticked
                ' as the default.
                ctl.CheckBoxItems(0).Checked = True
            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(CheckBoxComboBoxEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            Return GetType(String)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' New rows start with an empty string, so InitializeEditingControl ticks only the
            ' first item for them.
            Return ""
        End Get
    End Property

End Class
