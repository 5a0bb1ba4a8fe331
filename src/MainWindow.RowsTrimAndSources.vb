' Manages the main window's encode list. Each loaded clip becomes a grid row plus a Video appended
' to Videos in the same order, so row i and Videos(i) describe one clip, and handlers index Videos
' by DataGridView1.CurrentRow.Index. The trim scroll bars and frame boxes mirror each other and
' store the start and end frames on the current Video. They also restart a one-shot timer that
' redraws thumbnails once input pauses. BtnEncode_Click runs DoEncode off the UI thread while
' tiProgress polls Videos, and REDpre and CFpre rebuild a clip as a still-frame sequence once a
' completion flag reaches 2.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices

Imports System.Drawing.Drawing2D
Imports System.Management

Imports System.Net.WebRequestMethods
Imports System.Threading.Thread



Partial Public Class MainWindow
    Inherits Form

    ''' <summary>
    ''' Builds the output path from the source path by replacing the extension text with a preset
    ''' suffix and container, e.g. D:\clips\a.mov with Apple_ProRes_422 gives
    ''' D:\clips\a_DALRITEC_ProRes422.mov. Presets without a case leave EncodedFile as it was.
    ''' </summary>
    Public Sub SetDefaultDestinationFile(ByVal Video As Video)
        ' Only the extension at the end is cut, so a folder name holding the same text stays.
        Dim Stem As String = IO.Path.ChangeExtension(Video.File, Nothing)
        ' The enum value comes from the preset combo's index (see AddVideoRowWithInfo), so each
        ' case assumes the combo lists presets in enum order.
        Select Case Video.Preset 'SET DEFAULT OUTPUT FILE DESTINATION & FILENAME
            Case Preset.As_Original
                Video.EncodedFile = Stem & "_DALRITEC_ASORIG" & Video.Extension
            Case Preset.RAW_VIDEO
                Video.EncodedFile = Stem & "_DALRITEC_RAW_VIDEO.avi"
            Case Preset.Apple_ProRes_422
                Video.EncodedFile = Stem & "_DALRITEC_ProRes422.mov"
            Case Preset.Avid_DNxHD_220M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_220M.mov"
            Case Preset.Avid_DNxHD_175M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_175M.mov"
            Case Preset.Avid_DNxHD_145M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_145M.mov"
            Case Preset.Avid_DNxHD_100M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_100M.mov"
            Case Preset.Avid_DNxHD_90M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_90M.mov"
            Case Preset.Avid_DNxHD_60M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_60M.mov"
            Case Preset.Avid_DNxHD_36M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_36M.mov"
            Case Preset.XDCAM_HD_50M
                Video.EncodedFile = Stem & "_XDCAM_HD_50M.mxf"
            Case Preset.H264_H444
                Video.EncodedFile = Stem & "_H264_H444.mp4"
            Case Preset.H264_H422
                Video.EncodedFile = Stem & "_H264_H422.mp4"
            Case Preset.H264_BASE
                Video.EncodedFile = Stem & "_H264_BASE.mp4"
            Case Preset.H264_HQ
                Video.EncodedFile = Stem & "_H264_HQ.mp4"
            Case Preset.H264_PROXY
                Video.EncodedFile = Stem & "_H264_PROXY.mp4"
        End Select


        ' EncodedFile is already set at this point, so a failure to show it in the textbox does
        ' not stop the caller.
        Try
            TxtDestinationFile.Text = Video.EncodedFile
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Encode.Analyze fills the Video's properties. An invalid clip, or one wider than 1920 without
    ''' premium, returns before anything is added. Otherwise the grid row is added before the Video
    ''' is appended to Videos, which keeps grid and list positions aligned.
    ''' </summary>
    Public Sub AddVideoRowWithInfo(ByVal File As String) '-->> ADDS ROWS TO DATAGRID WITH ALL INFO AND SPECS FROM VIDEO FILE (READ BY MEDIAINFO)

        Dim Video As Video = New Video(File)

        Encode.Analyze(Video)

        If Not Video.IsValid Then
            Exit Sub
        End If

        Dim Row As New DataGridViewRow()
        Row.CreateCells(DataGridView1)

        ' This check runs after the row's cells are created but before the row is added, so a
        ' rejected clip leaves no trace in the grid or in Videos.
        If Video.ResolutionW > 1920 AndAlso My.Settings.VersionPremium < 1 Then
            MsgBox(" Resolutions higher than 1080p only available in pro and gold versions")
            Exit Sub
        End If

        Try
            Row.Cells(0).Value = CheckState.Checked
            Row.Cells(1).Value = Video.File
            Row.Cells(2).Value = Video.Duration

            Dim framerateText As String = ""
            ' A framerate that converts to False, such as zero, leaves the cell as empty text
            ' instead of showing 0.
            If Video.Framerate Then
                framerateText = Video.Framerate
            End If
            Row.Cells(3).Value = framerateText
            Row.Cells(4).Value = Video.Resolution
            If Video.ColorSpace IsNot Nothing Then
                Row.Cells(5).Value = Video.ColorSpace.ToUpper()
            End If
            If Video.Bitrate IsNot Nothing Then
                Row.Cells(6).Value = Video.Bitrate
            End If
            Row.Cells(7).Value = Video.Filesize
            ' Cell 8 shows the preset's display name, and cell 9 starts the progress at 0; the
            ' timer overwrites cell 9 later.
            Row.Cells(8).Value = CmbCommonPreset.Items(CmbCommonPreset.SelectedIndex).ToString
            Row.Cells(9).Value = 0

        Catch ex As Exception
        End Try

        DataGridView1.Rows.Add(Row)

        ' The combo index is stored directly as the Preset value, and SetDefaultDestinationFile
        ' then derives the output name from it.
        Video.Preset = CmbCommonPreset.SelectedIndex
        SetDefaultDestinationFile(Video)
        Video.ColormatrixIndex = ColormatrixIndex ' the saved default, read in MainWindow_Load

        Videos.Add(Video)
        EnableEditVideoOptions()

    End Sub


    ''' <summary>
    ''' Unlike AddVideoRowWithInfo, this skips analysis, the validity and resolution checks, the
    ''' preset cell and the colormatrix default. The clip must already carry its properties.
    ''' </summary>
    Public Sub AddRAWRowWithInfo(clip As Video) '-->> ADDS ROWS TO DATAGRID WITH ALL INFO AND SPECS FROM VIDEO FILE (READ BY MEDIAINFO)

        Dim Row As New DataGridViewRow()
        Row.CreateCells(DataGridView1)

        Try
            Row.Cells(0).Value = CheckState.Checked
            Row.Cells(1).Value = clip.File
            Row.Cells(2).Value = clip.Duration
            Row.Cells(3).Value = clip.Framerate
            Row.Cells(4).Value = clip.Resolution
            ' A Nothing ColorSpace throws here, leaving cells 6, 7 and 9 unset, but the row is
            ' still added below.
            Row.Cells(5).Value = clip.ColorSpace.ToUpper()
            Row.Cells(6).Value = clip.Bitrate
            Row.Cells(7).Value = clip.Filesize
            Row.Cells(9).Value = 0

        Catch ex As Exception
        End Try

        DataGridView1.Rows.Add(Row)

        clip.Preset = CmbCommonPreset.SelectedIndex
        SetDefaultDestinationFile(clip)

        Videos.Add(clip)

    End Sub

    Private Sub tiProgress_Tick(sender As Object, e As EventArgs) Handles tiProgress.Tick

        ' Stays True only if every video is encoding and has reached 100. A single video that is
        ' not yet encoding keeps the encode button disabled.
        Dim ProgressEnded = True

        If EncodingToFromCF Then
            pnlCF.Visible = True
            chkCineform.Enabled = False
        Else
            pnlCF.Visible = False
            chkCineform.Enabled = True
        End If


        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("cProgres").Value = Videos(i).Progress

            If Videos(i).Encoding AndAlso Videos(i).Progress < 100 Then
                ProgressEnded = False
            End If

            If Not Videos(i).Encoding Then
                ProgressEnded = False
            End If


            '**************************************** finito 
            If Videos(i).EncodingCompleteInSecs > 0 Or Videos(i).EncodingFinished Then
                ' Column 10 becomes the play link once a video reports a completion time or the
                ' finished flag, and progress is pinned to 100 whatever the last polled value was.
                DataGridView1.Item(10, i).Value = "PLAY"
                DataGridView1.Rows(i).Cells("cProgres").Value = 100
            End If
        Next

        If ProgressEnded Then
            BtnEncode.Enabled = True
            CmbCommonPreset.Enabled = True
        End If

        ' CancelTiProgress stops the polling timer, and the controls are re-enabled even if videos
        ' are still unfinished.
        If CancelTiProgress Then
            tiProgress.Enabled = False
            BtnEncode.Enabled = True
            CmbCommonPreset.Enabled = True
        End If

        ' The time labels follow the selected row. Elapsed time is the whole seconds from that
        ' video's EncodingStart to now; remaining and estimated times come from the video itself.
        If Videos.Count > 0 Then
            Dim i As Short = DataGridView1.CurrentRow.Index
            LblTime1Value.Text = Util.SecondsToTime(DateDiff(DateInterval.Second, Videos(DataGridView1.CurrentRow.Index).EncodingStart, Now))
            LblTime2Value.Text = Util.SecondsToTime(Videos(i).EncodingRemainingSecs)
            LblTime3Value.Text = Util.SecondsToTime(Videos(i).EncodingEstimatedSecs)
        End If

    End Sub


    Private Sub BtnEncode_Click(sender As Object, e As EventArgs) Handles BtnEncode.Click
        ' Only the currently selected row's outputs cell is checked, so other rows with empty
        ' outputs are not caught here.
        Dim Outputs As String = DataGridView1.Rows.Item(DataGridView1.CurrentCell.RowIndex).Cells("cOutputs").Value

        If Outputs = "" Then
            MsgBox("Outputs ?")
            Exit Sub
        End If

        cProgres.HeaderText = "Progress"

        ' Locking the preset combo and column 8 keeps presets fixed while DoEncode runs, and
        ' tiProgress unlocks them when every video has ended.
        BtnEncode.Enabled = False
        CmbCommonPreset.Enabled = False

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells(8).ReadOnly = True
        Next
        tiProgress.Enabled = True
        tiCheckh265.Enabled = True

        ' BeginInvoke runs DoEncode on a thread-pool thread, so this handler returns at once and
        ' the UI stays responsive while tiProgress polls Videos.
        Dim aDelegateEncode As New Action(AddressOf DoEncode)
        aDelegateEncode.BeginInvoke(Nothing, Nothing)
    End Sub


    Private Sub cmbColormatrix_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbColormatrix.SelectedIndexChanged
        If Videos.Count > 0 Then
            ' The choice applies only to the video of the selected row, since Videos shares the
            ' grid's row order.
            Videos(DataGridView1.CurrentRow.Index).ColormatrixIndex = cmbColormatrix.SelectedIndex
        End If
    End Sub

    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        For ii As Short = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(ii).Cells("cEncode").Value = True
        Next
    End Sub

    Private Sub BtnUnselect_Click(sender As Object, e As EventArgs) Handles BtnUnselect.Click
        For ii As Short = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(ii).Cells("cEncode").Value = False
        Next
    End Sub

    Public Sub DisableEditVideoOptions()
        Try
            Panel2.Enabled = False
            Panel3.Enabled = False
            Panel1.Enabled = False

            PnlOutput.Visible = False
            PnlPresetFpsVelocity.Enabled = False
            Label22.Enabled = False
            Label12.Enabled = False

            cmbColormatrix.Enabled = False
            CmbAspectRatio.Enabled = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The edit panels are enabled first, so an exception in the per-video part (empty Videos, no
    ''' current row) still leaves them usable. MainWindow_Resize re-lays out the form after
    ''' PnlOutput becomes visible.
    ''' </summary>
    Public Sub EnableEditVideoOptions()
        Try
            Panel2.Enabled = True
            Panel3.Enabled = True
            Panel1.Enabled = True

            PnlOutput.Visible = True
            PnlPresetFpsVelocity.Enabled = True
            MainWindow_Resize(Nothing, Nothing)
            Label22.Enabled = True
            Label12.Enabled = True

            cmbColormatrix.Enabled = True
            CmbAspectRatio.Enabled = True


            ' As_Original encodes at the source rate, so the box is locked to Framerate; other
            ' presets edit EncodingFramerate. CType rounds, e.g. 29.97 shows as 30.
            If Videos(DataGridView1.CurrentRow.Index).Preset = Preset.As_Original Then
                FPS.Value = CType(Videos(DataGridView1.CurrentRow.Index).Framerate, Integer)
                FPS.Enabled = False
            Else
                FPS.Enabled = True
                FPS.Value = CType(Videos(DataGridView1.CurrentRow.Index).EncodingFramerate, Integer)
            End If

            If Videos(DataGridView1.CurrentRow.Index).IsRawSequence Then
                LblRaw.Enabled = True
            Else
                LblRaw.Enabled = False
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' A one-shot timer: the handlers below restart it on each change, so thumbnails are drawn only
    ''' after input pauses, and it disables itself after one draw. The end label "( x )" is stripped
    ''' to "x" before being passed as a time.
    ''' </summary>
    Private Sub TIThumbnail_Tick(sender As Object, e As EventArgs) Handles TIThumbnail.Tick
        ShowThumbnailStart()
        ShowThumbnail(LblTimeEnd.Text.Trim.Replace("(", "").Replace(")", "").Replace(" ", ""), ThumbnailEnd) 'End
        TIThumbnail.Enabled = False
        If pnlPreviews.Visible Then ponPreviews()
    End Sub

    Private Sub HScrollBar1_MouseUp(sender As Object, e As MouseEventArgs) Handles HScrollBar1.MouseUp
    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The end controls' minimum stays one frame past the start, so the end can never be set at
        ' or before the start; with start 100, the end must be at least 101.
        HScrollBar2.Minimum = HScrollBar1.Value + 1
        FrameEnd.Minimum = HScrollBar1.Value + 1

        If FrameStart.Maximum < HScrollBar1.Value Then
            FrameStart.Maximum = HScrollBar1.Maximum
        End If

        ' Setting FrameStart.Value raises Framestart_ValueChanged, which repeats the bound and
        ' EncodingStartAt updates and restarts the thumbnail timer.
        FrameStart.Value = HScrollBar1.Value

        ' Seconds are the frame divided by the rounded framerate: frame 250 at 25 fps gives 10,
        ' and at 29.97 fps the divisor becomes 30.
        LblTimeStart.Text = "( " & Util.SecondsToTime(HScrollBar1.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        Videos(DataGridView1.CurrentRow.Index).EncodingStartAt = HScrollBar1.Value
    End Sub

    Private Sub HScrollBar2_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar2.Scroll
        If FrameEnd.Maximum < HScrollBar2.Value Then
            FrameEnd.Maximum = HScrollBar2.Maximum
        End If

        FrameEnd.Value = HScrollBar2.Value

        LblTimeEnd.Text = "( " & Util.SecondsToTime(HScrollBar2.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        Videos(DataGridView1.CurrentRow.Index).EncodingEndAt = HScrollBar2.Value

        TIThumbnail.Enabled = False
        ' Turning the timer off then on restarts its interval, delaying the thumbnail redraw until
        ' scrolling stops.
        TIThumbnail.Enabled = True
    End Sub

    Private Sub Framestart_ValueChanged(sender As Object, e As EventArgs) Handles FrameStart.ValueChanged
        HScrollBar1.Value = FrameStart.Value
        ' Repeats the start handler's bounds because typing in the box changes the start without a
        ' scroll event.
        HScrollBar2.Minimum = HScrollBar1.Value + 1
        FrameEnd.Minimum = HScrollBar1.Value + 1
        Videos(DataGridView1.CurrentRow.Index).EncodingStartAt = HScrollBar1.Value
        LblTimeStart.Text = "( " & Util.SecondsToTime(HScrollBar1.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        TIThumbnail.Enabled = False
        TIThumbnail.Enabled = True
    End Sub

    Private Sub FrameEnd_ValueChanged(sender As Object, e As EventArgs) Handles FrameEnd.ValueChanged
        HScrollBar2.Value = FrameEnd.Value
        Videos(DataGridView1.CurrentRow.Index).EncodingEndAt = HScrollBar2.Value
        LblTimeEnd.Text = "( " & Util.SecondsToTime(HScrollBar2.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        TIThumbnail.Enabled = False
        TIThumbnail.Enabled = True
    End Sub


    Public Sub REDpre(VIDEO As Video)

        ' The stills folder is emptied first so that only frames from this clip are collected
        ' after the wait.
        If Directory.Exists(myLocalAppDataFolder & "\temp\Dalritec\redstills\") Then
            Directory.Delete(myLocalAppDataFolder & "\temp\Dalritec\redstills\", True)
        End If
        Directory.CreateDirectory(myLocalAppDataFolder & "\temp\Dalritec\redstills\")

        Sleep(1000)
        Do While Not Directory.Exists(myLocalAppDataFolder & "\temp\Dalritec\redstills\")
            Sleep(100)
        Loop

        RedFile = VIDEO.File
        RedFilename = VIDEO.Filename.ToString.Replace(VIDEO.Extension, "")
        ' This method only sets the flag to 1 and waits; the loop below ends only when
        ' RedToDpxCompleted becomes 2, which nothing in this method does. EncodingToFromCF makes
        ' tiProgress show pnlCF.
        RedToDpxCompleted = 1
        EncodingToFromCF = True

        Dim x As Integer = 1
        ' The progress only animates: x counts from 1 and bumps the progress at 35, so roughly
        ' every 3.4 seconds; it wraps to 1 at 100. The progress test therefore never ends the
        ' loop.
        Do While (VIDEO.Progress <= 100 And Not RedToDpxCompleted = 2)
            Sleep(100)
            x += 1
            If x >= 35 Then
                VIDEO.Progress += 1
                x = 1
            End If
            If VIDEO.Progress >= 100 Then
                VIDEO.Progress = 1
                x = 1
            End If
        Loop

        RedVideo = VIDEO

        RedVideo.RAWFiles = New List(Of RAWFile)
        Dim stillsFolder As DirectoryInfo = New DirectoryInfo(myLocalAppDataFolder & "\temp\Dalritec\redstills\")
        ' Stills are added in the order GetFiles returns them, without sorting.
        For Each stillFile In stillsFolder.GetFiles()
            Call AddREDStill(stillFile.FullName)
        Next

        ' PreparaREDVideo clears File, so the source path saved in RedFile is written back
        ' afterwards.
        PreparaREDVideo()


        VIDEO = RedVideo
        VIDEO.File = RedFile

    End Sub

    Public Sub AddREDStill(ByVal File As String)

        RedVideo.RAWFiles.Add(New RAWFile(File))

    End Sub

    ''' <summary>
    ''' Valid only if every still passes IsValidForVideoEncode, so an empty list stays valid.
    ''' Duration is count divided by the default framerate, rounded: 240 stills at 24 give 10
    ''' seconds.
    ''' </summary>
    Public Sub PreparaREDVideo()
        RedVideo.IsValid = True

        For i As Integer = 0 To RedVideo.RAWFiles.Count - 1
            If Not RedVideo.RAWFiles(i).IsValidForVideoEncode Then
                RedVideo.IsValid = False
            End If
        Next

        RedVideo.Framerate = My.Settings.RAWDefaultFramerate
        RedVideo.EncodingFramerate = My.Settings.RAWDefaultFramerate
        RedVideo.Duration = Util.SecondsToTime(CInt((RedVideo.RAWFiles.Count) / RedVideo.Framerate))
        RedVideo.File = ""
        RedVideo.IsRawSequence = True
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread started by CFpre, converting CFFile into frames using the CPU
    ''' core count chosen in the form.
    ''' </summary>
    Public Sub CFToDpx()
        Dim cfConverter As cf = New cf
        CFToDpxCompleted = 1
        Try
            cfConverter.ConvertCFToDpx(CFFile, CFFilename, CPUCores.Value)
        Finally
            CFToDpxCompleted = 2 ' also when the conversion throws, so CFpre's wait ends
        End Try

    End Sub

    Public Sub AddCFFrame(ByVal File As String)

        CFVideo.RAWFiles.Add(New RAWFile(File))

    End Sub

    ''' <summary>
    ''' Timing is copied from the source video rather than derived from the frame count, unlike
    ''' PreparaREDVideo.
    ''' </summary>
    Public Sub PreparaCFVideo(VIDEO As Video)
        CFVideo.IsValid = True

        For i As Integer = 0 To CFVideo.RAWFiles.Count - 1
            If Not CFVideo.RAWFiles(i).IsValidForVideoEncode Then
                CFVideo.IsValid = False
            End If
        Next

        CFVideo.Framerate = VIDEO.Framerate
        CFVideo.EncodingFramerate = VIDEO.EncodingFramerate
        CFVideo.Duration = VIDEO.Duration
        CFVideo.File = ""
        CFVideo.IsRawSequence = True
    End Sub

    Public Sub CFpre(VIDEO As Video)

        If Directory.Exists(myLocalAppDataFolder & "\temp\Dalritec\cf\") Then
            Directory.Delete(myLocalAppDataFolder & "\temp\Dalritec\cf\", True)
        End If
        Directory.CreateDirectory(myLocalAppDataFolder & "\temp\Dalritec\cf\")
        Do While Not Directory.Exists(myLocalAppDataFolder & "\temp\Dalritec\cf\")
            Sleep(100)
        Loop

        Sleep(1000)

        CFFile = VIDEO.File
        CFFilename = VIDEO.Filename.ToString.Replace(VIDEO.Extension, "")

        ' Resetting the flag before starting the worker means a 2 left over from an earlier
        ' conversion cannot end the wait below at once.
        CFToDpxCompleted = 1
        Dim adelegateConvert = New Action(AddressOf CFToDpx)
        adelegateConvert.BeginInvoke(Nothing, Nothing)

        EncodingToFromCF = True
        Dim x As Integer = 1
        ' Same placeholder progress as REDpre: the loop exits only when CFToDpx's Finally sets the
        ' flag to 2.
        Do While (VIDEO.Progress <= 100 And Not CFToDpxCompleted = 2)
            Sleep(100)
            x += 1
            If x >= 35 Then
                VIDEO.Progress += 1
                x = 1
            End If
            If VIDEO.Progress >= 100 Then
                VIDEO.Progress = 1
                x = 1
            End If
        Loop

        CFVideo = VIDEO

        CFVideo.RAWFiles = New List(Of RAWFile)
        Dim framesFolder As DirectoryInfo = New DirectoryInfo(myLocalAppDataFolder & "\temp\Dalritec\cf\")
        ' Name order matters only if frame names are padded: otherwise frame10 sorts before
        ' frame2.
        For Each frameFile In framesFolder.GetFiles().OrderBy(Function(f) f.Name) ' in name order, as on Windows
            Call AddCFFrame(frameFile.FullName)
        Next

        PreparaCFVideo(VIDEO)


        ' PreparaCFVideo clears File, so the original path kept in CFFile is restored last.
        VIDEO = CFVideo
        VIDEO.File = CFFile

    End Sub

End Class
