Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' One media file: the constructor probes it with an external tool to fill its codec, colour space,
''' resolution and size, and the rest of the class is plain state flags.
''' </summary>
Public Class RAWFile

    ''' <summary>
    ''' Full path exactly as passed to the constructor.
    ''' </summary>
    Private _File As String
    Private _Filename As String
    Private _Extension As String
    Private _FilePath As String
    Private _Length As String
    Private _FileSize As String


    Private _VideoCodec As String
    Private _ColorSpace As String
    Private _Resolution As String

    Private _Tipo As String

    ''' <summary>
    ''' Plain state flags with no logic linking them in this class; Analyze sets only
    ''' IsValidForVideoEncode.
    ''' </summary>
    Private _Encoding As Boolean = False
    Private _EncodingCompleted As Boolean = False
    Private _EncodingError As Boolean = False
    Private _RequestedCancel As Boolean = False
    Private _IsValidForVideoEncode As Boolean = False
    Private _EncodedFile As String

    Public Property File()
        Get
            Return _File
        End Get
        Set(value)
            _File = value
        End Set
    End Property

    Public Property Filename()
        Get
            Return _Filename
        End Get
        Set(value)
            _Filename = value
        End Set
    End Property

    Public Property Extension As String
        Get
            Return _Extension
        End Get
        Set(ByVal value As String)
            _Extension = value
        End Set
    End Property

    Public Property FilePath()
        Get
            Return _FilePath
        End Get
        Set(value)
            _FilePath = value
        End Set
    End Property

    Public Property Length()
        Get
            Return _Length
        End Get
        Set(value)
            _Length = value
        End Set
    End Property

    Public Property Filesize()
        Get
            Return _FileSize
        End Get
        Set(value)
            _FileSize = value
        End Set
    End Property

    Public Property ColorSpace As String
        Get
            Return _ColorSpace
        End Get
        Set(ByVal value As String)
            _ColorSpace = value
        End Set
    End Property

    Public Property VideoCodec As String
        Get
            Return _VideoCodec
        End Get
        Set(ByVal value As String)
            _VideoCodec = value
        End Set
    End Property

    Public Property Resolution()
        Get
            Return _Resolution
        End Get
        Set(value)
            _Resolution = value
        End Set
    End Property

    Public Property Tipo As String
        Get
            Return _Tipo
        End Get
        Set(ByVal value As String)
            _Tipo = value
        End Set
    End Property

    Public Property Encoding() As Boolean
        Get
            Return _Encoding
        End Get
        Set(ByVal value As Boolean)
            _Encoding = value
        End Set
    End Property

    Public Property EncodingCompleted() As Boolean
        Get
            Return _EncodingCompleted
        End Get
        Set(ByVal value As Boolean)
            _EncodingCompleted = value
        End Set
    End Property

    Public Property EncodingError() As Boolean
        Get
            Return _EncodingError
        End Get
        Set(ByVal value As Boolean)
            _EncodingError = value
        End Set
    End Property

    Public Property RequestedCancel() As Boolean
        Get
            Return _RequestedCancel
        End Get
        Set(ByVal value As Boolean)
            _RequestedCancel = value
        End Set
    End Property

    Public Property IsValidForVideoEncode As Boolean
        Get
            Return _IsValidForVideoEncode
        End Get
        Set(ByVal value As Boolean)
            _IsValidForVideoEncode = value
        End Set
    End Property

    Public Property EncodedFile As String
        Get
            Return _EncodedFile
        End Get
        Set(ByVal value As String)
            _EncodedFile = value
        End Set
    End Property

    Public Sub New(ByVal RAWFile As String)
        ' Analyze runs before File is set, so it works from the argument; a missing tool or file
        ' makes the constructor throw.
        Analyze(RAWFile)

        Me.File = RAWFile
        Me.Filename = System.IO.Path.GetFileName(Me.File)
        ' Replace removes every occurrence of the name, not just the last, leaving the folder with
        ' its trailing separator, e.g. C:\v\a.mov gives C:\v\.
        Me.FilePath = Me.File.ToString.Replace(Me.Filename, "")

    End Sub

    Public Function Analyze(ByVal RAWFile As String) As Boolean
        Dim p_ffmpeg As New ProcessStartInfo
        ' The quotes keep paths with spaces as a single argument; the tool's report is read from
        ' standard error.
        p_ffmpeg.Arguments = "-i " + Chr(34) + RAWFile + Chr(34)
        ' Shell execute must be off for standard error to be redirected.
        p_ffmpeg.UseShellExecute = False
        p_ffmpeg.RedirectStandardError = True
        p_ffmpeg.CreateNoWindow = True

        Dim ApplicationFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' The tool path is built from the local application data folder with backslash separators.
        Dim rootFolder As String = ApplicationFolder + "\temp\Dalritec"
        Dim dalritec_ffmpeg As String = rootFolder + "\dalritec_lib1.exe"
        p_ffmpeg.FileName = dalritec_ffmpeg
        Dim p As Process = Process.Start(p_ffmpeg)
        Dim msgError As StreamReader = p.StandardError

        ' Standard error is read to the end before WaitForExit, so the process can't block on a
        ' full pipe while this code waits.
        Do Until msgError.EndOfStream

            Dim errormsg As String = msgError.ReadLine()

            ' Later matching lines overwrite the fields, so the last video stream line wins.
            If errormsg.ToLower.Contains("video:") And Not errormsg.ToLower.Contains("video: none") AndAlso Not errormsg.Contains("Could not find codec parameters for stream 0") Then
                ' Skips "video:" plus one more character; e.g. "Video: h264 (High), yuv420p(tv,
                ' bt709), 1920x1080, 25 fps" leaves "h264 (High), yuv420p(tv, bt709), 1920x1080,
                ' 25 fps".
                Dim videoInfo As String = errormsg.Substring(errormsg.ToLower.IndexOf("video:") + "video:".Length + 1)
                ' For that example the fields are "h264 (High)", " yuv420p(tv, bt709)" and "
                ' 1920x1080"; a line with fewer than three fields throws IndexOutOfRangeException.
                Dim fields As String() = Text.RegularExpressions.Regex.Split(videoInfo, ",(?![^(]*\))") ' commas inside parentheses stay in their field
                Me.VideoCodec = fields(0)
                Me.ColorSpace = fields(1)
                ' Substring(1) removes the space left after the split comma, giving "1920x1080";
                ' ColorSpace keeps its leading space.
                Me.Resolution = fields(2).Substring(1)

                Me.IsValidForVideoEncode = True
            End If

        Loop

        ' The size comes from the file system and is formatted by Util.FormatFileSize.
        Me.Filesize = Util.FormatFileSize(My.Computer.FileSystem.GetFileInfo(RAWFile).Length)

        ' The stream has already ended, so this wait only collects the exit; Close releases the
        ' process handle.
        p.WaitForExit()
        p.Close()

        ' Always returns True when it returns; failures surface as exceptions instead.
        Return True
    End Function

End Class
