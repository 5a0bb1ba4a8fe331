' Stand-in for a program that the application bundles for Windows (the converter, the RAW
' decoder, the CineForm-to-DPX converter): it runs the Debian program that does the same job
' (RealTool, set by the project that builds this file) with the same arguments, the standard
' streams passed through, and returns its exit code. Windows paths become this system's paths,
' and where the bundled program took options of its own, the Debian program gets the options
' that do the same.
Imports System.Runtime.InteropServices
Imports System.Linq

Module HandOn

    ''' <summary>
    ''' Becomes the real tool (exec), so it keeps this process: the caller reads its streams, gets
    ''' its exit code, and stops it when it stops this stand-in.
    ''' </summary>
    Function Main(args As String()) As Integer
        Dim handed As List(Of String) = Translate(args.Select(Function(a) a.Replace("\", "/")).ToList())
        Dim argv As New List(Of String) From {RealTool}
        argv.AddRange(handed)
        argv.Add(Nothing)
        execvp(RealTool, argv.ToArray())
        Console.Error.WriteLine(RealTool & ": cannot be run (" & Marshal.GetLastWin32Error() & ")")
        Return 127
    End Function

    <DllImport("libc", SetLastError:=True)>
    Private Function execvp(file As String, argv As String()) As Integer
    End Function

#If TOOL = "ffmpeg" Then
    Private Const RealTool As String = "ffmpeg"

    ''' <summary>
    ''' The options only the bundled broadcast converter knew: -target xdcamhd422 (50 Mb/s
    ''' 4:2:2 MPEG-2 in MXF), -tff (top field first) and ProRes at yuv444p10 (ProRes 4444).
    ''' </summary>
    Private Function Translate(args As List(Of String)) As List(Of String)
        Dim result As New List(Of String)
        For i As Integer = 0 To args.Count - 1
            Dim arg As String = args(i)
            If arg = "-target" AndAlso i + 1 < args.Count AndAlso args(i + 1) = "xdcamhd422" Then
                result.AddRange({"-c:v", "mpeg2video", "-pix_fmt", "yuv422p", "-b:v", "50M", "-minrate", "50M", "-maxrate", "50M", "-bufsize", "17825792", "-g", "12", "-f", "mxf"})
                i += 1
            ElseIf arg = "-tff" Then
                result.AddRange({"-top", "1"})
            ElseIf arg = "yuv444p10" AndAlso args.Contains("prores") Then
                result.AddRange({"yuva444p10le", "-profile:v", "4"})
            ElseIf arg = "prores" AndAlso args.Contains("yuv444p10") Then
                result.Add("prores_ks")
            Else
                result.Add(arg)
            End If
        Next
        Return result
    End Function
#ElseIf TOOL = "cfdpx" Then
    Private Const RealTool As String = "ffmpeg"

    ''' <summary>
    ''' The CineForm converter's arguments, -t and the cores, the clip, then the DPX frames' file
    ''' pattern, as ffmpeg's.
    ''' </summary>
    Private Function Translate(args As List(Of String)) As List(Of String)
        Return New List(Of String) From {"-nostdin", "-loglevel", "error", "-y", "-threads", args(0).Substring(2), "-i", args(1), args(2)}
    End Function
#Else
    Private Const RealTool As String = "dcraw"

    Private Function Translate(args As List(Of String)) As List(Of String)
        Return args
    End Function
#End If

End Module
