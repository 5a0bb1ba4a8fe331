' With "Source is Cineform AVI" checked, a CineForm clip is turned into DPX frames by the
' CineForm converter's stand-in (through cf's scripting objects) and encoded from them.
Public Class CineformTests

    ''' <summary>Adds the clip as the only row, ticks "Source is Cineform AVI" and presses Encode to H264_BASE.</summary>
    Private Shared Function EncodeAsCineform(clip As String) As Dalritec.Video
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        AddOnlyRow(window, clip)
        Return OnUi(Function()
                        window.chkCineform.Checked = True
                        window.DataGridView1.Rows(0).Cells("cOutputs").Value = "H264_BASE"
                        window.BtnEncode.PerformClick()
                        Return window.Videos(0)
                    End Function)
    End Function

    <Fact>
    Public Sub ACineformClipEncodesThroughDpxFrames()
        Dim clip As String = MakeMedia("cineform.avi", "-f lavfi -i testsrc=duration=2:size=320x240:rate=25 -c:v cfhd -pix_fmt yuv422p10le")
        File.Delete(clip.Replace(".avi", "_H264_BASE.mp4"))
        Dim video As Dalritec.Video = EncodeAsCineform(clip)

        Assert.True(WaitFor(Function() video.EncodingFinished, 120))
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        OnUi(Sub() window.chkCineform.Checked = False)
        Assert.True(video.IsRawSequence)
        Assert.Equal(50, video.RAWFiles.Count)
        Assert.EndsWith(".dpx", CStr(video.RAWFiles(0).File))
        Assert.InRange(DurationOf(clip.Replace(".avi", "_H264_BASE.mp4")), 1.95, 2.05)
    End Sub

    <Fact>
    Public Sub AConversionThatCannotStartEndsTheEncodeInsteadOfWaitingForever()
        Dim clip As String = MakeMedia("cineform-missing.avi", "-f lavfi -i testsrc=duration=1:size=160x120:rate=25 -c:v cfhd -pix_fmt yuv422p10le")
        Dim converter As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "temp", "Dalritec", "dalritec_lib10.exe")
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        File.Move(converter, converter & ".away")
        Try
            Dim video As Dalritec.Video = EncodeAsCineform(clip)
            Assert.True(WaitFor(Function() video.EncodingFinished, 60))
        Finally
            File.Move(converter & ".away", converter)
            OnUi(Sub() window.chkCineform.Checked = False)
        End Try
    End Sub

End Class
