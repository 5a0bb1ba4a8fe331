Imports System.IO

Partial Public Class MainWindow
    Inherits Form

    ''' <summary>
    ''' The output presets. The names shared with Dalritec.Preset.ePresetName keep its order, so a
    ''' combo index and a Preset.Name agree; the premium-only ones follow.
    ''' </summary>
    Public Enum Preset
        As_Original
        Apple_ProRes_422
        Avid_DNxHD_220M
        Avid_DNxHD_175M
        Avid_DNxHD_145M
        Avid_DNxHD_100M
        Avid_DNxHD_90M
        Avid_DNxHD_60M
        Avid_DNxHD_36M
        XDCAM_HD_50M
        H264_H444
        H264_H422
        H264_HQ
        H264_BASE
        H264_PROXY
        RAW_VIDEO
        Apple_ProRes_4444
        H265_HEVC_HQ
        H265_HEVC_RQ
        H265_HEVC_SQ
    End Enum

    ''' <summary>
    ''' The bundled RAW decoder, written beside the converter by MainWindow_Load and run by
    ''' RAWConverter's workers (Shared, since each thread has its own default form instances).
    ''' </summary>
    Public Shared _dcraw As String = ""

    ''' <summary>
    ''' Puts the video's trim range, times, output file, frame rate and velocity into the detail
    ''' panels.
    ''' </summary>
    Public Sub PutVideoDetailPanels(Video As Video)
        ' The frame boxes write the trim back into the selected video as they change, so the
        ' video's own trim is read before they are set.
        Dim lastFrame As Integer = CInt(Video.Framerate * Video.DurationInSeconds)
        Dim startAt As Integer = Video.EncodingStartAt
        Dim endAt As Integer = If(Video.EncodingEndAt < lastFrame, Video.EncodingEndAt, lastFrame)

        HScrollBar1.Minimum = 0
        HScrollBar1.Maximum = lastFrame
        HScrollBar1.Value = startAt
        FrameStart.Minimum = 0
        FrameStart.Maximum = lastFrame
        FrameStart.Value = startAt

        ' The end range starts at the start frame, so the end can't be set before it.
        HScrollBar2.Minimum = startAt
        HScrollBar2.Maximum = lastFrame
        HScrollBar2.Value = endAt
        FrameEnd.Minimum = 0
        FrameEnd.Maximum = lastFrame
        FrameEnd.Value = endAt
        FrameEnd.Minimum = startAt

        LblTimeStart.Text = "( " & Util.SecondsToTime(startAt / CInt(Video.Framerate)) & " )"
        LblTimeEnd.Text = "( " & Util.SecondsToTime(endAt / CInt(Video.Framerate)) & " )"
        TxtDestinationFile.Text = Video.EncodedFile
        FPS.Value = CInt(Video.EncodingFramerate)
        Velocity.Value = CInt(Video.EncodingVelocity)
    End Sub

    ''' <summary>
    ''' The start thumbnail, at the time the start label shows ("( time )").
    ''' </summary>
    Public Sub ShowThumbnailStart()
        ShowThumbnail(LblTimeStart.Text.Trim.Replace("(", "").Replace(")", "").Replace(" ", ""), ThumbnailStart)
    End Sub

    ''' <summary>
    ''' Has the converter write one 320x240 JPEG of the selected video at Position (a time) and
    ''' loads it into Pic. WaitForExit blocks the caller until the file is written.
    ''' </summary>
    Public Sub ShowThumbnail(ByVal Position As String, ByVal Pic As PictureBox)
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub ' the rows were removed meanwhile
        ' Combined rather than written with "\", since the picture is read without the path mapping.
        Dim thumbnailFile As String = Path.Combine(myLocalAppDataFolder, "temp", "DalritecThumbnailPos.jpg")
        Dim converter As New ProcessStartInfo() With {.FileName = _ffmpeg}
        converter.Arguments = "  -ss " & Position & " -i """ & Videos(DataGridView1.CurrentRow.Index).File & """ -f mjpeg -t 1 -r 1 -y -s 320x240 """ & thumbnailFile & """"
        converter.UseShellExecute = False
        converter.RedirectStandardError = True
        converter.CreateNoWindow = True
        Dim p As Process = Process.Start(converter)
        p.StandardError.ReadToEnd()
        p.WaitForExit()
        p.Close()

        ' At or past the last frame the converter writes no picture, and the thumbnail stays.
        Try
            Pic.Load(thumbnailFile)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the start and end thumbnails in the previews panel.
    ''' </summary>
    Public Sub ponPreviews()
        picPreview1.Image = ThumbnailStart.Image
        picPreview2.Image = ThumbnailEnd.Image
    End Sub

    ''' <summary>
    ''' Runs on a worker started by BtnEncode_Click; tiProgress shows what it writes into Videos.
    ''' Each checked row whose video has not finished is encoded, in grid order, to each output
    ''' preset named in its cOutputs cell (names joined by ";"). Rows must be in step with Videos.
    ''' </summary>
    Public Sub DoEncode()
        CancelTiProgress = False
        Encoding = True
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim v As Video = Videos(i)
            If Not CBool(DataGridView1.Rows(i).Cells("cEncode").Value) OrElse v.EncodingFinished Then Continue For
            CurrentVideoEncoding = i
            v.EncodingStart = Now
            v.Encoding = True
            ' A CineForm AVI is first turned into DPX frames, then encoded from them.
            If chkCineform.Checked AndAlso Not v.IsRawSequence AndAlso v.Extension.ToLower = ".avi" Then
                CFpre(v)
                EncodingToFromCF = False
            End If
            Dim canceled As Boolean = False

            Dim outputs As String = CStr(DataGridView1.Rows(i).Cells("cOutputs").Value) & ""
            For Each outputName As String In outputs.Split(";"c)
                If outputName.Trim = "" Then Continue For
                v.Preset = [Enum].Parse(GetType(Preset), outputName.Trim)
                If Not v.EncodedFileManualSpecified Then SetDefaultDestinationFile(v)
                canceled = Not RunConverter(v, EncodingArguments(v))
                If canceled Then Exit For
            Next

            v.Encoding = False
            v.EncodingEnd = Now
            If Not canceled Then
                v.EncodingCompleteInSecs = DateDiff(DateInterval.Second, v.EncodingStart, v.EncodingEnd)
                v.EncodingFinished = True
            End If
        Next
        Encoding = False
        CancelTiProgress = True
    End Sub

    ''' <summary>
    ''' The converter's arguments for the video's current Preset, as Form2.EncodeVideo builds
    ''' them: trim with -ss/-t, threads from CPUCores, -r when the frame rate changes, the speed
    ''' filters for Velocity and the colour matrix conversion, stream copy when nothing filters.
    ''' Returns the converter to run in FileName.
    ''' </summary>
    Private Function EncodingArguments(v As Video) As ProcessStartInfo
        Dim info As New ProcessStartInfo() With {.FileName = _ffmpeg}
        Dim args As String = ""

        If v.IsRawSequence Then
            ' The frames, in RAWFiles order, each shown for one frame at the sequence's rate; a converted
            ' frame by its TIFF (a preview leaves its name behind too).
            Dim list As String = myLocalAppDataFolder & "\temp\Dalritec\sequence.txt"
            Dim lines As New List(Of String)
            For Each frame As RAWFile In v.RAWFiles
                Dim frameFile As String = If(frame.EncodingCompleted, frame.EncodedFile, frame.File).ToString.Replace("\", "/")
                lines.Add("file '" & frameFile.Replace("'", "'\''") & "'")
                lines.Add("duration " & (1 / v.Framerate).ToString(Globalization.CultureInfo.InvariantCulture))
            Next
            File.WriteAllLines(list, lines)
            args = " -f concat -safe 0 -i """ & list & """"
            If v.RAWAddAudioFile <> "" Then args &= " -i """ & v.RAWAddAudioFile & """"
            args &= " -r " & v.Framerate.ToString(Globalization.CultureInfo.InvariantCulture)
        Else
            If v.EncodingStartAt > 0 Then args = " -ss " & Util.SecondsToTime2Digit(Math.Round(v.EncodingStartAt / CInt(v.Framerate), 2))
            args &= " -i """ & v.File & """"
            If v.EncodingEndAt < (v.Framerate * v.DurationInSeconds) Then
                args &= " -t " & Math.Round((v.EncodingEndAt / v.Framerate) - (v.EncodingStartAt / v.Framerate), 2).ToString().Replace(",", ".")
            End If
        End If
        args &= " -threads " & CPUCores.Value.ToString() & " -y "
        If CInt(v.Framerate) <> CInt(v.EncodingFramerate) Then
            args &= " -r " & v.EncodingFramerate.ToString(Globalization.CultureInfo.InvariantCulture)
        End If

        Dim filters As New List(Of String)
        Dim audioFilter As String = ""
        If v.EncodingVelocity <> 100 Then
            ' Speed is a percentage: 200 gives setpts=0.5*PTS and atempo=2.
            filters.Add("setpts=" & Math.Round(100 / v.EncodingVelocity, 2).ToString.Replace(",", ".") & "*PTS")
            audioFilter = " -af ""atempo=" & Math.Round(v.EncodingVelocity / 100, 1).ToString.Replace(",", ".") & """"
        End If
        Dim matrices() As String = {"", "bt601:bt709", "bt709:bt601", "smpte240m:bt709", "smpte240m:bt601", "fcc:bt709", "fcc:bt601"}
        If v.ColormatrixIndex > 0 AndAlso v.ColormatrixIndex < matrices.Length Then filters.Add("colormatrix=" & matrices(v.ColormatrixIndex))
        If filters.Count > 0 Then args &= " -vf """ & String.Join(",", filters) & """" & audioFilter

        ' Streams are copied only at normal speed, because the speed filters need re-encoding.
        Dim audioCopy As String = If(v.EncodingVelocity = 100, " -acodec copy ", "")
        Dim videoCopy As String = If(filters.Count = 0, " -c:v copy ", "")

        ' DNxHD and XDCAM take 1920x1080 or 1280x720 only; other sizes are scaled to the nearer.
        Dim frameSize As String = ""
        If Not {"1920x1080", "1280x720"}.Contains(v.ResolutionW & "x" & v.ResolutionH) Then
            frameSize = If(v.ResolutionH < 720, " -s 1280x720", " -s 1920x1080")
        End If

        Select Case v.Preset
            Case Preset.As_Original
                args &= videoCopy & audioCopy
            Case Preset.Apple_ProRes_4444
                args &= " -vcodec prores  -pix_fmt yuv444p10 " & audioCopy
                info.FileName = _ffmbc
            Case Preset.Apple_ProRes_422
                args &= " -vcodec prores -profile:v 2 " & audioCopy
            Case Preset.Avid_DNxHD_220M, Preset.Avid_DNxHD_175M, Preset.Avid_DNxHD_145M, Preset.Avid_DNxHD_100M, Preset.Avid_DNxHD_90M, Preset.Avid_DNxHD_60M, Preset.Avid_DNxHD_36M
                ' The bit rate is in the preset's name, e.g. Avid_DNxHD_145M gives 145000k.
                Dim mbps As String = v.Preset.ToString.Replace("Avid_DNxHD_", "").Replace("M", "")
                args &= frameSize & " -vcodec dnxhd -pix_fmt yuv422p -b:v " & mbps & "000k " & audioCopy
            Case Preset.XDCAM_HD_50M
                ' MXF has to be the real frame rate, and interlaced.
                args &= frameSize & " -r " & v.Framerate.ToString(Globalization.CultureInfo.InvariantCulture) & " -flags +ildct+ilme -tff -target xdcamhd422 -acodec pcm_s24le -ar 48000 -ac 1 "
                info.FileName = _ffmbc
            Case Preset.H264_H444
                args &= " -vcodec libx264 -profile:v high444 -pix_fmt yuv444p " & audioCopy
            Case Preset.H264_H422
                args &= " -vcodec libx264 -profile:v high422 -pix_fmt yuv422p " & audioCopy
            Case Preset.H264_HQ
                args &= " -vcodec libx264 -profile:v high -pix_fmt yuv420p -crf 18 " & audioCopy
            Case Preset.H264_BASE
                args &= " -vcodec libx264 -profile:v baseline -pix_fmt yuv420p " & audioCopy
            Case Preset.H264_PROXY
                args &= " -vcodec libx264 -profile:v baseline -pix_fmt yuv420p -b:v 800k " & audioCopy
            Case Preset.RAW_VIDEO
                args &= " -vcodec rawvideo " & audioCopy
            Case Preset.H265_HEVC_HQ
                args &= " -vcodec libx265 -crf 18 " & audioCopy
            Case Preset.H265_HEVC_RQ
                args &= " -vcodec libx265 -crf 23 " & audioCopy
            Case Preset.H265_HEVC_SQ
                args &= " -vcodec libx265 -crf 28 " & audioCopy
        End Select

        info.Arguments = args & " """ & v.EncodedFile & """"
        Return info
    End Function

    ''' <summary>
    ''' Runs the converter and follows its "frame=" lines into the video's Progress, remaining and
    ''' estimated seconds. Returns False when the user cancelled (RequestedCancel), which stops
    ''' the converter.
    ''' </summary>
    Private Function RunConverter(v As Video, info As ProcessStartInfo) As Boolean
        info.UseShellExecute = False
        info.RedirectStandardError = True
        info.CreateNoWindow = True

        Dim totalFrames As Double = If(v.IsRawSequence, v.RAWFiles.Count, v.NewDurationInSeconds * v.Framerate)
        Dim p As Process = Process.Start(info)
        Dim sErr As StreamReader = p.StandardError
        Dim nothingRead As Boolean = True
        Dim started As Nullable(Of DateTime)
        Dim startFrames As Integer = 0

        While Not sErr.EndOfStream
            nothingRead = False
            Dim line As String = sErr.ReadLine()
            If line.ToLower().Contains("frame=") AndAlso line.Contains("fps") AndAlso totalFrames > 0 Then
                line = line.Replace(" ", "")
                Dim frameText As String = line.Substring(line.IndexOf("frame=") + "frame=".Length)
                Dim frames As Integer = CInt(frameText.Substring(0, frameText.IndexOf("fps")))

                v.Progress = Math.Min(100, CInt(frames * 100 / totalFrames))
                ' The first status line only sets the baseline, so start-up time is left out of
                ' the per-frame speed.
                If started Is Nothing Then
                    started = Now
                    startFrames = frames
                ElseIf frames > startFrames Then
                    Dim msPerFrame As Double = (Now - started.Value).TotalMilliseconds / (frames - startFrames)
                    v.EncodingEstimatedSecs = CShort(Math.Min(Short.MaxValue, totalFrames * msPerFrame / 1000))
                    v.EncodingRemainingSecs = CShort(Math.Min(Short.MaxValue, Math.Max(0, totalFrames - frames) * msPerFrame / 1000))
                End If
            End If

            If v.RequestedCancel Then
                v.Progress = 0
                p.Kill()
                v.Encoding = False
                v.RequestedCancel = False
                p.Close()
                Return False
            End If
        End While
        If nothingRead Then
            If v.CannotConvertToPreset Is Nothing Then v.CannotConvertToPreset = New List(Of Preset)
            v.CannotConvertToPreset.Add(v.Preset)
        End If
        p.WaitForExit()
        p.Close()
        Return True
    End Function

    Private Sub BtnSetOutputFile_Click(sender As Object, e As EventArgs) Handles BtnSetOutputFile.Click
        Dim video As Video = Videos(DataGridView1.CurrentRow.Index)
        SaveFileDialog1.FileName = Path.GetFileName(video.EncodedFile)
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            video.EncodedFile = SaveFileDialog1.FileName
            TxtDestinationFile.Text = SaveFileDialog1.FileName
            ' Flagged so a later preset change keeps this path instead of the default one.
            video.EncodedFileManualSpecified = True
        End If
    End Sub

    Private Sub FPS_ValueChanged(sender As Object, e As EventArgs) Handles FPS.ValueChanged
        If Videos.Count > 0 Then Videos(DataGridView1.CurrentRow.Index).EncodingFramerate = Convert.ToDouble(FPS.Value)
    End Sub

    Private Sub Velocity_ValueChanged(sender As Object, e As EventArgs) Handles Velocity.ValueChanged
        If Videos.Count > 0 Then Videos(DataGridView1.CurrentRow.Index).EncodingVelocity = Convert.ToInt32(Velocity.Value)
    End Sub

    Private Sub ResizeA_Click(sender As Object, e As EventArgs) Handles ResizeA.Click
        ResizePictureBox(ThumbnailStart, {ResizeA1, ResizeA2, ResizeA3})
    End Sub

    Private Sub ResizeB_Click(sender As Object, e As EventArgs) Handles ResizeB.Click
        ResizePictureBox(ThumbnailEnd, {ResizeB1, ResizeB2, ResizeB3})
    End Sub

    ''' <summary>
    ''' Cycles Zoom, Normal, CenterImage and back to Zoom; the black one of the three marks shows
    ''' the current mode.
    ''' </summary>
    Public Sub ResizePictureBox(ByVal Pic As PictureBox, ByVal marks As PictureBox())
        Dim modes() As PictureBoxSizeMode = {PictureBoxSizeMode.Zoom, PictureBoxSizeMode.Normal, PictureBoxSizeMode.CenterImage}
        Dim mode As Integer = (Array.IndexOf(modes, Pic.SizeMode) + 1) Mod modes.Length
        Pic.SizeMode = modes(mode)
        For i As Integer = 0 To marks.Length - 1
            marks(i).BackColor = If(i = mode, Color.Black, Color.Gray)
        Next
    End Sub

    ''' <summary>
    ''' The chosen preset goes to every row: its cOutputs cell, the video's Preset and, unless
    ''' the user set one, its default output file. As_Original keeps the source frame rate.
    ''' </summary>
    Private Sub CmbCommonPreset_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCommonPreset.SelectedIndexChanged
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("cOutputs").Value = CmbCommonPreset.SelectedItem.ToString
            Videos(i).Preset = CmbCommonPreset.SelectedIndex
            If Not Videos(i).EncodedFileManualSpecified Then SetDefaultDestinationFile(Videos(i))
        Next
        If Videos.Count > 0 Then TxtDestinationFile.Text = Videos(DataGridView1.CurrentRow.Index).EncodedFile

        LblPreset.Text = CmbCommonPreset.SelectedItem.ToString
        If CmbCommonPreset.SelectedIndex = Preset.As_Original Then
            If Videos.Count > 0 Then FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)
            FPS.Enabled = False
        Else
            FPS.Enabled = True
            If Videos.Count > 0 Then FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).EncodingFramerate)
        End If
    End Sub

    Private Sub btnClearAllRowsPresets_Click(sender As Object, e As EventArgs) Handles btnClearAllRowsPresets.Click
        For Each row As DataGridViewRow In DataGridView1.Rows
            row.Cells("cOutputs").Value = ""
        Next
    End Sub

    Private Sub ChkMatrixToAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMatrixToAll.CheckedChanged
        If ChkMatrixToAll.Checked Then
            For Each video As Video In Videos
                video.ColormatrixIndex = cmbColormatrix.SelectedIndex
            Next
        End If
    End Sub

    Private Sub ChkMatrixToDefault_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMatrixToDefault.CheckedChanged
        If ChkMatrixToDefault.Checked Then
            My.Settings.ColormatrixConversion = cmbColormatrix.SelectedIndex
            My.Settings.Save()
        End If
    End Sub

    Private Sub ChkAspectToAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAspectToAll.CheckedChanged
        If ChkAspectToAll.Checked Then
            For Each video As Video In Videos
                video.AspectRatio = New Resolution(Nothing) With {.AspectRatio = CStr(CmbAspectRatio.SelectedItem)}
            Next
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        CmbResolutions.Enabled = CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' The checked output resolutions become the selected video's, which DataGridView1_SelectionChanged
    ''' checks again when the row is selected.
    ''' </summary>
    Private Sub CmbResolutions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbResolutions.SelectedIndexChanged
        If Videos.Count = 0 Then Exit Sub
        Dim chosen As New Resolutions
        For i As Integer = 0 To CmbResolutions.CheckBoxItems.Count - 1
            If CmbResolutions.CheckBoxItems(i).Checked Then
                chosen.Add(New Resolution(Nothing) With {.Resolution = Resolution.getResolutionFromStr(CmbResolutions.Items(i).ToString()).ToLower})
            End If
        Next
        Videos(DataGridView1.CurrentRow.Index).OutputResolutions = chosen
    End Sub

    ''' <summary>
    ''' Opens the selected row's image sequence in RAWConverter, whose Encode button writes it back
    ''' to this row.
    ''' </summary>
    Private Sub LblRaw_Click(sender As Object, e As EventArgs) Handles LblRaw.Click
        RAWConverter.MainWindowVideoIndex = DataGridView1.CurrentRow.Index
        ' GridBorra empties the grid and leaves the sequence's files in place. The sequence is
        ' loaded before the window shows, since its grid's handlers read it.
        RAWConverter.GridBorra()
        RAWConverter.LoadSequence(Videos(DataGridView1.CurrentRow.Index))
        RAWConverter.Show()
    End Sub

End Class
