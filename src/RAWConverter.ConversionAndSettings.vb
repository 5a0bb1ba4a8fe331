' Converts a list of RAW images into a numbered TIFF sequence and hands it to the main window as
' one video entry. ConvertFiles builds a command line from the form's controls, runs the external
' decoder at MainWindow._dcraw once per checked row, and renames or moves each output to a
' timestamped, zero-padded frame name. When DoPreview is set, it runs only the selected row and
' reads the decoder's diagnostic output back into the white-balance, darkness and saturation
' controls. ConvertFiles reads the cached index fields that LoadSettings and some change handlers
' fill, not the combo boxes. Each option handler restarts tiPreview, and My.Settings carries the
' options between sessions.
Imports System.IO
Imports System.Globalization

Partial Public Class RAWConverter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires every file to be valid for video encoding. It then fills in the sequence metadata
    ''' and either replaces the main window's existing entry or appends a new one before hiding the
    ''' form.
    ''' </summary>
    Private Sub BtnEncode_Click(sender As Object, e As EventArgs) Handles BtnEncode.Click
        ' Starts as valid; the loop can only clear it, so one invalid file is enough to block the
        ' encode.
        Video.IsValid = True

        For I = 0 To Video.RAWFiles.Count - 1
            If Not Video.RAWFiles(I).IsValidForVideoEncode Then
                Video.IsValid = False
            End If
        Next

        ' An empty list leaves IsValid True, so an empty list is caught by the count check below,
        ' not here.
        If Video.IsValid = False Then
            MsgBox("All images must be converted or valid for video before can  encode a clip")
            Exit Sub
        End If

        tiProgress.Enabled = False

        If Video.RAWFiles.Count < 1 Then 'hey, a video with no picture ?, ok let's go back ..
            MsgBox("Hey, a video with no picture ?, ok let's go back ..")
            Me.Hide()
            Exit Sub
        End If

        Video.Framerate = My.Settings.RAWDefaultFramerate
        Video.EncodingFramerate = My.Settings.RAWDefaultFramerate

        ' The duration comes from frame count over framerate: 48 frames at 24 gives 2 seconds
        ' passed to Util.SecondsToTime.
        Video.Duration = Util.SecondsToTime(Video.RAWFiles.Count / Video.Framerate)

        ' The name is the destination folder, a fixed prefix, the year, then month, day, hour,
        ' minute and second padded to two digits, and ".seq". Now is read separately for each
        ' part.
        Video.File = Video.RAWPathDestination & "_DALRITEC_" & Now.Year & Now.Month.ToString("d2") & Now.Day.ToString("d2") & Now.Hour.ToString("d2") & Now.Minute.ToString("d2") & Now.Second.ToString("d2") & ".seq"
        Video.Extension = ".seq"
        ' ColorSpace keeps the selected item itself, while RAWColorspace keeps its position in the
        ' list.
        Video.ColorSpace = cmbColorspace.SelectedItem
        Video.RAWColorspace = cmbColorspace.SelectedIndex
        Video.IsRawSequence = True

        Video.RAW_d = chk_d.Checked
        Video.RAW_4 = chk_4.Checked

        ' A valid index replaces the entry in place so the grid row keeps its position. Otherwise
        ' the video is appended and the new last row is selected.
        If MainWindowVideoIndex > -1 Then 'can happen that we are editing an existing files but is not anymore in the videos list...
            MainWindow.Videos.Item(MainWindowVideoIndex) = Video
            MainWindow.DataGridView1.Rows(MainWindowVideoIndex).Selected = True
        Else
            MainWindow.AddRAWRowWithInfo(Video)
            MainWindow.DataGridView1.Rows(MainWindow.DataGridView1.Rows.Count - 1).Selected = True
        End If
        Me.Hide()
    End Sub

    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        ' Ticks the cEncode cell that ConvertFiles uses to decide which rows to convert.
        For I As Short = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(I).Cells("cEncode").Value = True
        Next
    End Sub
    Private Sub BtnUnselect_Click(sender As Object, e As EventArgs) Handles BtnUnselect.Click
        For I As Short = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(I).Cells("cEncode").Value = False
        Next
    End Sub
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        Clear()
    End Sub

    ''' <summary>
    ''' Lets the user choose the output folder, starting from the last folder chosen.
    ''' </summary>
    Private Sub BtnSetOutput_Click(sender As Object, e As EventArgs) Handles BtnSetOutput.Click

        Dim fd As New FolderBrowserDialog
        fd.RootFolder = Environment.SpecialFolder.MyComputer
        If My.Settings.RAWLastPathAdded <> "" Then
            fd.SelectedPath = My.Settings.RAWLastPathAdded
        End If
        fd.Description = "Select a directory"
        If fd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            My.Settings.RAWLastPathAdded = fd.SelectedPath
            TxtDestination.Text = fd.SelectedPath
            ' Destination paths are later built by plain concatenation, so the folder is
            ' normalised to forward slashes with a trailing slash: "C:\out" becomes "C:/out/".
            TxtDestination.Text = TxtDestination.Text.Replace("\", "/")
            If Not TxtDestination.Text.EndsWith("/") Then
                TxtDestination.Text &= "/"
            End If

            Video.RAWPathDestination = TxtDestination.Text
        End If

    End Sub

    Public Sub PutVideoDetailPanels(ByVal Video As Video)

    End Sub

    ''' <summary>
    ''' Restores options and window layout. Setting each combo index fires its change handler, which
    ''' also restarts the preview timer.
    ''' </summary>
    Public Sub LoadSettings()

        CPUCores.Value = My.Settings.RAWCores

        ' Size, position and column width are applied only when the stored value is above zero. A
        ' first run therefore keeps the designer defaults, except that the height falls back to
        ' 312.
        If My.Settings.RAWLastFormWidth > 0 Then
            Me.Width = My.Settings.RAWLastFormWidth
        End If
        If My.Settings.RAWLastFormHeight > 0 Then
            Me.Height = My.Settings.RAWLastFormHeight
        Else
            Me.Height = 312
        End If
        If My.Settings.RAWLastTop > 0 Then
            Me.Top = My.Settings.RAWLastTop
        End If
        If My.Settings.RAWLastLeft > 0 Then
            Me.Left = My.Settings.RAWLastLeft
        End If
        If My.Settings.RAWCol1Width > 0 Then
            DataGridView1.Columns(1).Width = My.Settings.RAWCol1Width
        End If


        CmbPostAction.SelectedIndex = My.Settings.RAWPostAction
        TxtDestination.Text = My.Settings.RAWPathSpecific
        ChkDeleteSources.Checked = My.Settings.RAWDeleteSources

        chk_4.Checked = My.Settings.chk_4
        chk_d.Checked = My.Settings.chk_d

        cmbColorspace.SelectedIndex = My.Settings.RAWColorspace
        ' The index fields are cached here because ConvertFiles builds its arguments from them.
        ColorSpaceIndex = cmbColorspace.SelectedIndex

        cmbWB.SelectedIndex = My.Settings.RAW_WB_DDL
        cmbWBIndex = cmbWB.SelectedIndex

        cmbInterpolation.SelectedIndex = My.Settings.RAW_Interpolation
        cmbInterpolationIndex = cmbInterpolation.SelectedIndex

        ud_b.Value = My.Settings.RAW_b
        ' The trackbar works in tenths of the up-down value, so 1.5 is shown as 15.
        tb_b.Value = My.Settings.RAW_b * 10

        ud_H.Value = My.Settings.RAW_H

        cmbGamma.SelectedIndex = My.Settings.RAW_g
        cmbGammaIndex = cmbGamma.SelectedIndex
    End Sub

    Public Sub SaveSettings()
        ' The core count and the final Save run even when the window is maximized.
        My.Settings.RAWCores = CPUCores.Value

        'don't save the last size if it was maximized
        If WindowState <> FormWindowState.Maximized Then
            ' Everything in this block is skipped while maximized, including the destination, post
            ' action and decoding options, not only the window geometry.
            My.Settings.RAWLastFormWidth = Me.Width
            My.Settings.RAWLastFormHeight = Me.Height
            My.Settings.RAWLastTop = Me.Top
            My.Settings.RAWLastLeft = Me.Left
            My.Settings.RAWPathSpecific = TxtDestination.Text
            My.Settings.RAWPostAction = CmbPostAction.SelectedIndex
            My.Settings.RAWDeleteSources = ChkDeleteSources.Checked

            My.Settings.chk_4 = chk_4.Checked
            My.Settings.chk_d = chk_d.Checked

            My.Settings.RAWColorspace = cmbColorspace.SelectedIndex
            My.Settings.RAW_WB_DDL = cmbWB.SelectedIndex
            My.Settings.RAW_Interpolation = cmbInterpolation.SelectedIndex
            My.Settings.RAW_b = ud_b.Value
            My.Settings.RAW_H = ud_H.Value
            My.Settings.RAW_g = cmbGamma.SelectedIndex

        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Runs the decoder on each checked row that is neither completed nor in progress, waiting for
    ''' each file in turn. A preview run handles only the selected row, leaves per-file state alone
    ''' and sets PreviewFile. Returns True on every path that completes.
    ''' </summary>
    Public Function ConvertFiles() As Boolean

        Dim FilesToConvert As Integer = 0 ' every worker counts the same rows
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(I).Cells("cEncode").Value = True Then
                FilesToConvert = FilesToConvert + 1
            End If
        Next
        ' Counts every checked row, including ones already completed.
        TotalFilesToConvert = FilesToConvert

        CancelTiProgress = False
        ' Frame numbering and the reel timestamp are local, so each call starts numbering again
        ' under a new timestamp.
        Dim LastFileIndex As Integer = 0
        Dim reel As String = ""
        For I As Integer = 0 To Video.RAWFiles.Count - 1
            If DoPreview Then
                ' A preview jumps straight to the selected row, which requires a selected row. It
                ' leaves the loop after this one row.
                I = DataGridView1.SelectedRows(0).Index
            End If
            ' VB's And and Or evaluate every operand, so the grid must have a row for each entry
            ' in RAWFiles even in preview.
            If (Not DoPreview) _
                    And (Video.RAWFiles(I).EncodingCompleted _
                    Or Video.RAWFiles(I).Encoding _
                    Or (DataGridView1.Rows(I).Cells("cEncode").Value = False)) Then
                Continue For
            End If

            If Not DoPreview Then
                ' Setting Encoding before the decoder starts makes later passes over the list skip
                ' this file.
                Video.RAWFiles(I).Encoding = True
                Encoding = True
            End If

            Dim startInfo As System.Diagnostics.ProcessStartInfo
            startInfo = New System.Diagnostics.ProcessStartInfo
            startInfo.FileName = MainWindow._dcraw

            Dim params As String = ""
            ' Each option is padded with spaces so appended pieces never merge into one token.
            params = params & " -T "
            params = params & " -v "
            If chk_4.Checked Then
                params = params & " -4 "
            End If
            params = params & " -o " & ColorSpaceIndex
            If chk_d.Checked Then
                params = params & " -d "
            End If
            If chk_h.Checked Then
                params = params & " -h "
            End If

            ' Index 0 adds -w and 1 adds -a. Index 2 passes the four manual multipliers in
            ' invariant culture, so they always use a dot as decimal separator. Any other index
            ' adds nothing.
            Select Case cmbWBIndex
                Case 0
                    params = params & " -w   "
                Case 1
                    params = params & " -a "
                Case 2
                    params = params & " -r " & UD_rgb_r.Value.ToString(CultureInfo.InvariantCulture) & " " & UD_rgb_g.Value.ToString(CultureInfo.InvariantCulture) & " " & UD_rgb_b.Value.ToString(CultureInfo.InvariantCulture) & " " & UD_rgb_g2.Value.ToString(CultureInfo.InvariantCulture)
            End Select

            params = params & " -q " & cmbInterpolationIndex & " "

            If chk_S.Checked Then
                params = params & " -H " & ud_H.Value
                params = params & " -k " & ud_k.Value
                params = params & " -S " & UD_s.Value
                ' Only -b is forced to invariant culture; the other three values use the default
                ' ToString.
                params = params & " -b " & ud_b.Value.ToString(CultureInfo.InvariantCulture)
            End If
            ' Free-text options go in unchanged, after the generated ones and before the gamma
            ' pair.
            params = params & " " & addparams.Text & " "

            ' Each of the three indices appends a fixed pair of -g values; any other index adds
            ' none.
            Select Case cmbGammaIndex
                Case 0
                    params = params & " -g 2.222 4.5 "
                Case 1
                    params = params & " -g 2.4 12.92 "
                Case 2
                    params = params & " -g 2.3 0 "
            End Select

            ' The source path is quoted so spaces in it survive argument splitting.
            startInfo.Arguments = params & " """ & Video.RAWFiles(I).File & """"
            ' Redirecting a stream requires UseShellExecute to be False. Only standard error is
            ' captured.
            startInfo.UseShellExecute = False
            startInfo.RedirectStandardError = True
            startInfo.CreateNoWindow = True
            Dim dcraw As System.Diagnostics.Process
            dcraw = System.Diagnostics.Process.Start(startInfo)

            Dim reader As StreamReader = dcraw.StandardError

            Dim line As String
            ' The stream is drained before WaitForExit, so the process cannot stall on a full pipe
            ' while this side waits.
            Do Until reader.EndOfStream
                line = reader.ReadLine
                If Not DoPreview Then
                    ' While output arrives the file is shown as errored and not encoding. Its
                    ' final state is set from the exit code once the process ends.
                    Video.RAWFiles(I).EncodingCompleted = False
                    Video.RAWFiles(I).Encoding = False
                    Video.RAWFiles(I).EncodingError = True
                End If
                If DoPreview Then
                    ' Assumes four values of exactly eight characters after "multipliers ", each
                    ' followed by one space. That gives offsets 12, 21, 30 and 39. Setting each
                    ' up-down fires its ValueChanged handler, which selects "Manual" and restarts
                    ' the preview timer.
                    If line.Contains("multipliers ") AndAlso cmbWB.SelectedIndex = 1 Then 'auto
                        AutoUD_rgb_r = line.Substring("multipliers ".Length, 8)
                        AutoUD_rgb_g = line.Substring("multipliers ".Length + AutoUD_rgb_r.Length + 1, 8)
                        AutoUD_rgb_b = line.Substring("multipliers ".Length + AutoUD_rgb_r.Length + 1 + AutoUD_rgb_g.Length + 1, 8)
                        AutoUD_rgb_g2 = line.Substring("multipliers ".Length + AutoUD_rgb_r.Length + 1 + AutoUD_rgb_g.Length + 1 + AutoUD_rgb_b.Length + 1, 8)
                        UD_rgb_r.Value = Decimal.Parse(AutoUD_rgb_r, CultureInfo.InvariantCulture)
                        UD_rgb_g.Value = Decimal.Parse(AutoUD_rgb_g, CultureInfo.InvariantCulture)
                        UD_rgb_b.Value = Decimal.Parse(AutoUD_rgb_b, CultureInfo.InvariantCulture)
                        UD_rgb_g2.Value = Decimal.Parse(AutoUD_rgb_g2, CultureInfo.InvariantCulture)

                        cmbWB.SelectedValue = "Auto"
                    End If
                    If line.Contains("darkness ") Then
                        ' The value is the text between "darkness " and the next comma: "darkness
                        ' 256, ..." yields "256".
                        Dim valueEnd As Integer = line.IndexOf(",", line.IndexOf("darkness "))
                        Dim valueStart As Integer = line.IndexOf("darkness ") + "darkness ".Length
                        autodarkness = line.Substring(valueStart, valueEnd - valueStart)
                        ud_k.Value = autodarkness
                    End If

                    If line.Contains("saturation ") Then
                        ' The same extraction applies to saturation: "saturation 4095, ..." yields
                        ' "4095".
                        Dim valueEnd As Integer = line.IndexOf(",", line.IndexOf("saturation "))
                        Dim valueStart As Integer = line.IndexOf("saturation ") + "saturation ".Length
                        AutoSaturation = line.Substring(valueStart, valueEnd - valueStart)
                        UD_s.Value = AutoSaturation
                    End If
                End If
            Loop
            dcraw.WaitForExit()
            If Not DoPreview Then
                Video.RAWFiles(I).EncodingError = dcraw.ExitCode <> 0 ' -v writes to standard error on success too
                Video.RAWFiles(I).EncodingCompleted = True
                Video.RAWFiles(I).Encoding = False
                ' This is the flag BtnEncode_Click requires on every file before it builds the
                ' sequence.
                Video.RAWFiles(I).IsValidForVideoEncode = True
            End If
            dcraw.Close()
            Dim theFileinRoot As String
            Dim thefiledestination As String
            If Not DoPreview Then
                LastFileIndex += 1
            End If
            ' The decoder's output is expected beside the source with the extension swapped:
            ' "D:/shots/img001.raw" gives "D:/shots/img001.tiff".
            theFileinRoot = Video.RAWFiles(I).File.ToString.Replace(Path.GetExtension(Video.RAWFiles(I).File), ".tiff")
            ' This is the same TIFF name placed in the destination folder, where a file may
            ' already sit under the source's name.
            thefiledestination = Video.RAWPathDestination & Video.RAWFiles(I).Filename.ToString.Replace(Path.GetExtension(Video.RAWFiles(I).Filename), ".tiff")
            If DoPreview AndAlso theFileinRoot = Video.RAWFiles(I).File Then ' a .tiff source: the decoder's output would be the source itself
                PreviewFile = ""
                Exit For
            End If
            ' The timestamp is taken once, at the first file reached, so every frame of one call
            ' shares it.
            If reel = "" Then
                reel = Now.Year & Now.Month.ToString("d2") & Now.Day.ToString("d2") & Now.Hour.ToString("d2") & Now.Minute.ToString("d2") & Now.Second.ToString("d2")
            End If
            ' In a normal run frames are numbered from 1, since LastFileIndex is increased before
            ' naming; the third converted file becomes "_DALRITEC_" & reel & "00003.tiff". A preview
            ' leaves the index at 0 and uses the 00000 name.
            Dim thedestinationpath As String = Video.RAWPathDestination & "_DALRITEC_" & reel & LastFileIndex.ToString("d5") & ".tiff"
            ' RenameFile takes a bare new name, not a path, so the name is also kept without the
            ' folder.
            Dim thedestinationpathfilename As String = "_DALRITEC_" & reel & LastFileIndex.ToString("d5") & ".tiff"

            ' If the frame name is not taken yet and a TIFF with the source's name already sits in
            ' the destination, it is renamed in place.
            If Not File.Exists(thedestinationpath) Then
                If File.Exists(thefiledestination) Then
                    My.Computer.FileSystem.RenameFile(thefiledestination, thedestinationpathfilename)
                End If
            End If

            ' Both fields point to the frame name, whether or not a rename or move happened.
            Video.RAWFiles(I).EncodedFile = thedestinationpath
            PreviewFile = thedestinationpath
            ' The text test reduces to the destination differing from the first file's full
            ' FilePath. The move is skipped when the rename above has already produced the frame
            ' name.
            If Video.RAWFiles.Count > 0 AndAlso (TxtDestination.Text = "" And Not TxtDestination.Text = Path.GetFullPath(Video.RAWFiles(0).FilePath) Or Not TxtDestination.Text = Path.GetFullPath(Video.RAWFiles(0).FilePath)) AndAlso Not File.Exists(thedestinationpath) Then
                File.Move(theFileinRoot, thedestinationpath)
            End If
            If Video.RAWFiles.Count > 0 Then
                ' Sources are deleted only in a normal run, and only when the checkbox is ticked.
                If ChkDeleteSources.Checked And Not DoPreview Then
                    File.Delete(Video.RAWFiles(I).File)
                End If
            End If
            If DoPreview Then
                Exit For
            End If
        Next
        Encoding = False
        ' Marks the run as finished: Encoding is cleared and CancelTiProgress is set back to True.
        CancelTiProgress = True
        Return True
    End Function

    Public Sub AddVideoRowsWithInfo()

        ' Inside this loop, path is the loop string and hides System.IO.Path. The pending list is
        ' then emptied and FilesProcessed set.
        For Each path As String In files
            AddVideoRowWithInfoToList(path)
        Next
        files.Clear()
        FilesProcessed = True
    End Sub

    Private Sub cmbColorspace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbColorspace.SelectedIndexChanged
        ColorSpaceIndex = cmbColorspace.SelectedIndex
        ' Turning the timer off and on restarts its interval, so a burst of changes leads to one
        ' preview after the last change.
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub chk_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_4.CheckedChanged

    End Sub

    Private Sub chk_d_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_d.CheckedChanged

    End Sub

    ''' <summary>
    ''' The manual multiplier controls are enabled only for index 2, the case that passes -r in
    ''' ConvertFiles.
    ''' </summary>
    Private Sub cmbWB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWB.SelectedIndexChanged
        If cmbWB.SelectedIndex = 2 Then
            TB_rgb_r.Enabled = True
            TB_rgb_g.Enabled = True
            TB_rgb_b.Enabled = True
            TB_rgb_g2.Enabled = True

            UD_rgb_r.Enabled = True
            UD_rgb_g.Enabled = True
            UD_rgb_b.Enabled = True
            UD_rgb_g2.Enabled = True
        Else
            TB_rgb_r.Enabled = False
            TB_rgb_g.Enabled = False
            TB_rgb_b.Enabled = False
            TB_rgb_g2.Enabled = False
            UD_rgb_r.Enabled = False
            UD_rgb_g.Enabled = False
            UD_rgb_b.Enabled = False
            UD_rgb_g2.Enabled = False
        End If

        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub TB_rgb_r_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_rgb_r.Scroll
        ' Moving a slider switches white balance to "Manual". That fires
        ' cmbWB_SelectedIndexChanged if the selection changes.
        cmbWB.SelectedItem = "Manual"
        ' The trackbar works in hundredths: 215 becomes 2.15. The up-down handler writes 215 back,
        ' which raises no Scroll event, so the two do not loop.
        UD_rgb_r.Value = TB_rgb_r.Value / 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub TB_rgb_g_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_rgb_g.Scroll
        cmbWB.SelectedItem = "Manual"
        UD_rgb_g.Value = TB_rgb_g.Value / 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub TB_rgb_b_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_rgb_b.Scroll
        cmbWB.SelectedItem = "Manual"
        UD_rgb_b.Value = TB_rgb_b.Value / 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub TB_rgb_g2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_rgb_g2.Scroll
        cmbWB.SelectedItem = "Manual"
        UD_rgb_g2.Value = TB_rgb_g2.Value / 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub UD_rgb_r_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UD_rgb_r.ValueChanged
        cmbWB.SelectedItem = "Manual"
        ' This is the reverse scale: 2.15 sets the trackbar to 215.
        TB_rgb_r.Value = UD_rgb_r.Value * 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub UD_rgb_g_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UD_rgb_g.ValueChanged
        cmbWB.SelectedItem = "Manual"
        TB_rgb_g.Value = UD_rgb_g.Value * 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub UD_rgb_b_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UD_rgb_b.ValueChanged
        cmbWB.SelectedItem = "Manual"
        TB_rgb_b.Value = UD_rgb_b.Value * 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub UD_rgb_g2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UD_rgb_g2.ValueChanged
        cmbWB.SelectedItem = "Manual"
        TB_rgb_g2.Value = UD_rgb_g2.Value * 100
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub cmbInterpolation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInterpolation.SelectedIndexChanged
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub tb_S_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_S.Scroll
        ' The saturation slider and up-down share one scale.
        UD_s.Value = tb_S.Value
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub UD_s_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UD_s.ValueChanged
        ' Larger values, such as one parsed from the decoder, leave the slider where it is instead
        ' of going past its Maximum.
        If UD_s.Value <= tb_S.Maximum Then
            tb_S.Value = UD_s.Value
        End If
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub tb_k_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_k.Scroll
        ud_k.Value = tb_k.Value
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub ud_k_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ud_k.ValueChanged
        ' As with saturation, a darkness above the slider's Maximum leaves the slider unchanged.
        If ud_k.Value <= tb_k.Maximum Then
            tb_k.Value = ud_k.Value
        End If
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub tb_b_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_b.Scroll
        ud_b.Value = tb_b.Value / 10
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub ud_b_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ud_b.ValueChanged
        ' The trackbar holds ten times the up-down value.
        tb_b.Value = ud_b.Value * 10
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub chk_S_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_S.CheckedChanged
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub cmbGamma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGamma.SelectedIndexChanged
        ' The cached gamma index is refreshed here, and ConvertFiles reads it.
        cmbGammaIndex = cmbGamma.SelectedIndex
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub ud_H_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ud_H.ValueChanged
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

End Class
