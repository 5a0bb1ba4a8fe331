Imports System.Security.Permissions
Imports System.Windows.Forms

''' <summary>
''' Checkable combo list that the grid uses as a cell editor. Its items come from the
''' MainWindow.Preset enum, and the grid reads back the ticked item names joined by "; ".
''' </summary>
Friend Class CheckBoxComboBoxEditingControl
    Inherits PresentationControls.CheckBoxComboBox
    Implements IDataGridViewEditingControl

    Private dataGridViewControl As DataGridView
    ''' <summary>
    ''' Set by the TextChanged handler and read or reset by the grid through
    ''' EditingControlValueChanged.
    ''' </summary>
    Public valueIsChanged As Boolean = False
    Private rowIndexNum As Integer
    Public OutputsSeleccionados As New List(Of String)

    Public Sub New()
        MyBase.New()

        ' Enum.GetValues returns the values sorted by their underlying numbers, so the list
        ' follows that order.
        Dim allEnums As Array = [Enum].GetValues(GetType(MainWindow.Preset))

        For i As Integer = 0 To allEnums.Length - 1

            ' Presets whose names contain these markers are listed only when the VersionPremium
            ' setting is true; every other preset is always added.
            If allEnums(i).ToString.Contains("Apple_ProRes_4444") Then

                If My.Settings.VersionPremium Then
                    ' Items holds enum values, not strings; their ToString names are what the
                    ' cell's matching and GetEditingControlFormattedValue compare and join.
                    Me.Items.Add(allEnums(i))
                End If

            ElseIf allEnums(i).ToString.Contains("H265_HEVC_HQ") Or allEnums(i).ToString.Contains("H265_HEVC_RQ") Or allEnums(i).ToString.Contains("H265_HEVC_SQ") Then

                If My.Settings.VersionPremium Then
                    Me.Items.Add(allEnums(i))
                End If

            Else
                Me.Items.Add(allEnums(i))
            End If

        Next
    End Sub

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
        End Get
        Set(ByVal value As Object)
            Try

                Me.Text = "223hkh"

            Catch

                Me.Text = "asdas"

            End Try
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' Puts "; " before each ticked name and then drops the first two characters; e.g. ticks on
        ' A and C give "; A; C" and then "A; C".
        Dim checkedPresets As String = ""

        For i As Integer = 0 To Me.Items.Count - 1

            If Me.CheckBoxItems(i).Checked Then
                checkedPresets = checkedPresets & "; " & Me.Items(i).ToString
            End If

        Next

        If Not checkedPresets = "" Then

            ' Assigning Text can raise TextChanged, which marks the cell dirty again.
            Me.Text = checkedPresets.Substring(2)
            Return checkedPresets.Substring(2)
        Else
            ' With nothing ticked, the result is an empty string.
            Me.Text = checkedPresets
            Return checkedPresets
        End If


    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Only the font follows the cell style.
        Me.Font = dataGridViewCellStyle.Font

    End Sub

    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey

        Select Case key And Keys.KeyCode
            ' Modifier bits are stripped, and the navigation keys always stay with the combo list.
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
                Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp

                Return True
            Case Else
                ' Other keys go to the grid whenever the grid asks for them.
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit

        ' No preparation needs to be done.
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Private Sub CheckBoxComboBoxEditingControl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' Any text change marks the row dirty, including the Text assignments in
        ' GetEditingControlFormattedValue.
        valueIsChanged = True
        ' Requires the grid to have been assigned through EditingControlDataGridView before the
        ' first text change.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
    End Sub

End Class
