' Through the bundled converter's stand-in: adding a video file, its start
' thumbnail, and encoding a trimmed clip to several output presets.
Public Class VideoTests

    <Fact>
    Public Sub AddingAVideoGivesARowWithItsDetails()
        ClearRows()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ' The clip's folder name holds its extension too; only the file's own name changes.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(Clip), "takes.mp4 folder")).FullName
        ' The copy keeps the name clip.mp4 in a folder whose name ends in .mp4, so the expected
        ' output below shows the suffix is added to the file name, not the folder.
        Dim copy As String = Path.Combine(folder, "clip.mp4")
        File.Copy(Clip, copy, True)
        OnUi(Sub()
                 ' The preset is chosen before the add, because the expected encoded name carries
                 ' H264_BASE.
                 window.CmbCommonPreset.SelectedIndex = Dalritec.MainWindow.Preset.H264_BASE
                 window.AddVideoRowWithInfo(copy)
                 Dim row As DataGridViewRow = window.DataGridView1.Rows(0)
                 Assert.Equal(1, window.DataGridView1.Rows.Count)
                 ' The clip is 4 s, 25 fps, 320x240; the resolution cell is only checked for its
                 ' prefix.
                 Assert.Equal("00:00:04", row.Cells("cDuration").Value)
                 Assert.Equal("25", CStr(row.Cells("cFramerate").Value))
                 Assert.StartsWith("320x240", CStr(row.Cells("cResolution").Value))
                 Assert.Equal(Path.Combine(folder, "clip_H264_BASE.mp4"), window.Videos(0).EncodedFile)
                 ' Main writes SavedMatrix to the settings before the first show, and a newly
                 ' added video takes it as its colour matrix index.
                 Assert.Equal(SavedMatrix, window.Videos(0).ColormatrixIndex)
             End Sub)
    End Sub

    <Fact>
    Public Sub AddOffersTheVideoTypesAndAddsThePickedFile()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ClearRows()
        Dim types As String = ""
        OnUi(Sub()
                 ' The user reads "Files of type", types the clip's name and presses Open.
                 AnswerNextFileDialog(Clip, "Open", Sub(controls) types = FilesOfType(controls))
                 UserDoes(window.AddToolStripMenuItem, "OnClick", EventArgs.Empty)
             End Sub)
        Assert.Contains("Supported Video Sources (*.avi;*.mp4;", types)
        ' The row's file must be exactly the typed path.
        Assert.Equal({Clip}, OnUi(Function() window.Videos.Select(Function(v) CStr(v.File)).ToArray()))
    End Sub

    <Fact>
    Public Sub AFileTheConverterCannotReadAddsNoRow()
        ClearRows()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        Dim broken As String = Path.Combine(Path.GetDirectoryName(Clip), "broken.mp4")
        ' A text file with a .mp4 extension passes the extension but not the converter.
        File.WriteAllText(broken, "not a video")
        OnUi(Sub() window.AddVideoRowWithInfo(broken))
        ' Adding rows and videos together checks that neither the grid nor the list got an entry.
        Assert.Equal(0, OnUi(Function() window.DataGridView1.Rows.Count + window.Videos.Count))
    End Sub

    <Fact>
    Public Sub MovingTheStartShowsItsThumbnail()
        ClearRows()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        OnUi(Sub()
                 ' Clearing the thumbnail first means the wait below passes only on an image made
                 ' for this start.
                 window.ThumbnailStart.Image = Nothing
                 window.AddVideoRowWithInfo(Clip)
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells(1)
                 window.FrameEnd.Value = 10
                 ' A start typed past the end takes the end with it.
                 window.FrameStart.Value = 25
                 ' With the end at 10, a start of 25 moves the end to 26 in both the box and the
                 ' video; the box's Value is a Decimal, hence 26D.
                 Assert.Equal((26D, 26L), (window.FrameEnd.Value, CLng(window.Videos(0).EncodingEndAt)))
             End Sub)
        ' The thumbnail arrives later, so the test polls for up to 30 s.
        Assert.True(WaitFor(Function() window.ThumbnailStart.Image IsNot Nothing, 30))
        Assert.Equal(New Drawing.Size(320, 240), OnUi(Function() window.ThumbnailStart.Image.Size))
    End Sub

    <Fact>
    Public Sub EncodingATrimmedClipWritesEachOutputPreset()
        ClearRows()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ' Output names are derived from the clip: clip.mp4 gives clip_H264_BASE.mp4, and the
        ' RAW_VIDEO preset gives clip_DALRITEC_RAW_VIDEO.avi.
        Dim outputs As String() = {Clip.Replace(".mp4", "_H264_BASE.mp4"), Clip.Replace(".mp4", "_DALRITEC_RAW_VIDEO.avi")}
        For Each output In outputs
            ' Deleting the outputs first means the durations below are read from this run's files.
            File.Delete(output)
        Next
        OnUi(Sub()
                 window.AddVideoRowWithInfo(Clip)
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells(1)
                 ' The user types frames 25 to 75 of 25 fps in the frame boxes: seconds 1 to 3.
                 window.FrameStart.Value = 25
                 ' 75 - 25 = 50 frames, and 50 at 25 fps is 2 s, hence the 1.9 to 2.1 range.
                 window.FrameEnd.Value = 75
                 ' The cell lists two presets split by a semicolon, with spaces around them, and
                 ' both outputs are expected.
                 window.DataGridView1.Rows(0).Cells("cOutputs").Value = " H264_BASE; RAW_VIDEO"
                 window.BtnEncode.PerformClick()
             End Sub)

        ' The row counts as done once it is finished and column 10 reads PLAY.
        Assert.True(WaitFor(Function() window.Videos(0).EncodingFinished AndAlso CStr(window.DataGridView1.Item(10, 0).Value) = "PLAY"))
        For Each output In outputs
            Assert.InRange(DurationOf(output), 1.9, 2.1)
        Next

        ' PLAY hands the encoded file to the desktop's opener: here one that writes down what it got.
        Dim opener As String = Path.Combine(Path.GetDirectoryName(Clip), "opener")
        Directory.CreateDirectory(opener)
        ' The script writes every argument it gets into the file opened in the same folder.
        File.WriteAllText(Path.Combine(opener, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & opener & "/opened""" & vbLf)
        Run("chmod", "+x """ & Path.Combine(opener, "xdg-open") & """")
        ' An opened file left from an earlier run would satisfy the wait at once.
        File.Delete(Path.Combine(opener, "opened"))
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first on PATH makes a lookup of xdg-open find this script; the
        ' Finally block restores PATH for later tests.
        Environment.SetEnvironmentVariable("PATH", opener & ":" & searchPath)
        Try
            OnUi(Sub()
                     window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells("cCancel")
                     ' The click on the cancel column of the finished row is the PLAY click;
                     ' reflection raises the grid's OnCellClick with that column's index and row
                     ' 0.
                     UserDoes(window.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(window.cCancel.Index, 0))
                 End Sub)
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(opener, "opened")), 10))
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
        ' Trim removes the newline that echo adds.
        Assert.Equal(OnUi(Function() window.Videos(0).EncodedFile), File.ReadAllText(Path.Combine(opener, "opened")).Trim())
    End Sub

    <Fact>
    Public Sub AddDirectoryAddsEachSupportedFileBelowTheFolder()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ClearRows()
        ' The folder holds a clip in a subfolder and a text file next to it.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalritec-tests", "directory")
        Directory.CreateDirectory(Path.Combine(folder, "inner"))
        File.Copy(Clip, Path.Combine(folder, "inner", "b.mp4"), True)
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "not a video")
        OnUi(Sub()
                 ' The dialog opens on the last folder added; the user accepts it.
                 Global.Dalritec.My.MySettings.Default.LastPathAdded = folder
                 AnswerNextDialog(Sub(controls) Press(controls, "OK"))
                 UserDoes(window.AddDirectoryToolStripMenuItem, "OnClick", EventArgs.Empty)
                 ' Only the clip below inner is added; notes.txt is left out.
                 Assert.Equal({Path.Combine(folder, "inner", "b.mp4")}, window.Videos.Select(Function(v) CStr(v.File)))
             End Sub)
    End Sub

    <Fact>
    Public Sub TheBroadcastPresetRunsThroughTheSecondConverterToXdcamMxf()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ' AddOnlyRow empties the grid, adds the clip and selects its row.
        AddOnlyRow(window, Clip)
        Dim output As String = Clip.Replace(".mp4", "_XDCAM_HD_50M.mxf")
        File.Delete(output)
        OnUi(Sub()
                 window.DataGridView1.Rows(0).Cells("cOutputs").Value = "XDCAM_HD_50M"
                 window.BtnEncode.PerformClick()
             End Sub)
        ' This preset gets 120 s instead of the default 60; ffprobe prints one comma-separated
        ' line per stream, and TrimEnd drops trailing empty fields.
        Assert.True(WaitFor(Function() window.Videos(0).EncodingFinished, 120))
        ' Under 720 lines, scaled to 1280x720; 4:2:2 MPEG-2, interlaced top field first.
        Assert.Equal("mpeg2video,720,yuv422p,tt", Run("ffprobe", "-v error -show_entries stream=codec_name,height,pix_fmt,field_order -of csv=p=0 """ & output & """", True).Trim().TrimEnd(","c))
    End Sub

    <Fact>
    Public Sub DoubleVelocityHalvesTheClip()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        ' The output is named after the selected common preset, H264_HQ.
        Dim output As String = Clip.Replace(".mp4", "_H264_HQ.mp4")
        File.Delete(output)
        OnUi(Sub()
                 window.CmbCommonPreset.SelectedIndex = Dalritec.MainWindow.Preset.H264_HQ
                 ' A velocity of 200 plays the 4 s clip twice as fast, so the output should last
                 ' about 2 s.
                 window.Velocity.Value = 200
                 window.BtnEncode.PerformClick()
             End Sub)
        Assert.True(WaitFor(Function() window.Videos(0).EncodingFinished))
        Assert.InRange(DurationOf(output), 1.9, 2.1)
    End Sub

    <Fact>
    Public Sub CancelStopsTheConverterAndLeavesTheRowUnfinished()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ' A 120 s clip is long enough that the encode is still running when the cancel lands.
        Dim longClip As String = MakeMedia("long.mp4", "-f lavfi -i testsrc=duration=120:size=640x480:rate=25 -c:v libx264 -preset ultrafast -pix_fmt yuv420p")
        AddOnlyRow(window, longClip)
        ' The Video is held by reference because the checks read it after the cancel.
        Dim video As Dalritec.Video = OnUi(Function() window.Videos(0))
        OnUi(Sub()
                 window.DataGridView1.Rows(0).Cells("cOutputs").Value = "H264_HQ"
                 window.BtnEncode.PerformClick()
             End Sub)
        ' Cancel is only clicked once an encode has started and reported progress.
        Assert.True(WaitFor(Function() video.Encoding AndAlso video.Progress > 0))
        OnUi(Sub()
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells("cCancel")
                 UserDoes(window.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(window.cCancel.Index, 0))
             End Sub)
        Assert.True(WaitFor(Function() Not video.Encoding, 30))
        Assert.False(video.EncodingFinished)
        ' A cancelled encode leaves the row unfinished, with its progress back at 0.
        Assert.Equal(0, video.Progress)
    End Sub

End Class
