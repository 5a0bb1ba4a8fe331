' Image sequences: RAWConverter hands a sequence back as one row, the
' row's "Images Seq." reopens it for editing, and the row encodes from its frames.
Public Class SequenceTests

    Friend Shared Function MakeFrames(name As String, count As Integer) As String
        Dim folder As String = FreshFolder(name)
        ' FreshFolder empties the folder first, and MakeMedia resolves the name under the same
        ' test folder, so ffmpeg's %03d pattern writes the frames into it as f001.jpg, f002.jpg
        ' and so on, one file per frame; count 6 gives six files.
        MakeMedia(Path.Combine(name, "f%03d.jpg"), "-f lavfi -i testsrc=size=160x120:rate=24 -frames:v " & count)
        Return folder
    End Function

    ''' <summary>Builds a sequence in RAWConverter from the frames and hands it to the main window.</summary>
    Private Shared Function HandBack(frames As String) As Dalritec.Video
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ' ClearRows waits for any earlier encode to end and empties the grid, so the Single call
        ' below sees only the row this hand-back adds.
        ClearRows()
        Dim converter As Dalritec.RAWConverter = NewSequence()
        OnUi(Sub()
                 ' The user drops the folder of frames on the grid.
                 Dim drop As New DataObject(DataFormats.FileDrop, New String() {frames})
                 ' DragEventArgs carries the folder's path itself, not the frame files, and
                 ' reflection raises the grid's OnDragDrop as a real drop would.
                 UserDoes(converter.DataGridView1, "OnDragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                 ' The grid gets one row per file in the folder, so six frames give six rows.
                 Assert.Equal(Directory.GetFiles(frames).Length, converter.DataGridView1.Rows.Count)
                 Assert.Equal("OK, VALID FOR VIDEO", converter.DataGridView1.Rows(0).Cells(6).Value)
                 converter.BtnEncode.PerformClick()
             End Sub)
        Return OnUi(Function() window.Videos.Single())
    End Function

    <Fact>
    Public Sub ImagesSeqReopensTheRowsSequenceAndEncodeWritesItBack()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ' The default instance is read on the UI thread because My.Forms instances belong to the
        ' thread that first uses them.
        Dim converter As Dalritec.RAWConverter = OnUi(Function() Global.Dalritec.My.MyProject.Forms.RAWConverter)
        Dim sequence As Dalritec.Video = HandBack(MakeFrames("seq-edit", 6))
        OnUi(Sub()
                 Assert.True(sequence.IsRawSequence)
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells(1)
                 Assert.True(window.LblRaw.Enabled)
                 UserDoes(window.LblRaw, "OnClick", EventArgs.Empty)
                 Assert.True(converter.Visible)
                 ' Reopening ties the converter to row 0, where NewSequence set -1 for a sequence
                 ' with no row yet.
                 Assert.Equal(0, converter.MainWindowVideoIndex)
                 Assert.Equal(6, converter.DataGridView1.Rows.Count)
                 Assert.Equal(6, sequence.RAWFiles.Count)

                 ' Encode now writes into the existing row: the grid still has one row, and
                 ' Assert.Same checks that the main window holds the converter's own Video object,
                 ' not a copy.
                 converter.BtnEncode.PerformClick()
                 Assert.Equal(1, window.DataGridView1.Rows.Count)
                 Assert.Same(converter.Video, window.Videos(0))
             End Sub)
    End Sub

    <Fact>
    Public Sub ClearInTheWindowImagesSeqOpensFirstEmptiesTheSequence()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        Dim sequence As Dalritec.Video = HandBack(MakeFrames("seq-clear", 3))
        OnUi(Sub()
                 ' The user closes the converter; Images Seq. then opens a new one, as after a start.
                 UserDoes(Global.Dalritec.My.MyProject.Forms.RAWConverter.tbClose, "OnClick", EventArgs.Empty)
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells(1)
                 UserDoes(window.LblRaw, "OnClick", EventArgs.Empty)
                 ' The converter is read again after the click because the instance the test used
                 ' before the close may not be the one Images Seq. opened.
                 Dim converter As Dalritec.RAWConverter = Global.Dalritec.My.MyProject.Forms.RAWConverter
                 Assert.Equal(3, converter.DataGridView1.Rows.Count)
                 converter.BtnClear.PerformClick()
                 ' Clear in the reopened converter empties the RAWFiles of the Video the main
                 ' window holds.
                 Assert.Empty(sequence.RAWFiles)
             End Sub)
    End Sub

    <Fact>
    Public Sub ASequenceEncodesFromItsFramesAtItsFrameRate()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        Dim sequence As Dalritec.Video = HandBack(MakeFrames("seq-encode", 24))
        OnUi(Sub()
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells(1)
                 window.DataGridView1.Rows(0).Cells("cOutputs").Value = "H264_BASE"
                 ' The output name comes from the sequence file, such as x.seq giving
                 ' x_H264_BASE.mp4; deleting it first means a file left by an earlier run can't
                 ' pass the duration check.
                 File.Delete(sequence.File.Replace(".seq", "_H264_BASE.mp4"))
                 window.BtnEncode.PerformClick()
             End Sub)
        ' WaitFor polls on the UI thread every 100 ms for up to 60 s; the 0.05 s tolerance below
        ' is about one frame at 24 fps.
        Assert.True(WaitFor(Function() sequence.EncodingFinished))
        ' 24 frames at the default 24 fps.
        Assert.InRange(DurationOf(sequence.EncodedFile), 0.95, 1.05)
    End Sub

End Class
