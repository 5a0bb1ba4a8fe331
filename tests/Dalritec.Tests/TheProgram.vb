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
                            window.Show()
                        End If
                        Return window
                    End Function)
    End Function

    Public Const SavedPreset As String = "13"
    Public Const SavedWidth As Integer = 1100

    ''' <summary>
    ''' Removes every row the tests added, one at a time as a user deletes them, so each test
    ''' starts with an empty grid.
    ''' </summary>
    Public Sub ClearRows()
        Dim window As Dalritec.MainWindow = Main()
        OnUi(Sub()
                 For i As Integer = window.DataGridView1.Rows.Count - 1 To 0 Step -1
                     window.DataGridView1.Rows.RemoveAt(i)
                 Next
             End Sub)
    End Sub

    ''' <summary>Makes a test clip with Debian's ffmpeg; returns its path.</summary>
    Public Function MakeMedia(name As String, ffmpegArguments As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalritec-tests")
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        Run("ffmpeg", "-loglevel error -y " & ffmpegArguments & " """ & file & """")
        Return file
    End Function

    ''' <summary>Runs a program to its end and returns its standard error.</summary>
    Public Function Run(program As String, arguments As String) As String
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p As Process = Process.Start(info)
            Dim errors As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            Return errors
        End Using
    End Function

    ''' <summary>A media file's duration in seconds, as ffprobe reads it.</summary>
    Public Function DurationOf(file As String) As Double
        Dim info As New ProcessStartInfo("ffprobe", "-v error -show_entries format=duration -of csv=p=0 """ & file & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Dim text As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return Double.Parse(text.Trim(), Globalization.CultureInfo.InvariantCulture)
        End Using
    End Function

End Module
