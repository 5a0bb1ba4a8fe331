' Jobs 13 and 14 through the RAW decoder's stand-in: a RAW image is added, converted to a TIFF
' frame in the destination folder and marked encoded.
Public Class RAWConverterTests

    <Fact>
    Public Sub ConvertingARawImageWritesATiffFrame()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalritec-tests", "raw")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        ' The RAW decoder knows a headerless file of this size (an Olympus C770UZ frame).
        Dim raw As String = Path.Combine(folder, "frame.cr2")
        Dim bytes(5939200 - 1) As Byte
        Call New Random(7).NextBytes(bytes)
        File.WriteAllBytes(raw, bytes)

        Dim converter As Dalritec.RAWConverter = NewSequence()
        OnUi(Sub()
                 converter.AddVideoRowWithInfo(raw)
                 Assert.Equal("NO, NEED CONVERSION", converter.DataGridView1.Rows(0).Cells(6).Value)
             End Sub)
        ' As a user does, convert once the settings' preview has been shown.
        Assert.True(WaitFor(Function() Not converter.tiPreview.Enabled))
        OnUi(Sub() converter.BtnConvert.PerformClick())

        ' The frame is renamed into the destination folder once the decoder has written it.
        Assert.True(WaitFor(Function() CStr(converter.DataGridView1.Rows(0).Cells("cStatus").Value) = "Encoded" AndAlso File.Exists(CStr(converter.Video.RAWFiles(0).EncodedFile))))
        Dim frame As String = OnUi(Function() CStr(converter.Video.RAWFiles(0).EncodedFile))
        Assert.Equal(folder, Path.GetDirectoryName(frame))
        Assert.StartsWith("_DALRITEC_", Path.GetFileName(frame))
        ' A TIFF file starts with "II*" (little-endian) or "MM" and 42.
        Dim header As Byte() = File.ReadAllBytes(frame).Take(4).ToArray()
        Assert.True(header.SequenceEqual(New Byte() {&H49, &H49, 42, 0}) OrElse header.SequenceEqual(New Byte() {&H4D, &H4D, 0, 42}))
    End Sub

End Class
