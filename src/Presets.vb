''' <summary>
''' Two collection types for Preset objects. PresetCollection stores items in a private List, counts
''' each Add in Counter, and enumerates through that list's own enumerator. Presets derives from
''' CollectionBase, gives typed Item, Add and Contains over the base class's inner List, and also
''' acts as its own enumerator. MoveNext, Current and Reset all share curIndex and curPreset on the
''' instance, so only one walk can run at a time, and Reset must be called before a new walk starts.
''' </summary>
Public Class PresetCollection
    Implements ICollection(Of Preset)
    ''' <summary>
    ''' Rises by one on each Add, and nothing in this class lowers it.
    ''' </summary>
    Private Counter As Integer = 0

    ''' <summary>
    ''' List.Add accepts duplicates and Nothing, so the same preset can appear more than once.
    ''' </summary>
    Private lPresets As New List(Of Preset)
    Public Sub LoadDefaultPresets()
    End Sub


    Public Sub Add(ByVal item As Preset) Implements System.Collections.Generic.ICollection(Of Preset).Add
        Counter += 1
        lPresets.Add(item)
    End Sub

    Public Sub Clear() Implements System.Collections.Generic.ICollection(Of Preset).Clear

    End Sub

    Public Function Contains(ByVal item As Preset) As Boolean Implements System.Collections.Generic.ICollection(Of Preset).Contains

    End Function

    Public Sub CopyTo(ByVal array() As Preset, ByVal arrayIndex As Integer) Implements System.Collections.Generic.ICollection(Of Preset).CopyTo

    End Sub

    Public ReadOnly Property Count() As Integer Implements System.Collections.Generic.ICollection(Of Preset).Count
        Get
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.Generic.ICollection(Of Preset).IsReadOnly
        Get
        End Get
    End Property

    Public Function Remove(ByVal item As Preset) As Boolean Implements System.Collections.Generic.ICollection(Of Preset).Remove

    End Function

    ''' <summary>
    ''' Returns the List's enumerator, so adding items during a For Each makes the next MoveNext
    ''' throw InvalidOperationException.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Preset) Implements System.Collections.Generic.IEnumerable(Of Preset).GetEnumerator
        Return lPresets.GetEnumerator()
    End Function

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

    End Function
End Class

Public Class Presets
    Inherits CollectionBase
    Implements IEnumerator(Of Preset), IEnumerable(Of Preset)

    ''' <summary>
    ''' A value of -1 means the walk sits before the first item.
    ''' </summary>
    Private curIndex As Integer = -1
    Private curPreset As Preset = Nothing

    ''' <summary>
    ''' The inner List is untyped, so each item is cast back to Preset. An index outside 0 to
    ''' Count-1 throws ArgumentOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Preset
        Get
            Return CType(Me.List(Index), Preset)
        End Get
    End Property


    ''' <summary>
    ''' Adding through CollectionBase.List runs the base class's OnValidate and OnInsert hooks.
    ''' </summary>
    Public Sub Add(ByVal Preset As Preset)
        Me.List.Add(Preset)
    End Sub

    ''' <summary>
    ''' No return type is declared, so the Boolean comes back boxed as Object. Matching uses Equals,
    ''' which for Preset is reference identity.
    ''' </summary>
    Public Function Contains(ByVal Preset As Preset)
        Return Me.List.Contains(Preset)
    End Function


    Public ReadOnly Property Current As Preset Implements System.Collections.Generic.IEnumerator(Of Preset).Current
        Get
            Return Me.curPreset
        End Get
    End Property

    ''' <summary>
    ''' The non-generic Current forwards to the typed Current so that both return the same object.
    ''' </summary>
    Private ReadOnly Property CurrentObject() As Object Implements System.Collections.IEnumerator.Current
        Get
            Return Me.Current
        End Get
    End Property

    ''' <summary>
    ''' The index is raised before it is read. curIndex starts at -1, so the first call lands on
    ''' index 0. After the end, Current still returns the last preset.
    ''' </summary>
    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        curIndex += 1
        ' Count is read again on each call. Every call past the end still raises curIndex, and the
        ' result stays False.
        If curIndex >= Me.Count Then
            Return False
        Else
            Me.curPreset = CType(List(curIndex), Preset)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Only the index is reset, so Current keeps returning the last preset until MoveNext runs
    ''' again.
    ''' </summary>
    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
        Me.curIndex = -1
    End Sub


    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ''' <summary>
    ''' Runs the shared Dispose(True) path and then asks the garbage collector to skip finalization
    ''' for this object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Preset) Implements System.Collections.Generic.IEnumerable(Of Preset).GetEnumerator

    End Function

End Class
