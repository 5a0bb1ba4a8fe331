Imports System.Collections.Concurrent
Imports System.Threading

' Every test runs through the program's own forms, on one thread that plays the program's UI
' thread: the default form instances (My.Forms) belong to the thread that first uses them.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TheProgram

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread

    ''' <summary>Runs body on the UI thread, pumping its messages, and returns its result.</summary>
    Public Function OnUi(Of T)(body As Func(Of T)) As T
        If uiThread Is Nothing Then
            uiThread = New Thread(AddressOf Pump) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim result As T
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             result = body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception("On the UI thread: " & failure.Message, failure)
        Return result
    End Function

    Public Sub OnUi(body As Action)
        OnUi(Function()
                 body()
                 Return True
             End Function)
    End Sub

    Private Sub Pump()
        Do
            Dim item As Action = Nothing
            If work.TryTake(item, 10) Then item()
            Try
                Application.DoEvents()
            Catch ex As Exception
                ' As the program's own message loop would, report it and go on.
                Console.Error.WriteLine(ex)
            End Try
        Loop
    End Sub

    ''' <summary>Waits, pumping the UI thread, until condition holds on it; False after timeout.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 60) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until OnUi(condition)
            If Now > deadline Then Return False
            Thread.Sleep(100)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' The program's main window as the program starts it. The first call starts it the way a
    ''' user's second session does: a previous session saved a preset and a width.
    ''' </summary>
    Public Function Main() As Dalritec.MainWindow
        Return OnUi(Function()
                        Dim window As Dalritec.MainWindow = Global.Dalritec.My.MyProject.Forms.MainWindow
                        If Not window.Visible Then
                            Global.Dalritec.My.MySettings.Default.LastPreset1 = SavedPreset
                            Global.Dalritec.My.MySettings.Default.LastFormWidth = SavedWidth
                            Global.Dalritec.My.MySettings.Default.ColormatrixConversion = SavedMatrix
                            window.Show()
                            StartedWith = (window.CmbCommonPreset.SelectedIndex, window.LblPreset.Text, window.Width)
                        End If
                        Return window
                    End Function)
    End Function

    ''' <summary>A 4 second, 25 fps, 320x240 clip.</summary>
    Public ReadOnly Clip As String = MakeMedia("clip.mp4", "-f lavfi -i testsrc=duration=4:size=320x240:rate=25 -c:v libx264 -pix_fmt yuv420p")

    Public Const SavedPreset As String = "13"
    ''' <summary>The common preset, its label and the window's width right after the start.</summary>
    Public StartedWith As (Preset As Integer, Label As String, Width As Integer)
    Public Const SavedWidth As Integer = 1100
    Public Const SavedMatrix As Integer = 3

    ''' <summary>
    ''' Removes every row the tests added, one at a time as a user deletes them, so each test
    ''' starts with an empty grid and no encode running.
    ''' </summary>
    Public Sub ClearRows()
        Dim window As Dalritec.MainWindow = Main()
        ' An earlier encode has ended once the Encode button is back.
        Assert.True(WaitFor(Function() window.BtnEncode.Enabled))
        OnUi(Sub()
                 For i As Integer = window.DataGridView1.Rows.Count - 1 To 0 Step -1
                     window.DataGridView1.Rows.RemoveAt(i)
                 Next
             End Sub)
    End Sub

    ''' <summary>An empty folder of that name among the test files; what an earlier run left there is gone.</summary>
    Public Function FreshFolder(name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalritec-tests", name)
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Makes a test clip with Debian's ffmpeg; returns its path.</summary>
    Public Function MakeMedia(name As String, ffmpegArguments As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalritec-tests")
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        Run("ffmpeg", "-loglevel error -y " & ffmpegArguments & " """ & file & """")
        Return file
    End Function

    ''' <summary>Runs a program to its end and returns its standard error, or its standard output.</summary>
    Public Function Run(program As String, arguments As String, Optional output As Boolean = False) As String
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardError = Not output, .RedirectStandardOutput = output}
        Using p As Process = Process.Start(info)
            Dim text As String = If(output, p.StandardOutput, p.StandardError).ReadToEnd()
            p.WaitForExit()
            Return text
        End Using
    End Function

    ''' <summary>Runs xdotool, the user's mouse and keyboard on the X display, and returns what it prints.</summary>
    Public Function Xdotool(arguments As String) As String
        Return Run("xdotool", arguments, True)
    End Function

    ''' <summary>A media file's duration in seconds, as ffprobe reads it.</summary>
    Public Function DurationOf(file As String) As Double
        Return Double.Parse(Run("ffprobe", "-v error -show_entries format=duration -of csv=p=0 """ & file & """", True).Trim(), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Raises a control's event the way the user's action does, through its protected On method
    ''' (for example "OnClick").
    ''' </summary>
    Public Sub UserDoes(control As Object, onMethod As String, args As EventArgs)
        Dim method = control.GetType().GetMethod(onMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, {args.GetType()}, Nothing)
        If method Is Nothing Then method = control.GetType().GetMethod(onMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        method.Invoke(control, {args})
    End Sub

    ''' <summary>Adds the clip to the main window as the only row, selected.</summary>
    Public Sub AddOnlyRow(window As Dalritec.MainWindow, file As String)
        ClearRows()
        OnUi(Sub()
                 window.AddVideoRowWithInfo(file)
                 window.DataGridView1.CurrentCell = window.DataGridView1.Rows(0).Cells(1)
             End Sub)
    End Sub

    ''' <summary>
    ''' RAWConverter on a new, empty sequence, as the (disabled) "Add Images RAW Sequence" menu
    ''' item opens it; the sequence exists before the window shows, since its grid's handlers read
    ''' it.
    ''' </summary>
    Public Function NewSequence() As Dalritec.RAWConverter
        TheProgram.Main()
        Return OnUi(Function()
                        Dim converter As Dalritec.RAWConverter = Global.Dalritec.My.MyProject.Forms.RAWConverter
                        converter.MainWindowVideoIndex = -1
                        converter.Clear()
                        converter.NewSequence()
                        converter.Show()
                        Return converter
                    End Function)
    End Function

    ''' <summary>
    ''' When the next modal dialog is up, answer does what the user does in it, given all of the
    ''' dialog's controls.
    ''' </summary>
    Public Sub AnswerNextDialog(answer As Action(Of List(Of Control)))
        Dim waiting As New System.Windows.Forms.Timer With {.Interval = 500}
        AddHandler waiting.Tick, Sub()
                                     Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                     If dialog Is Nothing Then Exit Sub
                                     waiting.Stop()
                                     answer(AllControls(dialog))
                                 End Sub
        waiting.Start()
    End Sub

    ''' <summary>
    ''' When the next file dialog is up, the user types name in its file name box and presses the
    ''' button ("Open", "Save"); first, seen gets the dialog's controls.
    ''' </summary>
    Public Sub AnswerNextFileDialog(name As String, button As String, Optional seen As Action(Of List(Of Control)) = Nothing)
        AnswerNextDialog(Sub(controls)
                             seen?.Invoke(controls)
                             controls.OfType(Of ComboBox).First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                             Press(controls, button)
                         End Sub)
    End Sub

    ''' <summary>What a file dialog's "Files of type" box shows.</summary>
    Public Function FilesOfType(controls As List(Of Control)) As String
        Return String.Join("|", controls.OfType(Of ComboBox).Where(Function(box) box.DropDownStyle = ComboBoxStyle.DropDownList).Select(Function(box) box.Text))
    End Function

    ''' <summary>Presses the dialog's button of that text (its access key aside).</summary>
    Public Sub Press(controls As List(Of Control), button As String)
        controls.OfType(Of Button).First(Function(candidate) candidate.Text.Replace("&", "") = button).PerformClick()
    End Sub

    Private Function AllControls(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

End Module
