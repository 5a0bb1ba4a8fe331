''' <summary>
''' Runs the ffmpeg executable whose path MainWindow._ffmpeg holds with "-i" on the video's file,
''' reads its standard error to the end, and fills the passed Video with metadata parsed from that
''' text. R3D files take a short path that only looks for one jpeg2000 message to get a resolution
''' and otherwise keeps fixed defaults of 24 fps and zero duration. Other files are scanned line by
''' line: FLV metadata keys, general tags, the video stream line and frame rate text each set their
''' own Video fields. After the scan, file size, duration in seconds and the encoding end frame are
''' derived from what was parsed.
''' </summary>
Public Class Encode
    Private _ffmpeg As String = ""
    Private _ffmbc As String = ""
    ''' <summary>
    ''' Comma-separated extensions without leading dots, 17 entries in all.
    ''' </summary>
    Public SourceExtensionFiles As String = "avi,mp4,flv,asf,flac,vob,wmv,mts,m2ts,3gp,mov,m2v,m4a,3g2,mj2,mpg,mpeg"
    Private _seconds As Integer
    ''' <summary>
    ''' Returns False only when the ffmpeg executable is missing in the non-R3D branch, otherwise
    ''' True; whether the file can be used is reported through Video.IsValid instead.
    ''' </summary>
    Public Function Analyze(ByVal Video As Dalritec.Video) As Boolean
        ' Used only by the FLV branch; they keep their values across lines so that width and
        ' height read from separate lines can be combined.
        Dim Info_Width As Integer
        Dim Info_Height As Integer
        'Get Duration
        If Video.Extension.ToLower.Contains(".r3d") Then
            'Get duration of r3d
            Dim poProcess As Process
            Dim psiProcInfo As New ProcessStartInfo
            ' The path is wrapped in quotes so paths with spaces stay one argument; ffmpeg prints
            ' the stream details to standard error, which is why only that stream is redirected.
            psiProcInfo.Arguments = "-i " & Chr(34) & Video.File & Chr(34)
            psiProcInfo.UseShellExecute = False
            psiProcInfo.RedirectStandardError = True
            psiProcInfo.CreateNoWindow = True
            psiProcInfo.FileName = MainWindow._ffmpeg
            poProcess = Process.Start(psiProcInfo)
            Dim strOutput As System.IO.StreamReader = poProcess.StandardError
            'Get width,hegith,bitrate,duration
            While Not strOutput.EndOfStream
                Dim st As String = strOutput.ReadLine

                ' These defaults are written again on every line read, so if the jpeg2000 message
                ' never appears the Video ends with 24 fps, zero duration and zero resolution.
                Video.Resolution = 0
                Video.ResolutionW = 0
                Video.ResolutionH = 0
                Video.IsValid = True
                Video.Duration = "0"
                Video.Framerate = 24
                Video.EncodingFramerate = 24
                Video.DurationInSeconds = 0
                Video.EncodingEndAt = 0

                ' The resolution is the text between this prefix and the first "):" on the line,
                ' e.g. "(Video: jpeg2000, 4096x2160): ..." gives "4096x2160", width "4096" and
                ' height "2160".
                Dim Info_Searched As String = "Could not find codec parameters for stream 0 (Video: jpeg2000, "
                Dim index As Integer = 0

                If st.Contains(Info_Searched) Then
                    index = st.IndexOf(Info_Searched)
                    Video.Resolution = st.Substring(index + Info_Searched.Length, st.IndexOf("):") - (index + Info_Searched.Length))
                    Video.ResolutionW = Video.Resolution.ToString.Substring(0, Video.Resolution.ToString.IndexOf("x"))
                    Video.ResolutionH = Video.Resolution.ToString.Substring(Video.Resolution.ToString.IndexOf("x") + "x".Length)
                    Video.IsValid = True
                    Video.Duration = "0"
                    Video.Framerate = 24
                    Video.EncodingFramerate = 24
                    Video.DurationInSeconds = 0
                    Video.EncodingEndAt = 0
                    Dim file As System.IO.FileInfo
                    file = My.Computer.FileSystem.GetFileInfo(Video.File)
                    Video.Filesize = Util.FormatFileSize(file.Length)
                    ' Leaving the loop here keeps the next line from resetting the values just
                    ' parsed.
                    Exit While
                End If

            End While

            Video.IsValid = True

            If Video.IsValid = False Then
                MsgBox("Sorry video not supported at this time")
            End If
            Return True

        Else
            ' Only this branch checks that the executable exists before starting it.
            If System.IO.File.Exists(MainWindow._ffmpeg) = False Then
                MsgBox("Some file is missing, try restarting again")
                Return False
            Else
                Dim poProcess As Process
                Dim psiProcInfo As New ProcessStartInfo
                psiProcInfo.Arguments = "-i " & Chr(34) & Video.File & Chr(34)
                psiProcInfo.UseShellExecute = False
                psiProcInfo.RedirectStandardError = True
                psiProcInfo.CreateNoWindow = True
                psiProcInfo.FileName = MainWindow._ffmpeg
                poProcess = Process.Start(psiProcInfo)
                Dim strOutput As System.IO.StreamReader = poProcess.StandardError
                'Get width,hegith,bitrate,duration
                While Not strOutput.EndOfStream
                    Dim st As String = strOutput.ReadLine
                    ' FLV metadata lines look like "width : 1280.000", so each value is read from
                    ' two characters after the colon that follows the key.
                    If Video.Extension = ".flv" Then
                        If st.ToLower.Contains("width") And st.ToLower.Contains(":") Then
                            ' The value starts two characters after the colon and may carry
                            ' decimals, so it is read as a Double with a dot before CInt, e.g.
                            ' "1280.000" gives 1280.
                            Info_Width = CInt(Double.Parse(st.Substring(st.IndexOf(":", st.ToLower.IndexOf("width") + "width".Length) + 2), Globalization.CultureInfo.InvariantCulture))
                        End If
                        If st.ToLower.Contains("height") And st.ToLower.Contains(":") Then
                            Info_Height = CInt(Double.Parse(st.Substring(st.IndexOf(":", st.ToLower.IndexOf("height") + "height".Length) + 2), Globalization.CultureInfo.InvariantCulture))
                        End If
                        ' Rebuilt on every line, so it reads "0x0" or half-filled until both width
                        ' and height have been seen.
                        Video.Resolution = Info_Width & "x" & Info_Height
                        If st.ToLower.Contains("framerate") And st.ToLower.Contains(":") Then
                            Video.Framerate = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("framerate") + "framerate".Length) + 2)
                        End If
                        If st.ToLower.Contains("duration:") Then
                            ' The line is lowercased and the 8 characters after "duration: " are
                            ' taken as hh:mm:ss, e.g. "Duration: 00:01:30.50, ..." gives
                            ' "00:01:30".
                            Video.Duration = st.ToLower.Substring(st.ToLower.IndexOf("duration:") + "duration:".Length + 1, 8)
                        End If

                        If st.ToLower.Contains("bitrate:") Then
                            Video.Bitrate = st.ToLower.Substring(st.ToLower.IndexOf("bitrate:") + "bitrate:".Length + 1)
                        End If

                    Else
                        If st.ToLower.Contains("title") And st.ToLower.Contains(":") Then
                            ' Uses the first colon on the line and keeps the space after it, so "
                            ' My clip" is stored with its leading space.
                            Video.Title = st.Substring(st.IndexOf(":") + 1)
                        End If
                        If st.ToLower.Contains("author") And st.ToLower.Contains(":") Then
                            Video.Author = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("author") + "author".Length) + 1)
                        End If
                        If st.ToLower.Contains("copyright") And st.ToLower.Contains(":") Then
                            Video.Copyright = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("copyright") + "copyright".Length) + 1)
                        End If
                        If st.ToLower.Contains("comment") And st.ToLower.Contains(":") Then
                            Video.Comment = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("comment") + "comment".Length) + 1)
                        End If
                        If st.ToLower.Contains("footage") And st.ToLower.Contains(":") Then
                            Video.Footage = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("footage") + "footage".Length) + 1)
                            If Video.Footage.ToString.Contains("|") Then
                                ' Starting at 1 drops the leading space and stopping before the
                                ' pipe keeps only the first value, e.g. " 00:00:10|x" gives
                                ' "00:00:10".
                                Video.Footage = Video.Footage.ToString.Substring(1, Video.Footage.ToString.IndexOf("|") - 1)
                            End If
                        End If

                        If st.ToLower.Contains("producer") And st.ToLower.Contains(":") Then
                            Video.Producer = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("producer") + "producer".Length) + 1)
                            If Video.Producer.ToString.Contains("|") Then
                                Video.Producer = Video.Producer.ToString.Substring(1, Video.Producer.ToString.IndexOf("|") - 1)
                            End If
                        End If
                        If st.ToLower.Contains("music") And st.ToLower.Contains(":") Then
                            Video.Music = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("music") + "music".Length) + 1)
                        End If

                        If st.ToLower.Contains("duration") And st.ToLower.Contains(":") Then
                            ' On ffmpeg's "  Duration: 00:02:15.04, start: ..." line this takes
                            ' the 8 characters two after the colon, giving "00:02:15".
                            Video.Duration = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("duration") + "duration".Length) + 2, 8)
                        End If

                        If st.ToLower.Contains("bitrate") And st.ToLower.Contains(":") Then
                            ' The same Duration line also carries "bitrate: 1200 kb/s", which
                            ' yields "1200 kb/s"; any later line containing "bitrate" and a colon
                            ' overwrites it.
                            Video.Bitrate = st.Substring(st.IndexOf(":", st.ToLower.IndexOf("bitrate") + "bitrate".Length) + 2)
                        End If
                    End If

                    'Video:
                    If st.ToLower.Contains("video:") And Not (st.Contains("Could not find codec parameters for stream 0 (Video: none): unspecified")) Then
                        Dim Video_Codec As String
                        Video_Codec = st.Substring(st.ToLower.IndexOf("video:") + "video:".Length + 1)
                        ' Source, Color_Space and BackUp all start as the text after "Video: ";
                        ' Source fixes how many times the loop runs, while BackUp and Color_Space
                        ' hold the text as groups are removed.
                        Dim Source As String = st.Substring(st.ToLower.IndexOf("video:") + "video:".Length + 1)
                        Dim Color_Space As String = st.Substring(st.ToLower.IndexOf("video:") + "video:".Length + 1)
                        Dim BackUp As String = st.Substring(st.ToLower.IndexOf("video:") + "video:".Length + 1)
                        'Remove numbers and parenthesis
                        For index As Integer = 0 To Source.Length - 1
                            If Source.Substring(index, 1) = "(" Then
                                Try
                                    Color_Space = BackUp.Remove(Color_Space.IndexOf("("), (Color_Space.IndexOf(")") + 1) - Color_Space.IndexOf("("))
                                    BackUp = Color_Space
                                Catch ex As Exception
                                End Try
                            End If
                        Next
                        Source = BackUp
                        Video_Codec = Source
                        Video.VideoCodec = Source.Split(",")(0)

                        If Video.VideoCodec.ToLower <> "none" Then
                            Try
                                ' With the example, field 1 is " yuv420p" and field 2 minus its
                                ' leading space is "1920x1080 [SAR 1:1 DAR 16:9]"; if a field is
                                ' missing the exception stops parsing here, keeping what was
                                ' already set.
                                Video.ColorSpace = Video_Codec.Split(",")(1)
                                Video.Resolution = Video_Codec.Split(",")(2).Substring(1)
                                Dim b As Integer = Video.Resolution.ToString.IndexOf("x")
                                Dim f As Integer = Video.Resolution.ToString.IndexOf(" ", b)
                                ' Width is the text before "x"; height ends at the first space
                                ' after it, so b=4 and f=9 give "1920" and "1080".
                                Video.ResolutionW = Video.Resolution.ToString.Substring(0, b)
                                If Video.Resolution.ToString.Contains(" ") Then
                                    Video.ResolutionH = Video.Resolution.ToString.Substring(b + 1, f - b - 1)
                                Else
                                    ' Used when nothing follows the size, e.g. "640x480" gives
                                    ' "480".
                                    Video.ResolutionH = Video.Resolution.ToString.Substring(b + 1)
                                End If

                            Catch ex As Exception
                            End Try
                        End If
                    End If

                    'frame rate:
                    If st.ToLower.Contains("frame rate:") Then
                        Dim framerate_pos As Integer
                        framerate_pos = st.IndexOf("frame rate: ")
                        ' E.g. "frame rate: 29.97 fps" gives "29.97".
                        Video.Framerate = st.Substring(framerate_pos + "frame rate: ".Length).Split(" ")(0)
                    End If
                    If st.ToLower.Contains(" tbr") Then
                        Dim strtbr As String
                        ' Substring(1, tbr) ends at the "r" of "tbr", so "..., 25 fps, 25 tbr, 90k
                        ' tbn" is cut to "..., 25 tbr"; the text after the last comma is then "25
                        ' tbr", which parses to 25 and overrides any frame rate set earlier from
                        ' the same line.
                        Dim tbr As Short = st.ToLower.IndexOf("tbr") + 2
                        strtbr = st.Substring(1, tbr)
                        Video.Framerate = Double.Parse(strtbr.Substring(strtbr.LastIndexOf(",") + 2).Replace("tbr", ""), Globalization.CultureInfo.InvariantCulture)
                    End If
                End While
                Dim file As System.IO.FileInfo
                file = My.Computer.FileSystem.GetFileInfo(Video.File)
                ' FileInfo.Length gives the size in bytes, which Util.FormatFileSize turns into
                ' the displayed value.
                Video.Filesize = Util.FormatFileSize(file.Length)
                Try
                    ' An empty duration leaves DurationInSeconds unchanged, and a duration that
                    ' cannot be converted sets it to 0.
                    If Video.Duration = "" Then
                    Else
                        Video.DurationInSeconds = Util.TimeToSeconds(Video.Duration)
                    End If
                Catch ex As Exception
                    Video.DurationInSeconds = 0
                End Try

                ' CInt rounds, so a frame rate below 0.5 also counts as 0 and marks the video
                ' invalid.
                If CInt(Video.Framerate) = 0 Then
                    Video.IsValid = False
                Else
                    Video.IsValid = True

                    ' The end frame is frames per second times seconds, e.g. 25 fps over 90
                    ' seconds gives 2250.
                    Video.EncodingEndAt = Video.Framerate * Video.DurationInSeconds

                    Video.EncodingFramerate = Video.Framerate
                End If


                ' Standard error has already been read to its end, so waiting here cannot block on
                ' a full output buffer.
                poProcess.WaitForExit()
                poProcess.Close()
                Return True
            End If
        End If


    End Function
End Class
