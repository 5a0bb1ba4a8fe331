' RAWConverter through the RAW decoder's stand-in: images are added and cleared, RAW images are
' converted to TIFF frames in the destination folder, previewed, and the decoder's settings and
' an audio track are picked from their files.
Public Class RAWConverterTests

    ''' <summary>
    ''' Frames are converted in two rounds: frame 1 alone, then frames 2 to 4 added and converted
    ''' together with the first. After each round BtnEncode must come back enabled. In the end every
    ''' written frame must be a TIFF in the folder, with a name starting with _DALRITEC_.
    ''' </summary>
    <Fact>
    Public Sub ConvertingTheSelectedRawImagesWritesTiffFramesAndEnablesOk()
        Dim folder As String = FreshFolder("raw")
        Dim converter As Dalritec.RAWConverter = NewSequence()
        ' With AHD interpolation three frames take longer than a tick of the progress timer.
        OnUi(Sub() converter.cmbInterpolation.SelectedItem = "Interpolation AHD")
        ' One frame is converted; three more are added, then all are selected and converted.
        For Each frames In {({1}), ({2, 3, 4})}
            For Each i In frames
                ' The RAW decoder knows a headerless file of this size (an Olympus C770UZ frame).
                Dim bytes(5939200 - 1) As Byte
                ' Seeding with the frame number gives each file the same bytes on every run and
                ' different bytes from its neighbours; Call lets a method be invoked on a New
                ' expression.
                Call New Random(i).NextBytes(bytes)
                File.WriteAllBytes(Path.Combine(folder, "frame" & i & ".cr2"), bytes)
                OnUi(Sub() converter.AddVideoRowWithInfo(Path.Combine(folder, "frame" & i & ".cr2")))
            Next
            ' The status cell is read only after the preview timer has stopped.
            Assert.True(WaitFor(Function() Not converter.tiPreview.Enabled))
            OnUi(Sub()
                     ' frames(0) - 1 is the grid row of the round's first new frame: frame 1 is
                     ' row 0 and frame 2 is row 1.
                     Assert.Equal("NO, NEED CONVERSION", converter.DataGridView1.Rows(frames(0) - 1).Cells(6).Value)
                     ' In the second round Select All includes row 0 again, so the convert covers
                     ' all four rows.
                     If frames.Length > 1 Then converter.BtnSelectAll.PerformClick()
                     converter.BtnConvert.PerformClick()
                 End Sub)
            ' OK comes back once every frame is renamed into the destination folder.
            Assert.True(WaitFor(Function() converter.BtnEncode.Enabled))
        Next

        ' The written paths are gathered on the UI thread and then checked outside it.
        Dim written As String() = OnUi(Function() converter.Video.RAWFiles.Select(Function(raw) CStr(raw.EncodedFile)).ToArray())
        Assert.All(written, Sub(frame)
                               Assert.Equal(folder, Path.GetDirectoryName(frame))
                               Assert.StartsWith("_DALRITEC_", Path.GetFileName(frame))
                               ' A TIFF file starts with "II*" (little-endian) or "MM" and 42.
                               Dim header As Byte() = File.ReadAllBytes(frame).Take(4).ToArray()
                               Assert.True(header.SequenceEqual(New Byte() {&H49, &H49, 42, 0}) OrElse header.SequenceEqual(New Byte() {&H4D, &H4D, 0, 42}))
                           End Sub)
    End Sub

    <Fact>
    Public Sub AddDirectoryAddsEveryImageAndClearEmptiesTheSequence()
        ' MakeFrames puts three frames in the raw-directory folder, and LastPathAdded points
        ' there, so pressing OK in the folder dialog should accept that folder.
        Dim frames As String = SequenceTests.MakeFrames("raw-directory", 3)
        Dim converter As Dalritec.RAWConverter = NewSequence()
        OnUi(Sub()
                 Global.Dalritec.My.MySettings.Default.LastPathAdded = frames
                 AnswerNextDialog(Sub(controls) Press(controls, "OK"))
                 UserDoes(converter.AddDirectoryToolStripMenuItem, "OnClick", EventArgs.Empty)
                 Assert.Equal(3, converter.Video.RAWFiles.Count)
                 ' The colour space field "yuvj420p(pc, bt470bg/unknown/unknown)" keeps its commas.
                 Assert.StartsWith("160x120", CStr(converter.DataGridView1.Rows(0).Cells(2).Value))
                 ' The handler goes on to the preview of the settings.
                 Assert.True(converter.tiPreview.Enabled)

                 ' After three rows were added, Clear is expected to leave the sequence with no
                 ' RAW files.
                 converter.BtnClear.PerformClick()
                 Assert.Empty(converter.Video.RAWFiles)
             End Sub)
    End Sub

    ''' <summary>A small uncompressed DNG (black level 64, white level 4000) that the RAW decoder reads.</summary>
    Private Shared Sub WriteDng(target As String, width As Integer, height As Integer)
        ' Tag, type, count and value of each entry; the image data follows the entries (tag 273).
        Dim entries(,) As Integer = {{254, 4, 1, 0}, {256, 4, 1, width}, {257, 4, 1, height}, {258, 3, 1, 16}, {259, 3, 1, 1}, {262, 3, 1, 32803},
            {273, 4, 1, 8 + 2 + 16 * 12 + 4}, {277, 3, 1, 1}, {278, 4, 1, height}, {279, 4, 1, width * height * 2}, {284, 3, 1, 1},
            {33421, 3, 2, &H20002}, {33422, 1, 4, &H2010100}, {50706, 1, 4, &H401}, {50714, 4, 1, 64}, {50717, 4, 1, 4000}}
        ' A single-directory TIFF layout: the 8-byte header, the entry count, 16 entries of 12
        ' bytes each, a 4-byte next-directory offset, then the samples. That puts the image data
        ' at 8 + 2 + 192 + 4 = 206.
        Using writer As New BinaryWriter(File.Create(target))
            writer.Write(New Byte() {&H49, &H49, 42, 0})
            ' BinaryWriter writes the Integer as 4 little-endian bytes, so the directory starts
            ' right after the header.
            writer.Write(8)
            ' The count of 16 must match the rows of entries and the loop's 0 To 15.
            writer.Write(CUShort(16))
            For i As Integer = 0 To 15
                writer.Write(CUShort(entries(i, 0)))
                writer.Write(CUShort(entries(i, 1)))
                writer.Write(entries(i, 2))
                ' Each value is written as a 4-byte integer. Little-endian order puts a SHORT
                ' value in the entry's first two bytes, where TIFF keeps a value that fits.
                writer.Write(entries(i, 3))
            Next
            ' A next-directory offset of 0 ends the chain after this one directory.
            writer.Write(0)
            Dim random As New Random(width)
            For i As Integer = 1 To width * height
                ' Next excludes its upper bound, so samples run from 64 to 3999. For 96 by 64 that
                ' is 6144 samples, or 12288 bytes, matching width * height * 2.
                writer.Write(CUShort(random.Next(64, 4000)))
            Next
        End Using
    End Sub

    ''' <summary>Clicks a row's file name cell with the mouse and waits for the preview it starts.</summary>
    Private Shared Sub ClickRowAndWaitForItsPreview(converter As Dalritec.RAWConverter, row As Integer)
        Dim cell As Drawing.Point = OnUi(Function()
                                             Dim box As Drawing.Rectangle = converter.DataGridView1.GetCellDisplayRectangle(1, row, False)
                                             ' The cell's centre is turned into screen
                                             ' coordinates, because xdotool moves the real
                                             ' pointer.
                                             Return converter.DataGridView1.PointToScreen(New Drawing.Point(box.X + box.Width \ 2, box.Y + box.Height \ 2))
                                         End Function)
        Xdotool("mousemove " & cell.X & " " & cell.Y & " click 1")
        ' The click must first start the preview, within 10, and then the preview must finish
        ' before the next step.
        Assert.True(WaitFor(Function() converter.tiPreview.Enabled, 10))
        Assert.True(WaitFor(Function() Not converter.tiPreview.Enabled))
    End Sub

    <Fact>
    Public Sub PreviewShowsTheClickedRowAndLeavesEverySourceWhereItIs()
        Dim folder As String = FreshFolder("raw-preview")
        Dim sources As String() = {MakeMedia(Path.Combine("raw-preview", "c.tiff"), "-f lavfi -i testsrc=size=160x120 -frames:v 1"), Path.Combine(folder, "b.cr2")}
        WriteDng(sources(1), 96, 64)
        Dim converter As Dalritec.RAWConverter = NewSequence()
        OnUi(Sub()
                 converter.ChkDeleteSources.Checked = True
                 For Each source In sources
                     converter.AddVideoRowWithInfo(source)
                 Next
                 ' Clearing the image ensures the size checked later comes from the clicks.
                 converter.pic_preview1.Image = Nothing
             End Sub)

        ClickRowAndWaitForItsPreview(converter, 0)
        ClickRowAndWaitForItsPreview(converter, 1)
        ' Row 1, the 96 by 64 DNG, was clicked last, so its size is expected.
        Assert.Equal(New Drawing.Size(96, 64), OnUi(Function() converter.pic_preview1.Image.Size))
        OnUi(Sub() converter.ChkDeleteSources.Checked = False)
        ' With ChkDeleteSources ticked, previewing is still expected to leave both files on disk
        ' and both rows in place, in their order.
        Assert.All(sources, Sub(source) Assert.True(File.Exists(source), source))
        Assert.Equal(sources, OnUi(Function() converter.Video.RAWFiles.Select(Function(raw) CStr(raw.File)).ToArray()))
    End Sub

    <Fact>
    Public Sub ALoadedPresetComesBackAsSaved()
        Dim preset As String = Path.Combine(FreshFolder("raw-preset"), "camera.crp")
        Dim converter As Dalritec.RAWConverter = NewSequence()
        OnUi(Sub()
                 converter.UD_rgb_r.Value = 2.5D
                 converter.cmbWB.SelectedItem = "Camera"
                 ' The user types the preset's name, presses Save, then OK on the message.
                 AnswerNextFileDialog(preset, "Save", Sub(controls) AnswerNextDialog(Sub(message) Press(message, "OK")))
                 converter.BtnSavePreset.PerformClick()
             End Sub)
        ' No form may still be modal before the next step, so the save's message must be closed
        ' first.
        Assert.True(WaitFor(Function() Application.OpenForms.Cast(Of Form).All(Function(form) Not form.Modal)))
        OnUi(Sub()
                 converter.UD_rgb_r.Value = 1.5D
                 ' Changing a multiplier by hand is expected to switch white balance to Manual.
                 Assert.Equal("Manual", converter.cmbWB.SelectedItem)
                 AnswerNextFileDialog(preset, "Open")
                 converter.BtnLoadPreset.PerformClick()
                 ' Loading the preset must bring back both the white balance and the multiplier as
                 ' they were saved.
                 Assert.Equal(("Camera", 2.5D), (CStr(converter.cmbWB.SelectedItem), converter.UD_rgb_r.Value))
             End Sub)
    End Sub

    <Fact>
    Public Sub OnACommaDecimalSystemTheDecoderGetsDotDecimalsAndClosingKeepsTheBrightness()
        Dim folder As String = FreshFolder("raw-comma")
        Dim log As String = Path.Combine(folder, "decoder.log")
        Dim recorder As String = Path.Combine(folder, "decoder")
        ' The recorder appends its arguments to the log and then execs the real decoder, with the
        ' path's backslashes turned into slashes.
        File.WriteAllText(recorder, "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & log & "'" & vbLf & "exec '" & Dalritec.MainWindow._dcraw.Replace("\", "/") & "' ""$@""" & vbLf)
        Run("chmod", "+x " & recorder)
        WriteDng(Path.Combine(folder, "a.cr2"), 96, 64)
        Dim converter As Dalritec.RAWConverter = NewSequence()
        Dim decoder As String = Dalritec.MainWindow._dcraw
        ' The decoder path is swapped only inside Try, and Finally restores it even when an
        ' assertion fails.
        Try
            Dalritec.MainWindow._dcraw = recorder
            OnUi(Sub()
                     ' German formatting writes 1.5 as "1,5", so the log is expected to show the
                     ' red multiplier with a dot.
                     Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                     converter.AddVideoRowWithInfo(Path.Combine(folder, "a.cr2"))
                     converter.DataGridView1.Rows(0).Selected = True
                     converter.UD_rgb_r.Value = 1.5D
                     converter.ud_b.Value = 1.5D
                 End Sub)
            Assert.True(WaitFor(Function() File.Exists(log) AndAlso Not converter.tiPreview.Enabled))
            Assert.Contains(" -r 1.5 1", File.ReadAllText(log))
        Finally
            Dalritec.MainWindow._dcraw = decoder
            OnUi(Sub()
                     Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
                     converter.cmbWB.SelectedItem = "Camera"
                 End Sub)
        End Try

        ' The close button saves the settings; the window opened next loads them.
        OnUi(Sub() UserDoes(converter.tbClose, "OnClick", EventArgs.Empty))
        ' A new window reads the settings saved on close.
        converter = NewSequence()
        ' The trackbar is expected to show ten times the box's value, so 1.5 becomes 15.
        Assert.Equal((1.5D, 15), OnUi(Function() (converter.ud_b.Value, converter.tb_b.Value)))
    End Sub

    <Fact>
    Public Sub AddAudioOffersTheAudioFilesAndKeepsThePickedOne()
        Dim track As String = MakeMedia("track.wav", "-f lavfi -i sine=duration=1")
        Dim converter As Dalritec.RAWConverter = NewSequence()
        Dim types As String = ""
        OnUi(Sub()
                 ' The dialog's file-type list is captured while it is open and checked after the
                 ' UI call returns.
                 AnswerNextFileDialog(track, "Open", Sub(controls) types = FilesOfType(controls))
                 converter.btnAddAudio.PerformClick()
                 ' Both the text box and the video's RAWAddAudioFile must hold the picked track.
                 Assert.Equal((track, track), (converter.txtRAWAddAudioFile.Text, CStr(converter.Video.RAWAddAudioFile)))
             End Sub)
        Assert.Contains("Audio track (*.wav;*.mp3;*.aac)", types)
    End Sub

End Class
