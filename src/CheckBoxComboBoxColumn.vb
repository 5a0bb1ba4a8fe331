Imports System.Security.Permissions
Imports System.Windows.Forms

''' <summary>
''' Column that uses CheckBoxComboBoxCell as its template, so every cell it adds is that type.
''' </summary>
Public Class CheckBoxComboBoxColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New CheckBoxComboBoxCell)
    End Sub

    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)

            'Ensure that the cell used for the template is a CheckBoxComboBoxCell.
            If (Not (value Is Nothing)) AndAlso Not value.GetType.IsAssignableFrom(GetType(CheckBoxComboBoxCell)) Then
                ' Thrown when value's runtime type is neither CheckBoxComboBoxCell nor one of its
                ' base types, so subclasses are refused too; Nothing is passed to the base setter
                ' unchecked.
                Throw New InvalidCastException("Must be a CheckBoxComboBoxCell")
            End If

            MyBase.CellTemplate = value
        End Set
    End Property
End Class
