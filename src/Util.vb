''' <summary>
''' Shared helpers for files and times: a lock probe, readable byte sizes, conversion between
''' seconds and "hh:mm:ss" text, and a numeric test. The methods are independent and keep no state.
''' </summary>
Public Class Util
    Public Shared Function FileInUse(sFile As String) As Boolean
        FileInUse = False
        If System.IO.File.Exists(sFile) Then
            Try
                ' Opening for read-write with no sharing fails while another handle is open. Any
                ' exception, including denied access, counts as in use, and a missing file gives
                ' False.
                Using F As New System.IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                End Using
            Catch
                FileInUse = True
            End Try
        End If
    End Function

    Public Shared Function FormatFileSize(ByVal FileSizeBytes As Long) As String
        Dim Sizes() As String = New String() {"B", "KB", "MB", "GB"}
        Dim Unit As Decimal = FileSizeBytes
        Dim i As Integer = 0

        ' The test is strictly greater, so 1024 bytes stays "1024 B" and 1048576 gives "1024 KB".
        ' 1536 gives "1.5 KB", and units stop at GB.
        Do While Unit > 1024
            Unit = Decimal.Round(Unit / 1024, 2)
            i = i + 1
            If i >= Sizes.Length - 1 Then Exit Do
        Loop

        Return Unit.ToString & " " & Sizes(i)

    End Function

    Public Shared Function SecondsToTime(ByVal _Seconds As Double) As String
        Dim ts As TimeSpan = TimeSpan.FromSeconds(_Seconds)
        ' Only the Hours component is used, so 90000 seconds prints 01:00:00.
        Return ts.Hours.ToString.PadLeft(2, "0") & ":" & ts.Minutes.ToString.PadLeft(2, "0") & ":" & ts.Seconds.ToString.PadLeft(2, "0")
    End Function

    Public Shared Function SecondsToTime2Digit(ByVal _Seconds As Double) As String
        Dim ts As TimeSpan = TimeSpan.FromSeconds(_Seconds)
        ' Milliseconds divided by 10, truncated, give hundredths, so 1.239 seconds ends in ".23".
        Return ts.Hours.ToString.PadLeft(2, "0") & ":" & ts.Minutes.ToString.PadLeft(2, "0") & ":" & ts.Seconds.ToString.PadLeft(2, "0") & "." + CStr(ts.Milliseconds \ 10).PadLeft(2, "0")
    End Function

    Public Shared Function TimeToSeconds(ByVal strTime As String) As Integer
        If strTime = "0" Then
            TimeToSeconds = 0
            Exit Function
        End If

        ' Needs at least three colon-separated parts, each converted implicitly to a number, so
        ' "01:02:03" gives 3723; fewer parts throw.
        Dim tokens() As String = strTime.Split(":")
        Dim hour As String = tokens(0)
        Dim min As String = tokens(1)
        Dim secs As String = tokens(2)

        Dim totalSecs As Integer = 0

        totalSecs = hour * 60 * 60
        totalSecs = totalSecs + min * 60
        totalSecs = totalSecs + secs

        Return totalSecs
    End Function

    Public Shared Function IsNumber(ByVal Str As String) As Boolean
        Return IsNumeric(Str)
    End Function
End Class
