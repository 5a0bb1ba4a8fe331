' Start: the window opens, the presets are listed, saved settings come back and the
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
    Public Sub TheCloseButtonSavesTheWindowsSizeAndTheNextStartRestoresIt()
        ' Two starts of the program itself, on a home of their own, used with the mouse.
        Dim home As String = Path.Combine(Path.GetTempPath(), "dalritec-tests", "home")
        If Directory.Exists(home) Then Directory.Delete(home, True)
        Dim first As Process = StartTheProgram(home)
        Try
            Dim window As String = WindowOf(first)
            ' Above the test's own windows, as the window the user works in.
            Xdotool("windowraise " & window)
            Xdotool("windowsize " & window & " 1300 500")
            Threading.Thread.Sleep(1000)
            ' The close button sits 20 pixels from the window's right edge, 4 from its top.
            Xdotool("mousemove --window " & window & " " & (Geometry(window)("WIDTH") - 27) & " 14 click 1")
            Assert.True(first.WaitForExit(30000), "the close button closes the program")
        Finally
            If Not first.HasExited Then first.Kill()
        End Try

        Dim second As Process = StartTheProgram(home)
        Try
            Dim place As Dictionary(Of String, Integer) = Geometry(WindowOf(second))
            Assert.Equal((1300, 500), (place("WIDTH"), place("HEIGHT")))
        Finally
            second.Kill()
        End Try
    End Sub

    Private Shared ReadOnly shown As New HashSet(Of String)

    Private Shared Function StartTheProgram(home As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & GetType(Dalritec.MainWindow).Assembly.Location & """") With {.UseShellExecute = False}
        info.EnvironmentVariables("HOME") = home
        info.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(home, ".local", "share")
        info.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(home, ".config")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        shown.UnionWith(MainWindows())
        Return Process.Start(info)
    End Function

    Private Shared Function MainWindows() As String()
        Return Xdotool("search --onlyvisible --name ^MainWindow$").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>The main window that the program, started last, shows.</summary>
    Private Shared Function WindowOf(program As Process) As String
        Dim deadline As Date = Now.AddSeconds(60)
        Do Until program.HasExited OrElse Now > deadline
            Dim window As String = MainWindows().FirstOrDefault(Function(id) Not shown.Contains(id))
            If window IsNot Nothing Then
                ' The program goes on setting the window up after it maps it.
                Threading.Thread.Sleep(3000)
                Return window
            End If
            Threading.Thread.Sleep(500)
        Loop
        Throw New Exception("The program showed no main window")
    End Function

    Private Shared Function Geometry(window As String) As Dictionary(Of String, Integer)
        Return Xdotool("getwindowgeometry --shell " & window).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(line) line.Split("="c)).ToDictionary(Function(pair) pair(0), Function(pair) CInt(pair(1)))
    End Function

End Class
