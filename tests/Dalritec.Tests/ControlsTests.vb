' The main window's controls for presets, frame rate, velocity, thumbnails,
' colour matrix, output resolutions and image sequences, used as the user uses them.
Public Class ControlsTests

    ''' <summary>
    ''' Two rows share one clip, and the second row's output file is marked as set by hand. Picking
    ''' H264_HQ as the common preset should then write the preset's name into every row's outputs
    ''' cell and rename only the first row's output file.
    ''' </summary>
    <Fact>
    Public Sub CommonPresetGoesToEveryRowAndClearEmptiesThem()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        OnUi(Sub()
                 window.AddVideoRowWithInfo(Clip)
                 ' The flag is set before the file name because the later assertion expects
                 ' /tmp/mine.mp4 to survive the preset change.
                 window.Videos(1).EncodedFileManualSpecified = True
                 window.Videos(1).EncodedFile = "/tmp/mine.mp4"
                 window.CmbCommonPreset.SelectedIndex = Dalritec.MainWindow.Preset.H264_HQ
                 For Each row As DataGridViewRow In window.DataGridView1.Rows
                     Assert.Equal("H264_HQ", row.Cells("cOutputs").Value)
                 Next
                 ' The expected name is derived from the clip's own path: /a/clip.mp4 becomes
                 ' /a/clip_H264_HQ.mp4.
                 Assert.Equal(Clip.Replace(".mp4", "_H264_HQ.mp4"), window.Videos(0).EncodedFile)
                 Assert.Equal("/tmp/mine.mp4", window.Videos(1).EncodedFile)
                 Assert.Equal("H264_HQ", window.LblPreset.Text)
                 Assert.True(window.FPS.Enabled)

                 ' Under H264_HQ the frame rate box is expected enabled, and under As_Original
                 ' disabled.
                 window.CmbCommonPreset.SelectedIndex = Dalritec.MainWindow.Preset.As_Original
                 Assert.False(window.FPS.Enabled)

                 window.btnClearAllRowsPresets.PerformClick()
                 ' The clear button is expected to leave an empty string in each outputs cell; a
                 ' cell left as Nothing or DBNull would fail Assert.Equal against "".
                 Assert.All(window.DataGridView1.Rows.Cast(Of DataGridViewRow), Sub(row) Assert.Equal("", row.Cells("cOutputs").Value))
             End Sub)
    End Sub

    ''' <summary>
    ''' With one row and the H264_BASE preset picked first, values typed into the FPS and Velocity
    ''' controls should land on that row's video. The frame rate arrives as the Double 30.0 and the
    ''' velocity as 150.
    ''' </summary>
    <Fact>
    Public Sub FrameRateAndVelocityGoToTheSelectedVideo()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        OnUi(Sub()
                 window.CmbCommonPreset.SelectedIndex = Dalritec.MainWindow.Preset.H264_BASE
                 window.FPS.Value = 30
                 window.Velocity.Value = 150
                 Assert.Equal(30.0, window.Videos(0).EncodingFramerate)
                 Assert.Equal(150, window.Videos(0).EncodingVelocity)
             End Sub)
    End Sub

    ''' <summary>
    ''' Each click on ResizeB moves ThumbnailEnd to the next size mode. From Zoom the expected order
    ''' is Normal, CenterImage, Zoom, so three clicks come back to the start, and each step's own
    ''' mark turns black.
    ''' </summary>
    <Fact>
    Public Sub ResizeCyclesTheThumbnailSizeModeAndItsMarks()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        OnUi(Sub()
                 ' Starting from Zoom fixes the cycle's first step, whatever mode the window had
                 ' before.
                 window.ThumbnailEnd.SizeMode = PictureBoxSizeMode.Zoom
                 Dim expected() As PictureBoxSizeMode = {PictureBoxSizeMode.Normal, PictureBoxSizeMode.CenterImage, PictureBoxSizeMode.Zoom}
                 Dim marks() As PictureBox = {window.ResizeB2, window.ResizeB3, window.ResizeB1}
                 For i As Integer = 0 To 2
                     UserDoes(window.ResizeB, "OnClick", EventArgs.Empty)
                     Assert.Equal(expected(i), window.ThumbnailEnd.SizeMode)
                     Assert.Equal(Drawing.Color.Black, marks(i).BackColor)
                 Next
                 ' ResizeB2 was black after the first click and is expected gray after the third,
                 ' so only the current mode's mark stays black.
                 Assert.Equal(Drawing.Color.Gray, window.ResizeB2.BackColor)
             End Sub)
    End Sub

    ''' <summary>
    ''' Colour matrix index 2 should be copied to both videos once ChkMatrixToAll is ticked, and
    ''' stored as the saved default once ChkMatrixToDefault is ticked.
    ''' </summary>
    <Fact>
    Public Sub ColourMatrixGoesToAllVideosAndBecomesTheDefault()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        OnUi(Sub()
                 window.AddVideoRowWithInfo(Clip)
                 window.cmbColormatrix.SelectedIndex = 2
                 window.ChkMatrixToAll.Checked = True
                 window.ChkMatrixToDefault.Checked = True
                 Assert.All(window.Videos, Sub(video) Assert.Equal(2, video.ColormatrixIndex))
                 Assert.Equal(2, Global.Dalritec.My.MySettings.Default.ColormatrixConversion)
                 ' Both boxes are cleared before the test ends, as the other tests here clear what
                 ' they turn on.
                 window.ChkMatrixToAll.Checked = False
                 window.ChkMatrixToDefault.Checked = False
             End Sub)
    End Sub

    <Fact>
    Public Sub AspectRatioGoesToAllVideos()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        OnUi(Sub()
                 window.AddVideoRowWithInfo(Clip)
                 window.CmbAspectRatio.SelectedIndex = 7
                 window.ChkAspectToAll.Checked = True
                 ' The expected value is the text of item 7 in the drop-down, compared with each
                 ' video's AspectRatio.AspectRatio.
                 Assert.All(window.Videos, Sub(video) Assert.Equal(CStr(window.CmbAspectRatio.Items(7)), video.AspectRatio.AspectRatio))
                 window.ChkAspectToAll.Checked = False
             End Sub)
    End Sub

    <Fact>
    Public Sub CheckedOutputResolutionsComeBackWhenTheRowIsSelectedAgain()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        OnUi(Sub()
                 window.AddVideoRowWithInfo(Clip)
                 ' CheckBox1 is what enables CmbResolutions, and unticking it at the end is
                 ' expected to disable it again.
                 window.CheckBox1.Checked = True
                 Assert.True(window.CmbResolutions.Enabled)
                 ' The user picks "HDTV 720" in the drop-down of the first row's video.
                 window.CmbResolutions.SelectedIndex = 2
                 ' Setting SelectedIndex from code does not raise SelectionChangeCommitted in
                 ' Windows Forms, so the test calls OnSelectionChangeCommitted as a user's pick
                 ' would. Only then is one resolution stored on the first video.
                 UserDoes(window.CmbResolutions, "OnSelectionChangeCommitted", EventArgs.Empty)
                 Assert.Equal(1, window.Videos(0).OutputResolutions.Count)

                 ' Unticking the item directly stores nothing. Moving the current cell to row 1
                 ' and back to row 0 should reload the row's stored resolutions, so item 2 comes
                 ' back ticked.
                 window.CmbResolutions.CheckBoxItems(2).Checked = False
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(1).Cells(1)
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells(1)
                 Assert.True(window.CmbResolutions.CheckBoxItems(2).Checked)
                 window.CheckBox1.Checked = False
                 Assert.False(window.CmbResolutions.Enabled)
             End Sub)
    End Sub

    ''' <summary>
    ''' With H264_BASE as the common preset, the outputs cell's editor should open with that preset
    ''' ticked. Picking RAW_VIDEO adds it: the cell and OutputPresets then hold both names in that
    ''' order, while Preset, EncodedFile and the label follow the latest pick.
    ''' </summary>
    <Fact>
    Public Sub ARowsOutputsComboAddsThePickedPreset()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        OnUi(Sub()
                 window.CmbCommonPreset.SelectedIndex = Dalritec.MainWindow.Preset.H264_BASE
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells("cOutputs")
                 ' BeginEdit creates the cell's editing control, and the cast expects the outputs
                 ' column to edit with a CheckBoxComboBox.
                 window.DataGridView1.BeginEdit(True)
                 Dim combo = DirectCast(window.DataGridView1.EditingControl, PresentationControls.CheckBoxComboBox)
                 Assert.True(combo.CheckBoxItems(Dalritec.MainWindow.Preset.H264_BASE).Checked)
                 ' The user picks RAW_VIDEO in the drop-down.
                 combo.SelectedIndex = Dalritec.MainWindow.Preset.RAW_VIDEO
                 UserDoes(combo, "OnSelectionChangeCommitted", EventArgs.Empty)
                 ' EndEdit writes the editor's ticks back into the cell before the assertions read
                 ' it.
                 window.DataGridView1.EndEdit()

                 Assert.Equal(Dalritec.MainWindow.Preset.RAW_VIDEO, window.Videos(0).Preset)
                 ' The RAW preset changes both the suffix and the extension: /a/clip.mp4 becomes
                 ' /a/clip_DALRITEC_RAW_VIDEO.avi.
                 Assert.Equal(Clip.Replace(".mp4", "_DALRITEC_RAW_VIDEO.avi"), window.Videos(0).EncodedFile)
                 Assert.Equal("RAW_VIDEO", window.LblPreset.Text)
                 ' Names in the cell are separated by ";", and each is trimmed so that a space
                 ' after the separator does not matter.
                 Assert.Equal({"H264_BASE", "RAW_VIDEO"}, CStr(window.DataGridView1.Rows(0).Cells("cOutputs").Value).Split(";"c).Select(Function(name) name.Trim()))
                 Dim chosen As Dalritec.Presets = window.Videos(0).OutputPresets
                 Assert.Equal({"H264_BASE", "RAW_VIDEO"}, Enumerable.Range(0, chosen.Count).Select(Function(i) chosen(i).Name.ToString()))

                 ' A cell without a value opens with the first preset alone checked.
                 window.DataGridView1.Rows(0).Cells("cOutputs").Value = DBNull.Value
                 ' A second BeginEdit is needed so the editor is rebuilt from the DBNull value.
                 window.DataGridView1.BeginEdit(True)
                 combo = DirectCast(window.DataGridView1.EditingControl, PresentationControls.CheckBoxComboBox)
                 Assert.Equal({0}, Enumerable.Range(0, combo.Items.Count).Where(Function(i) combo.CheckBoxItems(i).Checked))
                 ' CancelEdit closes the editor without writing its ticks back to the cell.
                 window.DataGridView1.CancelEdit()
             End Sub)
    End Sub

    <Fact>
    Public Sub AnOutputFileSetByHandStaysThroughPresetChanges()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, Clip)
        Dim chosen As String = Path.Combine(Path.GetDirectoryName(Clip), "chosen.mov")
        OnUi(Sub()
                 ' The user types the name in the save dialog's file name box and presses Save.
                 AnswerNextFileDialog(chosen, "Save")
                 window.BtnSetOutputFile.PerformClick()
                 ' Unlike a row whose file was not chosen by hand, a preset change here must keep
                 ' both the video's file and the text box at the chosen name.
                 window.CmbCommonPreset.SelectedIndex = Dalritec.MainWindow.Preset.H264_HQ
                 Assert.Equal(chosen, window.Videos(0).EncodedFile)
                 Assert.Equal(chosen, window.TxtDestinationFile.Text)
             End Sub)
    End Sub

End Class
