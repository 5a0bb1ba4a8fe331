' Builds and runs ffmpeg or ffmbc command lines that convert each listed video to a chosen preset,
' and keeps the form's detail controls in step with the selected video. EncodeVideo walks the grid
' rows in order and builds arguments from each Video's cut points, speed, framerate and preset. It
' then reads the encoder's stderr to update progress, time estimates and cancellation on the
' shared Videos list. The detail panel, the thumbnail helpers and the change handlers read and
' write the Video at DataGridView1.CurrentRow, so that row must exist whenever Videos is
' non-empty. Thumbnails are extracted by short synchronous encoder runs into a temp file and then
' loaded into a PictureBox.
Imports System.Diagnostics
Imports System.IO
Imports System.Text
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members are cast directly from CmbCommonPreset.SelectedIndex, so the combo's item order must
    ''' match this order, with As_Original at index 0.
    ''' </summary>
    Public Enum Preset
        As_Original
        Apple_ProRes_4444
        Apple_ProRes_422_HQ
        Apple_ProRes_422
        Apple_ProRes_422_LT
        Apple_ProRes_422_Proxy
        Avid_DNxHD_220M
        Avid_DNxHD_175M
        Avid_DNxHD_90M
        Avid_DNxHD_60M
        XDCAM_HD_50M
    End Enum



    ''' <summary>
    ''' Encodes rows one after another and blocks until each encoder process closes its stderr. Rows
    ''' already at Progress 100 are skipped, so a second run resumes only the unfinished or
    ''' cancelled ones. It returns True in every case.
    ''' </summary>
    Public Function EncodeVideo() As Boolean
        Dim Arguments As String = ""
        CancelTiProgress = False
        For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
            Encoding = True
            Me.DataGridView1.Rows(i).Selected = True

            CurrentVideoEncoding = i
            If Videos(i).Progress >= 100 Then Continue For
            Videos(i).EncodingStart = DateAndTime.Now
            Dim v As Video = Videos(i)


            'Encoding info
            Dim info As New ProcessStartInfo() With {.FileName = _ffmpeg}

            'resizing?
            Dim rez As String = ""
            ' Only rescales DNxHD and XDCAM output. If the preset lists allowed sizes and the
            ' source size is not among them, the height picks the target. For example, 640x480
            ' first gets 1920x1080 and is then overridden to 1280x720. 1280x720 gets 1920x1080. A
            ' height of 1080 or more gets no -s.
            For j As Integer = 0 To PresetResolutions.Count - 1
                If PresetResolutions(j).Name = v.Preset Then
                    If PresetResolutions(j).Resolutions <> "" Then
                        If PresetResolutions(j).Resolutions.Split(","c).Contains(v.ResolutionW & "x" & v.ResolutionH) Then
                            'nada
                        Else
                            If v.ResolutionH < 1080 Then rez = " -s 1920x1080"
                            If v.ResolutionH < 720 Then rez = " -s 1280x720"

                        End If
                    End If

                End If

            Next


            'ffmpeg command
            Dim cHoraOrigen As String = " "
            Dim cHoraFin As String = " "

            ' EncodingStartAt and EncodingEndAt are frame numbers. Dividing by the framerate gives
            ' seconds. For example, a start of 250 at 25 fps gives -ss for 10 s.
            If v.EncodingStartAt > 0 Then cHoraOrigen = " -ss " & Util.SecondsToTime2Digit(Math.Round((v.EncodingStartAt / CInt(v.Framerate)), 2))

            Arguments = " -i """ & v.File & """"

            ' -t is a duration, not an end time. With an end of 750 and a start of 250 at 25 fps
            ' it becomes 30 - 10 = 20. Replacing the comma keeps the decimal point valid under
            ' comma-decimal cultures.
            If v.EncodingEndAt < (v.Framerate * v.DurationInSeconds) Then
                cHoraFin = " -t " & Math.Round((v.EncodingEndAt / v.Framerate) - ((v.EncodingStartAt) / v.Framerate), 2).ToString().Replace(",", ".")
            End If

            ' The -ss option sits before -i, so the seek is applied to the input.
            Arguments = cHoraOrigen & Arguments & cHoraFin & " -threads " & CPUCores.Value.ToString() & " -y "
            ' -r is only added when the whole-number rates differ, so 29.97 against 30 after
            ' rounding adds nothing.
            If CInt(v.Framerate) <> CInt(v.EncodingFramerate) Then
                Arguments &= " -r " & v.EncodingFramerate.ToString(Globalization.CultureInfo.InvariantCulture)
            End If

            ' Velocity is a percentage. For 200, video gets setpts=0.5*PTS and audio gets
            ' atempo=2. The audio factor is rounded to one decimal place.
            If v.EncodingVelocity <> 100 Then
                Arguments &= " -vf ""setpts=" & Math.Round(100 / v.EncodingVelocity, 2).ToString.Replace(",", ".") & "*PTS"" -af ""atempo=" & Math.Round(v.EncodingVelocity / 100, 1).ToString.Replace(",", ".") & """ "
            End If
            Dim _Audio As String = ""
            Dim _Video As String = ""
            ' Stream copy is only possible at normal speed. Any speed change needs the filters
            ' above, which require re-encoding.
            If v.EncodingVelocity = 100 Then _Audio = " -acodec copy "
            If v.EncodingVelocity = 100 Then _Video = " -c:v copy "

            info.Arguments = Arguments

            Select Case v.Preset
                Case Preset.As_Original
                    ' As_Original keeps the container choice from EncodedFile's extension. At a
                    ' non-100 velocity no codec is named, so the encoder's defaults apply.
                    info.Arguments &= _Video & _Audio & " """ & v.EncodedFile & """"
                Case Preset.Apple_ProRes_4444
                    info.Arguments &= " -vcodec prores  -pix_fmt yuv444p10 " & _Audio & " """ & v.EncodedFile & """"
                    ' The 4444 profile uses the ffmbc binary, while the other ProRes cases keep
                    ' the ffmpeg set at creation.
                    info.FileName = _ffmbc
                Case Preset.Apple_ProRes_422_HQ
                    info.Arguments &= " -vcodec prores -profile:v 3 " & _Audio & " """ & v.EncodedFile & """"
                Case Preset.Apple_ProRes_422
                    info.Arguments &= " -vcodec prores -profile:v 2 " & _Audio & " """ & v.EncodedFile & """"
                Case Preset.Apple_ProRes_422_LT
                    info.Arguments &= " -vcodec prores -profile:v 1 " & _Audio & " """ & v.EncodedFile & """"
                Case Preset.Apple_ProRes_422_Proxy
                    info.Arguments &= " -vcodec prores -profile:v 0 " & _Audio & " """ & v.EncodedFile & """"
                Case Preset.Avid_DNxHD_220M
                    info.Arguments &= rez & " -vcodec dnxhd -b:v 220000k " & _Audio & " """ & v.EncodedFile & """"
                    info.FileName = _ffmpeg
                Case Preset.Avid_DNxHD_175M
                    info.Arguments &= rez & " -vcodec dnxhd -b:v 175000k " & _Audio & " """ & v.EncodedFile & """"
                    info.FileName = _ffmpeg
                Case Preset.Avid_DNxHD_90M
                    info.Arguments &= rez & " -vcodec dnxhd -b:v 100000k " & _Audio & " """ & v.EncodedFile & """"
                    info.FileName = _ffmpeg
                Case Preset.Avid_DNxHD_60M
                    info.Arguments &= rez & " -vcodec dnxhd -b:v 60000k " & _Audio & " """ & v.EncodedFile & """"
                    info.FileName = _ffmpeg
                Case Preset.XDCAM_HD_50M
                    ' Ignores the copy flag and always writes 24-bit PCM, 48 kHz, one channel,
                    ' with the source framerate forced.
                    info.Arguments &= rez & " -r " & v.Framerate.ToString(Globalization.CultureInfo.InvariantCulture) & " -flags +ildct+ilme -tff -target xdcamhd422 -acodec pcm_s24le -ar 48000 -ac 1 """ & v.EncodedFile & """"
                    'mxf has to be real framerate, and interlaced
                    info.FileName = _ffmbc
            End Select


            ' Stderr must be redirected because progress is parsed from the encoder's stderr lines
            ' below.
            info.UseShellExecute = False
            info.RedirectStandardError = True
            info.CreateNoWindow = True

            'Start process
            Dim p As Process = Process.Start(info)
            Videos(i).Encoding = True
            Dim sErr As StreamReader = p.StandardError
            Dim reading As Boolean = True
            Dim S As String

            Dim started As Nullable(Of DateTime)
            Dim iStartFrames As Integer = 0
            Dim iStartTime As Long = 0

            ' The loop runs until the encoder closes stderr, which normally happens when it exits.
            ' Cancellation is only checked after a line arrives.
            While Not sErr.EndOfStream

                ' The flag stays True only if stderr produced no line at all. In that case the
                ' preset is recorded after the loop as unconvertible for this video.
                reading = False

                S = sErr.ReadLine()
                If S.ToLower().Contains("frame=") Then
                    ' Removing spaces turns "frame=  123 fps= 25 q=2.0" into
                    ' "frame=123fps=25q=2.0". This assumes "frame=" starts the line, so the frame
                    ' count runs from index 6 up to "fps" (here "123").
                    S = S.Replace(" ", "")

                    Dim ifps As Int32 = S.IndexOf("fps")
                    Dim iq As Int32 = S.IndexOf("q=")
                    S = S.Substring(0, iq)

                    Dim frames As String = S.ToLower().Substring(S.ToLower().IndexOf("frame=") + "frame=".Length, ifps - "frame=".Length)
                    ' Progress is measured against the cut's frame count. For example, 500 frames
                    ' of a 40 s cut at 25 fps is 500*100/1000 = 50, clamped to 100.
                    Dim Progress As Integer = CInt(CDbl(frames) * 100 / (v.NewDurationInSeconds * v.Framerate))
                    If Progress > 100 Then Progress = 100

                    Videos(i).Progress = Progress
                    ' The first progress line only sets the baseline frame and time, so startup
                    ' delay is not counted in the speed estimate.
                    If started Is Nothing Then
                        started = Now
                        iStartFrames = CShort(frames)
                        iStartTime = CDate(started).Ticks
                    Else

                        'velocity
                        Dim framesEncoded As Integer = frames - iStartFrames
                        Dim nowDt As DateTime = Now
                        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds.
                        Dim MillisecondsPassed As Long = (nowDt.Ticks - iStartTime) / 10000
                        Dim msPerFrame As Long = MillisecondsPassed / Math.Max(framesEncoded, 1) ' no frame yet since the first line

                        Dim TotalFrames As Integer = v.NewDurationInSeconds * v.Framerate
                        ' Example: 100 frames in 2000 ms gives 20 ms per frame. For 1000 total
                        ' frames the estimate is 20 s, and at frame 600 about 8 s remain.
                        Dim MsTotal As Long = TotalFrames * msPerFrame
                        Dim MSRemain As Long = (TotalFrames - CDbl(frames)) * msPerFrame

                        v.EncodingEstimatedSecs = MsTotal / 1000
                        v.EncodingRemainingSecs = MSRemain / 1000
                    End If
                End If

                ' On cancel the row's progress is reset to 0 and the process is killed, so the
                ' next run encodes the row again from the start.
                If Videos(i).RequestedCancel = True Then
                    Arguments = ""
                    Videos(i).Progress = 0
                    p.Kill()
                    Videos(i).Encoding = False
                    Exit While
                End If

            End While
            If reading = True Then v.CannotConvertToPreset.Add(v.Preset)
            Videos(i).Encoding = False
            Videos(i).EncodingEnd = DateAndTime.Now
            ' Completion time and the finished flag are set only for runs that were not cancelled.
            ' The cancel request is cleared after this so it does not carry over to the next run.
            If Videos(i).RequestedCancel = False Then
                Videos(i).EncodingCompleteInSecs = DateAndTime.DateDiff(DateInterval.Second, Videos(i).EncodingStart, Videos(i).EncodingEnd)
                Videos(i).EncodingFinished = True
            End If
            Videos(i).RequestedCancel = False
            p.WaitForExit()
            p.Close()
        Next

        ' CancelTiProgress stays False for the whole batch and becomes True only once every row
        ' has been processed.
        Encoding = False
        CancelTiProgress = True

        Return True
    End Function

    Public Sub ShowVideoInfo(ByVal SelectedRow As Int16)

        ' Shows how long the selected row's last completed encode took. It does nothing when the
        ' list is empty.
        If Videos.Count > 0 Then LblTime3Value.Text = Util.SecondsToTime(Videos(SelectedRow).EncodingCompleteInSecs)

    End Sub

    Public Sub PutVideoDetailPanels(Video As Video)



        'frames
        'starts
        Try
            ' Range setup is wrapped in Try so that a rejected range or value does not stop the
            ' rest of the panel from filling. Frame counts are framerate times duration.
            HScrollBar1.Minimum = 0
            FrameStart.Minimum = HScrollBar1.Minimum
            HScrollBar1.Maximum = Video.Framerate * Video.DurationInSeconds 'Frame final 
            HScrollBar1.Value = 0


        Catch ex As Exception

        End Try
        ' A start of 0 means "from the beginning", so only the else branch resets FrameStart's
        ' range and the start label.
        If Video.EncodingStartAt > 0 Then
            HScrollBar1.Value = Video.EncodingStartAt
            FrameStart.Value = Video.EncodingStartAt

        Else

            FrameStart.Maximum = CInt(Video.Framerate * Video.DurationInSeconds)
            FrameStart.Value = HScrollBar1.Value
            LblTimeStart.Text = "( " & Util.SecondsToTime((HScrollBar1.Value / CInt(Video.Framerate))) & " )"
        End If

        'ended  
        Try
            ' The end bar's minimum is the start position, so the end cannot be placed before the
            ' start.
            HScrollBar2.Minimum = HScrollBar1.Value
            FrameEnd.Minimum = HScrollBar2.Minimum

            HScrollBar2.Maximum = Video.Framerate * Video.DurationInSeconds
        Catch ex As Exception

        End Try
        ' An end below the total frame count is a user-set cut point. Otherwise the end control
        ' shows the full length.
        If Video.EncodingEndAt < CInt(Video.Framerate * Video.DurationInSeconds) Then
            HScrollBar2.Value = Video.EncodingEndAt
            FrameEnd.Value = Video.EncodingEndAt
        Else
            FrameEnd.Minimum = 0
            FrameEnd.Maximum = CInt(Video.Framerate * Video.DurationInSeconds)
            FrameEnd.Value = CInt(Video.Framerate * Video.DurationInSeconds)
        End If
        LblTimeEnd.Text = "( " & Util.SecondsToTime((HScrollBar2.Value / CInt(Video.Framerate))) & " )"
        TxtDestinationFile.Text = Video.EncodedFile
        ' Setting these values raises FPS_ValueChanged and Velocity_ValueChanged, which write them
        ' back to the video of the grid's current row.
        FPS.Value = CInt(Video.EncodingFramerate)
        Velocity.Value = CInt(Video.EncodingVelocity)
    End Sub

    Public Sub ShowThumbnailStart()
        Dim converter As New ProcessStartInfo() With {.FileName = _ffmpeg}

        Dim ThumbnailStartFile As String = myLocalAppDataFolder & "\temp\DalritecThumbnailStart.jpg"
        ' Strips the parentheses and spaces from the label text "( t )" to reuse t as the seek
        ' position. It then writes a single 320x240 JPEG frame, overwriting the previous one.
        converter.Arguments = "  -ss " & LblTimeStart.Text.Trim.Replace("(", "").Replace(")", "").Replace(" ", "") & " -i """ & Videos(Me.DataGridView1.CurrentRow.Index).File & """ -f mjpeg -t 1 -r 1 -y -s 320x240 """ & ThumbnailStartFile & """"

        converter.UseShellExecute = False
        converter.RedirectStandardError = True
        converter.CreateNoWindow = True
        Dim p As Process = Process.Start(converter)
        ' The code waits for the encoder to exit so the JPEG is complete before the PictureBox
        ' points at it.
        p.WaitForExit()
        p.Close()

        ThumbnailStart.ImageLocation = ThumbnailStartFile
    End Sub

    ''' <summary>
    ''' Works like ShowThumbnailStart, but takes the seek position and target box from the caller
    ''' and loads the image synchronously into that box.
    ''' </summary>
    Public Sub ShowThumbnail(ByVal Position As String, ByVal Pic As PictureBox)
        Dim converter As New ProcessStartInfo() With {.FileName = _ffmpeg}
        Dim ThumbnailFile As String = myLocalAppDataFolder & "\temp\DalritecThumbnailPos.jpg"
        converter.Arguments = "  -ss " & Position & " -i """ & Videos(Me.DataGridView1.CurrentRow.Index).File & """ -f mjpeg -t 1 -r 1 -y -s 320x240 """ & ThumbnailFile & """"
        converter.UseShellExecute = False
        converter.RedirectStandardError = True
        converter.CreateNoWindow = True
        Dim p As Process = Process.Start(converter)
        p.WaitForExit()
        p.Close()

        Pic.Load(ThumbnailFile)

    End Sub

    Private Sub ResizeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResizeA.Click
        ResizePictureBox(ThumbnailStart)

    End Sub

    Private Sub ResizeB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResizeB.Click
        ResizePictureBox(ThumbnailEnd)

    End Sub

    ''' <summary>
    ''' Cycles the size mode Zoom, then Normal, then CenterImage, then back to Zoom. The three
    ''' swatches mark the current mode in black: 1 for Zoom, 2 for Normal, 3 for CenterImage. Which
    ''' swatch set changes depends on the control's Name, and other size modes are left unchanged.
    ''' </summary>
    Public Sub ResizePictureBox(ByVal Pic As PictureBox)

        If Pic.SizeMode = PictureBoxSizeMode.Zoom Then
            Pic.SizeMode = PictureBoxSizeMode.Normal
            If Pic.Name = "ThumbnailStart" Then
                ResizeA1.BackColor = Color.Gray
                ResizeA2.BackColor = Color.Black
                ResizeA3.BackColor = Color.Gray
            End If
            If Pic.Name = "ThumbnailEnd" Then
                ResizeB1.BackColor = Color.Gray
                ResizeB2.BackColor = Color.Black
                ResizeB3.BackColor = Color.Gray
            End If
        ElseIf Pic.SizeMode = PictureBoxSizeMode.Normal Then
            Pic.SizeMode = PictureBoxSizeMode.CenterImage
            If Pic.Name = "ThumbnailStart" Then
                ResizeA1.BackColor = Color.Gray
                ResizeA2.BackColor = Color.Gray
                ResizeA3.BackColor = Color.Black
            End If
            If Pic.Name = "ThumbnailEnd" Then
                ResizeB1.BackColor = Color.Gray
                ResizeB2.BackColor = Color.Gray
                ResizeB3.BackColor = Color.Black
            End If
        ElseIf Pic.SizeMode = PictureBoxSizeMode.CenterImage Then
            Pic.SizeMode = PictureBoxSizeMode.Zoom
            If Pic.Name = "ThumbnailStart" Then
                ResizeA1.BackColor = Color.Black
                ResizeA2.BackColor = Color.Gray
                ResizeA3.BackColor = Color.Gray
            End If
            If Pic.Name = "ThumbnailEnd" Then
                ResizeB1.BackColor = Color.Black
                ResizeB2.BackColor = Color.Gray
                ResizeB3.BackColor = Color.Gray
            End If

        End If
    End Sub

    Private Sub BtnSetOutputFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetOutputFile.Click

        SaveFileDialog1.FileName = System.IO.Path.GetFileName(Videos(Me.DataGridView1.CurrentRow.Index).EncodedFile)
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Marking the file as manually chosen stops later preset changes from replacing it
            ' with a default name.
            Videos(Me.DataGridView1.CurrentRow.Index).EncodedFile = SaveFileDialog1.FileName
            TxtDestinationFile.Text = SaveFileDialog1.FileName
            Videos(Me.DataGridView1.CurrentRow.Index).EncodedFileManualSpecified = True
        End If

    End Sub


    Private Sub FPS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FPS.ValueChanged
        ' The guard skips the update while the list is empty. Otherwise the value goes to the
        ' current row's video, which EncodeVideo compares with the source rate.
        If Videos.Count > 0 Then Videos(Me.DataGridView1.CurrentRow.Index).EncodingFramerate = Convert.ToDouble(FPS.Value)

    End Sub

    Private Sub Velocity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Velocity.ValueChanged
        ' Stored as a percentage. 100 means normal speed and allows stream copy in EncodeVideo.
        If Videos.Count > 0 Then Videos(Me.DataGridView1.CurrentRow.Index).EncodingVelocity = Convert.ToInt32(Velocity.Value)

    End Sub


    ''' <summary>
    ''' Applies the selected preset to every row and rebuilds default destination names. Names the
    ''' user chose manually are left alone.
    ''' </summary>
    Private Sub CmbCommonPreset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCommonPreset.SelectedIndexChanged
        For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
            Dim row As DataGridViewRow = DataGridView1.Rows(i)
            row.Cells("cOutput").Value = Presets(Me.CmbCommonPreset.SelectedIndex).ToString()
            Videos(i).Preset = DirectCast(sender, ComboBox).SelectedIndex
            If Videos(i).EncodedFileManualSpecified <> True Then SetDefaultDestinationFile(Videos(i))
            If Me.DataGridView1.CurrentRow.Index = i Then
                TxtDestinationFile.Text = Videos(Me.DataGridView1.CurrentRow.Index).EncodedFile
            End If
        Next

        LblPreset.Text = Me.CmbCommonPreset.SelectedItem.ToString
        ' Index 0 is As_Original. The FPS box is reset to the source rate and locked, so through
        ' FPS_ValueChanged the current video gets no -r change.
        If CmbCommonPreset.SelectedIndex = 0 Then
            If Videos.Count > 0 Then FPS.Value = CInt(Videos(Me.DataGridView1.CurrentRow.Index).Framerate)
            FPS.Enabled = False
        Else
            FPS.Enabled = True
            If Videos.Count > 0 Then FPS.Value = CInt(Videos(Me.DataGridView1.CurrentRow.Index).EncodingFramerate)
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
