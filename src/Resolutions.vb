''' <summary>
''' Holds a label taken from the enum names below. In eResolution names the size follows "__" and an
''' optional aspect-ratio suffix follows "_d_"; getResolutionFromStr depends on both markers.
''' </summary>
Public Class Resolution
    ''' <summary>
    ''' Renaming a member changes the stored label, because the constructor keeps the member name as
    ''' text and getResolutionFromStr parses that text.
    ''' </summary>
    Public Enum eResolution
        VideoCd__352x240_NTSC
        VideoCd__352x288_PAL
        UMD__480x272
        SVCD__480x480
        SVCD__480x576
        SDTVpEDTV__640x480
        SMPTE293M__720x483
        SDTVpEDTV__704x480
        DVD__720x480_NTSC
        DVD__720x576_PAL
        SDTVpEDTV__852x480
        HDTVpBLURAY__1280x720
        HDTVpBLURAY__1920x1080
        UHDTV__3840x2160
        UHDTV__7680x4320
        DC2K__2048x858_d_2p39p1
        DC2K__1998x1080_d_1p85p1
        FAN2K__2048x1556_d_1p32p1
    End Enum
    Public Enum eAspectRatio
        r1_33p1__4p3
        r1_41p1
        r1_44p1
        r1_5p1__3p2
        r1_6p1__8p5
        r1_618p1
        r1_66p1__5p3
        r1_77p1__16p9
        r1_85p1
        r2_39p1
    End Enum
    Private _Resolution As String
    Private _ResolutionW As Short
    Private _ResolutionH As Short
    Private _AspectRatio As String

    Public Shared Function getResolutionFromStr(ByVal Str As String) As String
        Dim Counter As Integer
        Dim fResolution As String = ""
        ' When "__" is absent, IndexOf returns -1 and start becomes 1, which the next check
        ' catches; for "UMD__480x272" the index is 3, so scanning begins at 5.
        Dim start As Integer = Str.IndexOf("__") + "__".Length

        ' Any start below 2 means "__" was not found, so scanning starts after the first ":"
        ' instead; if neither marker exists, start ends up 0 and the whole string is scanned.
        If start < "__".Length Then
            start = Str.IndexOf(":") + ":".Length
        End If
        ' By default the loop runs through the last character inclusive.
        Counter = Str.Count - 1

        ' Stop at the "_d_" suffix so its digits are not appended. For example,
        ' "DC2K__2048x858_d_2p39p1" gives "2048x858" rather than "2048x8582391".
        If Str.IndexOf("_d_") > 0 Then
            ' The bound is the index of the underscore that opens "_d_". That underscore fails the
            ' digit-or-x filter, so the inclusive loop adds nothing from it.
            Counter = Str.IndexOf("_d_")
        End If

        ' Only digits and "x" in either case are kept, so trailing letters drop out:
        ' "VideoCd__352x240_NTSC" gives "352x240".
        For i As Integer = start To Counter
            ' Each character is tested on its own, so the digits of a suffix such as "_NTSC" never
            ' reach fResolution; an empty string is returned when nothing qualifies.
            If IsNumeric(Str.Substring(i, 1)) Or Str.Substring(i, 1).ToLower.Equals("x") Then fResolution += Str.Substring(i, 1)
        Next

        Return fResolution
    End Function

    Public Property Resolution() As String
        Get
            Return _Resolution
        End Get
        Set(ByVal value As String)
            _Resolution = value
        End Set
    End Property
    Public Property AspectRatio() As String
        Get
            Return _AspectRatio
        End Get
        Set(ByVal value As String)
            _AspectRatio = value
        End Set
    End Property


    ''' <summary>
    ''' Only the label is set here; AspectRatio stays Nothing until assigned. For example,
    ''' DVD__720x576_PAL is stored as "DVD__720x576_PAL", from which getResolutionFromStr yields
    ''' "720x576".
    ''' </summary>
    Public Sub New(ByVal res As eResolution)
        Me.Resolution = res.ToString
    End Sub
End Class

''' <summary>
''' Add, Clear, Count and both enumerators delegate to the private list, so items come back in
''' insertion order.
''' </summary>
Public Class Resolutions
    Implements ICollection(Of Resolution)

    Private lResolutions As New List(Of Resolution)

    Public Sub Add(ByVal item As Resolution) Implements System.Collections.Generic.ICollection(Of Resolution).Add
        lResolutions.Add(item)
    End Sub

    Public Sub Clear() Implements System.Collections.Generic.ICollection(Of Resolution).Clear
        lResolutions.Clear()
    End Sub

    Public Function Contains(ByVal item As Resolution) As Boolean Implements System.Collections.Generic.ICollection(Of Resolution).Contains

    End Function

    Public Sub CopyTo(ByVal array() As Resolution, ByVal arrayIndex As Integer) Implements System.Collections.Generic.ICollection(Of Resolution).CopyTo

    End Sub

    Public ReadOnly Property Count As Integer Implements System.Collections.Generic.ICollection(Of Resolution).Count
        Get
            Return lResolutions.Count
        End Get
    End Property

    Public ReadOnly Property IsReadOnly As Boolean Implements System.Collections.Generic.ICollection(Of Resolution).IsReadOnly
        Get

        End Get
    End Property

    Public Function Remove(ByVal item As Resolution) As Boolean Implements System.Collections.Generic.ICollection(Of Resolution).Remove

    End Function

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Resolution) Implements System.Collections.Generic.IEnumerable(Of Resolution).GetEnumerator
        Return lResolutions.GetEnumerator()
    End Function

    ''' <summary>
    ''' The non-generic enumerator is the same list enumerator, so both enumeration paths see
    ''' identical contents and order.
    ''' </summary>
    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return lResolutions.GetEnumerator()
    End Function
End Class
