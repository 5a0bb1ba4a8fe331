' Job 1, start: the window opens, the presets are listed, saved settings come back and the
' bundled tools are written to the tools folder.
Public Class StartTests

    <Fact>
    Public Sub StartListsThePresetsAndRestoresTheSavedSession()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        Dim names As String() = [Enum].GetNames(GetType(Dalritec.MainWindow.Preset))

        OnUi(Sub()
                 Assert.Equal(names, window.CmbCommonPreset.Items.Cast(Of Object).Select(Function(item) item.ToString()).ToArray())
                 Assert.Equal((CInt(SavedPreset), names(CInt(SavedPreset)), SavedWidth), StartedWith)
             End Sub)

        Dim tools As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "temp", "Dalritec")
        For Each tool In {"dalritec_lib1.exe", "dalritec_lib2.exe", "dalritec_lib3.exe", "dalritec_lib4.exe"}
            Assert.True(File.Exists(Path.Combine(tools, tool)), tool)
        Next
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBackWithTheOthersAtTheirDefaults()
        TheProgram.Main()
        OnUi(Sub()
                 Dim settings = Global.Dalritec.My.MySettings.Default
                 settings.LastFormHeight = 640
                 settings.Save()
                 settings.LastFormHeight = 0
                 settings.Reload()
                 Assert.Equal(640, settings.LastFormHeight)
                 Assert.Equal("False", settings.chkCineform)
                 Assert.Equal(24.0, settings.RAWDefaultFramerate)
             End Sub)
    End Sub

End Class
