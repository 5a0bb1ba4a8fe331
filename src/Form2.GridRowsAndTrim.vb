' Handles the video list grid on the main form and the start/end trim controls for the selected
' video. Videos are added from a chosen folder, dropped files or folders, each producing one grid
' row and one Video in Videos. Handlers rely on grid row index and Videos index matching. Encoding
' runs off the UI thread, while tiProgress copies each Video's progress and times into the grid
' and labels. The scrollbars and numeric boxes mirror each other and write trim frames into the
' current Video, with TIThumbnail refreshing the thumbnails once the user stops moving them.
Imports System.IO
Imports System.Threading
Imports System.ComponentModel

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub AddDirectoryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddDirectoryToolStripMenuItem.Click
        Dim folderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        Dim basedir As String
        Dim thisdir As DirectoryInfo
        Dim filenames As FileInfo()

        folderBrowser.RootFolder = System.Environment.SpecialFolder.MyComputer
        If My.Settings.LastPathAdded <> "" Then folderBrowser.SelectedPath = My.Settings.LastPathAdded

        folderBrowser.Description = "Select the Source directory"


        ' Only a confirmed dialog adds files; the chosen path is kept in settings so the next
        ' browse opens there.
        If folderBrowser.ShowDialog() = DialogResult.OK Then
            basedir = folderBrowser.SelectedPath
            My.Settings.LastPathAdded = folderBrowser.SelectedPath

            thisdir = New DirectoryInfo(basedir)

            ' One recursive search per listed extension, so a file whose name matches two listed
            ' patterns would be added twice.
            For Each extension In Encode.SourceExtensionFiles.Split(",")
                filenames = thisdir.GetFiles("*." + extension, SearchOption.AllDirectories)
                For Each File In filenames
                    AddVideoRowWithInfo(File.FullName)
                Next
            Next

            SelectFirstRowIfNone()
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("v. " & My.Settings.Version & " This is an alpha version of a software that is being developed for the purpose of convert - transcode videos to several formats specialized in the film industry. " & vbNewLine & vbNewLine & "Forbidden to distribute this software, this is for test purposes." & vbNewLine & vbNewLine & "For Bugs and/or technical or software contact: support@vendor.example" & vbNewLine & "If you like the BLUEFIELD music, contact him at: bluefield@bluefield.example")
    End Sub

    Public Sub EndApp()
        ' Geometry is stored only in normal state, so a maximized window does not overwrite the
        ' last restorable size and position.
        If Me.WindowState <> FormWindowState.Maximized Then
            My.Settings.LastFormWidth = Me.Width
            My.Settings.LastFormHeight = Me.Height
            My.Settings.LastTop = Me.Top
            My.Settings.LastLeft = Me.Left
        End If
        My.Settings.Col1Width = DataGridView1.Columns(1).Width

        My.Settings.LastPreset1 = CmbCommonPreset.SelectedIndex
        My.Settings.Save()


        Me.Close()
        ' The two helper executables are removed after the form closes, and End then stops the
        ' whole process, including any encoding thread still running.
        If IO.File.Exists(_ffmpeg) Then IO.File.Delete(_ffmpeg)
        If IO.File.Exists(_ffmbc) Then IO.File.Delete(_ffmbc)
        End
    End Sub

    Public Sub SelectFirstRowIfNone()
        ' SomeRowIsSelected is shared with the add paths, so only the first batch added to an
        ' empty selection gets row 0 selected.
        If Not SomeRowIsSelected AndAlso DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Selected = True
            SomeRowIsSelected = True
        End If
    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        ' Referencing the DataGridView Control 
        If (DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name = "cOutput") Then

            ' Extracting the ComboBox Control 
            Dim combo As ComboBox = CType(e.Control, ComboBox)

            ' Removing the event handlder first. 
            RemoveHandler combo.SelectionChangeCommitted, _
                   New EventHandler(AddressOf GridSelectedComboBox_SelectionChangeCommitted)

            ' Now Adding an event  handlder 
            AddHandler combo.SelectionChangeCommitted, _
                   New EventHandler(AddressOf GridSelectedComboBox_SelectionChangeCommitted)
        End If
    End Sub


    ''' <summary>
    ''' Stores the chosen preset on the Video at the same index as the current row, refreshes its
    ''' destination name and sets the FPS box for that preset.
    ''' </summary>
    Private Sub GridSelectedComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)

        Dim combo As ComboBox = CType(sender, ComboBox)

        If Not (combo.SelectedItem Is Nothing) Then
            Videos(DataGridView1.CurrentRow.Index).Preset = combo.SelectedIndex
            ' A destination the user typed by hand is kept; otherwise the name is rebuilt for the
            ' new preset.
            If Not Videos(DataGridView1.CurrentRow.Index).EncodedFileManualSpecified Then SetDefaultDestinationFile(Videos(DataGridView1.CurrentRow.Index))
            TxtDestinationFile.Text = Videos(DataGridView1.CurrentRow.Index).EncodedFile
            ' Index 0 pins FPS to the source rate, rounded by CInt, e.g. 23.976 becomes 24; other
            ' presets let the user edit EncodingFramerate.
            If combo.SelectedIndex = 0 Then
                FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)
                FPS.Enabled = False
            Else
                FPS.Enabled = True
                FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).EncodingFramerate)
            End If
        End If
        LblPreset.Text = combo.SelectedItem.ToString
    End Sub


    Private Sub DataGridView1_CellClick(ByVal sender As Object, _
ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
Handles DataGridView1.CellClick

        ' The last column acts as a two-state button: while encoding it flags RequestedCancel,
        ' once finished it opens the output with the shell's associated program.
        If DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name = "cCancel" Then
            If Videos(DataGridView1.CurrentRow.Index).Encoding Then
                Videos(DataGridView1.CurrentRow.Index).RequestedCancel = True
            ElseIf Videos(DataGridView1.CurrentRow.Index).EncodingFinished Then
                Process.Start(Videos(DataGridView1.CurrentRow.Index).EncodedFile)
            End If
        End If


        ' Forces the clicked row to show as selected even when the click landed on the button
        ' cell.
        DataGridView1.Rows.Item(DataGridView1.CurrentRow.Index).Selected = True
    End Sub


    Private Sub DataGridView1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub DataGridView1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop
        ' Dropped folders are expanded recursively; a folder that fails to list is skipped without
        ' stopping the rest.
        Dim MyFiles() As String = e.Data.GetData(DataFormats.FileDrop)
        Dim allFiles As New ArrayList
        For Each File In MyFiles
            If My.Computer.FileSystem.FileExists(File) Then
                allFiles.Add(File)
            ElseIf My.Computer.FileSystem.DirectoryExists(File) Then
                Try
                    allFiles.AddRange(My.Computer.FileSystem.GetFiles(File, FileIO.SearchOption.SearchAllSubDirectories))
                Catch ex As Exception

                End Try
            End If
        Next
        For Each MyFile As Object In allFiles
            Dim fileInfo As New FileInfo(MyFile)
            ' The extension is stripped of its dot and matched exactly as written, so ".MOV"
            ' passes only if "MOV" itself is listed.
            If Encode.SourceExtensionFiles.Split(",").Contains(fileInfo.Extension.Replace(".", "")) Then AddVideoRowWithInfo(MyFile)
        Next
        SelectFirstRowIfNone()
    End Sub

    Private Sub DataGridView1_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Removes the Video at the same index to keep Videos aligned with the grid rows.
        Videos.RemoveAt(e.RowIndex)
        If Videos.Count <= 0 Then Me.DisableEditVideoOptions()
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As System.EventArgs) Handles DataGridView1.SelectionChanged
        ' Editing is locked for a row that is encoding; detail panels are only redrawn while the
        ' form-level Encoding flag is off.
        If Videos.Count > 0 Then
            If Videos(DataGridView1.CurrentRow.Index).Encoding Then
                Me.DisableEditVideoOptions()
            Else
                Me.EnableEditVideoOptions()
            End If
            If Encoding = False Then PutVideoDetailPanels(Videos(DataGridView1.CurrentRow.Index))
        End If
    End Sub

    ''' <summary>
    ''' Builds the output path from the source path without its extension, a fixed tag and a
    ''' per-preset suffix and extension, e.g. D:\a.mxf with XDCAM_HD_50M gives
    ''' D:\a_XDCAM_HD_50M.mxf.
    ''' </summary>
    Public Sub SetDefaultDestinationFile(Video As Video)
        ' Only the extension at the end is cut, so a folder name holding the same text stays.
        Dim Stem As String = Path.ChangeExtension(Video.File, Nothing)
        Select Case Video.Preset
            ' Keeps the source's own extension, as held in Video.Extension.
            Case Preset.As_Original
                ' Only the extension is swapped, e.g. D:\clip.mxf with ProRes422 becomes
                ' D:\clip_DALRITEC_ProRes422.mov; an unlisted preset leaves EncodedFile unchanged.
                Video.EncodedFile = Stem & "_DALRITEC_ASORIG" & Video.Extension
            Case Preset.Apple_ProRes_4444
                Video.EncodedFile = Stem & "_DALRITEC_ProRes4444.mov"
            Case Preset.Apple_ProRes_422_HQ
                Video.EncodedFile = Stem & "_DALRITEC_ProRes422HQ.mov"
            Case Preset.Apple_ProRes_422
                Video.EncodedFile = Stem & "_DALRITEC_ProRes422.mov"
            Case Preset.Apple_ProRes_422_LT
                Video.EncodedFile = Stem & "_DALRITEC_ProRes422LT.mov"
            Case Preset.Apple_ProRes_422_Proxy
                Video.EncodedFile = Stem & "_DALRITEC_ProRes422Proxy.mov"
            Case Preset.Avid_DNxHD_220M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_220M.mov"
            Case Preset.Avid_DNxHD_175M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_180M.mov"
            Case Preset.Avid_DNxHD_90M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_120M.mov"
            Case Preset.Avid_DNxHD_60M
                Video.EncodedFile = Stem & "_DALRITEC_DNxHD_60M.mov"
            Case Preset.XDCAM_HD_50M
                Video.EncodedFile = Stem & "_XDCAM_HD_50M.mxf"
            Case Else
        End Select
    End Sub


    ''' <summary>
    ''' Probes the file with Encode.Analyze, adds its row, then appends the Video so its Videos
    ''' index equals the new row's index.
    ''' </summary>
    Public Sub AddVideoRowWithInfo(File As String)
        Dim Video As New Video(File)
        Encode.Analyze(Video)
        Dim myRow As DataGridViewRow = New DataGridViewRow()
        myRow.CreateCells(DataGridView1)
        ' A property that throws, such as a missing ColorSpace, leaves the remaining cells blank
        ' but the row is still added.
        Try
            myRow.Cells(0).Value = CheckState.Checked
            myRow.Cells(1).Value = Video.File
            myRow.Cells(2).Value = Video.Duration
            myRow.Cells(3).Value = Video.Framerate
            myRow.Cells(4).Value = Video.Resolution
            myRow.Cells(5).Value = Video.ColorSpace.ToUpper
            myRow.Cells(6).Value = Video.Bitrate
            myRow.Cells(7).Value = Video.Filesize
            myRow.Cells(9).Value = 0
        Catch ex As Exception
        End Try
        DataGridView1.Rows.Add(myRow)
        ' New videos take the common preset selected in CmbCommonPreset, which also decides the
        ' default destination.
        Video.Preset = CmbCommonPreset.SelectedIndex
        SetDefaultDestinationFile(Video)
        Videos.Add(Video)
        ' Every row's preset combo is refilled with one entry per Preset name on each add, and its
        ' button label reset to CANCEL.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim Row As DataGridViewRow = DataGridView1.Rows(i)
            TryCast(Row.Cells("coutput"), DataGridViewComboBoxCell).Items.Clear()
            For j As Int16 = 0 To Preset.GetNames(GetType(Preset)).Count - 1
                TryCast(Row.Cells("coutput"), DataGridViewComboBoxCell).Items.Add(Me.Presets(j).ToString)
            Next
            Me.DataGridView1.Item(10, i).Value = "CANCEL"
        Next
        ' Only the new last row gets its combo value set, matching the Video's preset.
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("cOutput").Value = Me.Presets(CmbCommonPreset.SelectedIndex).ToString
    End Sub

    Private Sub tiProgress_Tick(sender As System.Object, e As System.EventArgs) Handles tiProgress.Tick

        ' Stays true only if every Video is encoding and at 100 percent; any row not encoding
        ' keeps the buttons disabled.
        Dim TotalComplete As Boolean = True

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("cProgress").Value = Videos(i).Progress
            If Videos(i).Encoding Then
                If Videos(i).Progress < 100 Then TotalComplete = False
            End If
            If Videos(i).Encoding = False Then TotalComplete = False
            ' A finished row is shown at 100 percent with its button switched to PLAY, which
            ' CellClick then uses to open the output.
            If Videos(i).EncodingCompleteInSecs > 0 Or Videos(i).EncodingFinished Then
                DataGridView1.Item(10, i).Value = "PLAY"
                DataGridView1.Rows(i).Cells("cProgress").Value = 100
            End If
        Next


        If TotalComplete Then
            BtnEncode.Enabled = True
            Me.CmbCommonPreset.Enabled = True
        End If

        ' CancelTiProgress stops polling and re-enables the encode controls regardless of row
        ' state.
        If CancelTiProgress Then
            tiProgress.Enabled = False
            BtnEncode.Enabled = True
            CmbCommonPreset.Enabled = True
        End If

        If Videos.Count > 0 Then
            Dim SelectedRow As Int16 = DataGridView1.CurrentRow.Index
            ' Elapsed time is whole seconds from EncodingStart to now; the other two labels show
            ' the Video's own remaining and estimated seconds.
            LblTime1Value.Text = Util.SecondsToTime(DateAndTime.DateDiff(DateInterval.Second, Videos(DataGridView1.CurrentRow.Index).EncodingStart, Now()))
            LblTime2Value.Text = Util.SecondsToTime(Videos(SelectedRow).EncodingRemainingSecs)
            LblTime3Value.Text = Util.SecondsToTime(Videos(SelectedRow).EncodingEstimatedSecs)
        End If

    End Sub

    Private Sub BtnEncode_Click(sender As System.Object, e As System.EventArgs) Handles BtnEncode.Click
        cProgress.HeaderText = "Progress"
        ' Presets are locked for the run and unlocked again by tiProgress_Tick when all rows
        ' complete or polling is cancelled.
        BtnEncode.Enabled = False
        CmbCommonPreset.Enabled = False
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("cOutput").ReadOnly = True
        Next
        tiProgress.Enabled = True
        Dim ThreadEnc As Action = AddressOf EncodeVideo
        ' EncodeVideo runs on a thread-pool thread so the form stays responsive; the timer polls
        ' the Video objects for progress instead of EncodeVideo touching controls.
        ThreadEnc.BeginInvoke(Nothing, Nothing)
    End Sub

    Private Sub BtnSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelectAll.Click
        For i As Int16 = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("cEncode").Value = True
        Next
    End Sub

    Private Sub BtnUnselect_Click(sender As System.Object, e As System.EventArgs) Handles BtnUnselect.Click
        For i As Int16 = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("cEncode").Value = False
        Next
    End Sub

    Public Sub DisableEditVideoOptions()
        ' Failures while toggling the panels are ignored.
        Try
            Panel2.Enabled = False
            Panel3.Enabled = False
            Panel1.Enabled = False
            PnlOutput.Visible = False
            PnlPresetFpsVelocity.Enabled = False
        Catch ex As Exception

        End Try

    End Sub


    Public Sub EnableEditVideoOptions()
        Try
            Panel2.Enabled = True
            Panel3.Enabled = True
            Panel1.Enabled = True
            PnlOutput.Visible = True
            PnlPresetFpsVelocity.Enabled = True
            ' Re-runs the resize layout now that PnlOutput is visible again.
            Form2_Resize(Nothing, Nothing)
            ' Same FPS rule as the preset combo: As_Original locks FPS to the source rate, other
            ' presets expose EncodingFramerate.
            If Videos(DataGridView1.CurrentRow.Index).Preset = Preset.As_Original Then
                FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)
                FPS.Enabled = False
            Else
                FPS.Enabled = True
                FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).EncodingFramerate)
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Runs once after the trim controls stop changing, since each tick disables the timer.
    ''' </summary>
    Private Sub TIThumbnail_Tick(sender As System.Object, e As System.EventArgs) Handles TIThumbnail.Tick
        ShowThumbnailStart()
        ' The end label holds "( time )", so parentheses and spaces are removed before use as a
        ' seek time.
        ShowThumbnail(LblTimeEnd.Text.Trim.Replace("(", "").Replace(")", "").Replace(" ", ""), Me.ThumbnailEnd)
        TIThumbnail.Enabled = False
    End Sub

    Private Sub HScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The end bar and box minimum stay one frame after the start, so the end can never be at
        ' or before the start.
        HScrollBar2.Minimum = HScrollBar1.Value + 1
        FrameEnd.Minimum = HScrollBar1.Value + 1
        ' The box maximum is raised when needed so assigning the bar's value does not fall outside
        ' its range.
        If FrameStart.Maximum < HScrollBar1.Value Then FrameStart.Maximum = HScrollBar1.Maximum
        FrameStart.Value = HScrollBar1.Value
        ' Frame numbers become seconds by dividing by the rounded frame rate, e.g. frame 750 at 25
        ' fps gives 30 seconds.
        LblTimeStart.Text = "( " & Util.SecondsToTime(HScrollBar1.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        Videos(DataGridView1.CurrentRow.Index).EncodingStartAt = HScrollBar1.Value
        ' Turning the timer off and on restarts its countdown, so thumbnails refresh only after
        ' scrolling pauses.
        TIThumbnail.Enabled = False
        TIThumbnail.Enabled = True
    End Sub

    Private Sub HScrollBar2_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar2.Scroll
        ' Same range guard as the start side, so FrameEnd accepts the bar's value.
        If FrameEnd.Maximum < HScrollBar2.Value Then FrameEnd.Maximum = HScrollBar2.Maximum
        FrameEnd.Value = HScrollBar2.Value
        LblTimeEnd.Text = "( " & Util.SecondsToTime(HScrollBar2.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        Videos(DataGridView1.CurrentRow.Index).EncodingEndAt = HScrollBar2.Value
        TIThumbnail.Enabled = False
        TIThumbnail.Enabled = True
    End Sub

    Private Sub Framestart_ValueChanged(sender As System.Object, e As System.EventArgs) Handles FrameStart.ValueChanged
        ' Setting a scrollbar's Value from code raises no Scroll event, so the bar and box do not
        ' keep updating each other.
        HScrollBar1.Value = FrameStart.Value
        HScrollBar2.Minimum = HScrollBar1.Value + 1
        FrameEnd.Minimum = HScrollBar1.Value + 1
        Videos(DataGridView1.CurrentRow.Index).EncodingStartAt = HScrollBar1.Value
        LblTimeStart.Text = "( " & Util.SecondsToTime(HScrollBar1.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        TIThumbnail.Enabled = False
        TIThumbnail.Enabled = True
    End Sub

    Private Sub FrameEnd_ValueChanged(sender As System.Object, e As System.EventArgs) Handles FrameEnd.ValueChanged
        ' Mirrors HScrollBar2_Scroll for typed values, storing the end frame on the current Video
        ' and restarting the thumbnail delay.
        HScrollBar2.Value = FrameEnd.Value
        LblTimeEnd.Text = "( " & Util.SecondsToTime(HScrollBar2.Value / CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)) & " )"
        Videos(DataGridView1.CurrentRow.Index).EncodingEndAt = HScrollBar2.Value
        TIThumbnail.Enabled = False
        TIThumbnail.Enabled = True
    End Sub

End Class
