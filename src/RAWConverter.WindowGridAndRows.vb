' Builds the converter window: its custom move, minimize, maximize and close controls, its layout,
' and the grid of source files that feeds conversion. Files come in from the file dialog, a folder
' browser or drag and drop; each accepted path becomes a RAWFile appended to Video.RAWFiles and a
' grid row at the same index, and the RowsRemoved handler keeps the two in step when rows go away.
' The filter string set at load time is also the list of accepted extensions, which every add path
' gets by splitting it. BtnConvert starts several ConvertFiles calls plus the tiProgress timer,
' whose ticks copy each RAWFile's flags into the grid and, in Auto mode, hand over to encoding
' through GoBackAuto.
Imports System.IO

Partial Public Class RAWConverter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Settings are loaded before anything else runs, and Auto starts False, so the progress timer
    ''' will not chain into encoding unless a menu item sets it.
    ''' </summary>
    Private Sub RAWConverter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()

        Auto = False

        ' The part after the first "|" is the semicolon-separated pattern list that the add-file,
        ' add-directory and drag-drop handlers all read as index 1 of a split on "|". Its trailing
        ' ";" yields one empty pattern, which the directory scan skips.
        OpenFileDialog1.Filter = "Supported Image Sources (*.tif;*.tiff;*.jpg;*.jpeg;*.jpeg;*.cr2;*.gif;*.png;)|*.tif;*.tiff;*.jpg;*.jpeg;*.cr2;*.gif;*.png;"

    End Sub

    Public Sub Clear()
        ' With CanRemoveItems True, clearing the rows raises RowsRemoved, which also drops the
        ' matching entries from Video.RAWFiles.
        DataGridView1.Rows.Clear()

        txtRAWAddAudioFile.Text = ""
    End Sub

    Public Sub NewSequence()
        ' Only the list is replaced; rows still in the grid would have no matching entry in the
        ' new, empty list.
        Video = New Video()
        Video.RAWFiles = New List(Of RAWFile)
        Auto = False

        TxtDestination.Text = ""
    End Sub

    Public Sub LoadSequence(ByVal Video As Video)
        ' The parameter has the same name as the property, so Me.Video is needed to reach the
        ' form's field.
        Me.Video = Video

        ' RAWFiles now refers to the same list object as Video.RAWFiles, so the cancel-click
        ' handler and the progress timer see the same entries.
        RAWFiles = Me.Video.RAWFiles
        Auto = False

        TxtDestination.Text = Me.Video.RAWPathDestination
        For i = 0 To Me.Video.RAWFiles.Count - 1
            ' AddRAWFileRow adds only grid rows, so the loaded list is not duplicated while its
            ' rows are rebuilt.
            AddRAWFileRow(Me.Video.RAWFiles(i))
        Next
        txtRAWAddAudioFile.Text = Video.RAWAddAudioFile
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim handleParam As CreateParams = MyBase.CreateParams
            ' Clears the bits of &HC00000 from the style the base form would create; moving the
            ' window and the minimize, maximize and close actions are then done by the menu-strip
            ' handlers and tb buttons below.
            handleParam.Style = handleParam.Style And Not &HC00000
            Return handleParam
        End Get
    End Property

    Private Sub MenuStrip1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MenuStrip1.MouseDown
        ' The press point is kept in menu-strip coordinates. The strip moves with the form, so
        ' each MouseMove moves the form by the pointer's drift from that point: pressed at X=100
        ' and moved to X=130, Left grows by 30 and the pointer is back at X=100 in the strip.
        MoveMouseDown = True
        MoveX = e.X
        MoveY = e.Y
    End Sub

    Private Sub MenuStrip1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MenuStrip1.MouseMove
        If MoveMouseDown Then
            Left += e.X - MoveX
            Top += e.Y - MoveY
        End If
    End Sub

    Private Sub MenuStrip1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MenuStrip1.MouseUp
        MoveMouseDown = False
    End Sub

    Private Sub tbClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbClose.MouseEnter
        ' Each tb button swaps between its normal image and its _ov image as the pointer enters
        ' and leaves.
        tbClose.Image = My.Resources.Resources.tb_close_ov
    End Sub

    Private Sub tbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbClose.MouseLeave
        tbClose.Image = My.Resources.Resources.tb_close
    End Sub

    Private Sub tbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbClose.Click
        Me.Close()
        SaveSettings()
    End Sub

    Private Sub tbMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMinimize.MouseEnter
        tbMinimize.Image = My.Resources.Resources.tb_minimize_ov
    End Sub

    Private Sub tbMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMinimize.MouseLeave
        tbMinimize.Image = My.Resources.Resources.tb_minimize
    End Sub

    Private Sub tbMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMinimize.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tbMaximize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMaximize.MouseEnter
        tbMaximize.Image = My.Resources.Resources.tb_maximize_ov
    End Sub

    Private Sub tbMaximize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMaximize.MouseLeave
        tbMaximize.Image = My.Resources.Resources.tb_maximize
    End Sub

    Private Sub tbMaximize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMaximize.Click
        If WindowState = FormWindowState.Normal Then
            WindowState = FormWindowState.Maximized
        Else
            WindowState = FormWindowState.Normal
        End If

        ' The layout is also rerun directly, so the title buttons and previews follow the new
        ' window size.
        RAWConverter_Resize(sender, e)
    End Sub

    Private Sub DataGridView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        ' The whole form is repainted, not just the grid, whenever a column width changes.
        Refresh()
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseDown
        ' IsMouseOnGrid is True only between a press and release on the grid, so MouseMove
        ' repaints only while a button is held.
        IsMouseOnGrid = True
    End Sub

    Private Sub DataGridView1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseMove
        If IsMouseOnGrid Then
            Refresh()
        End If
    End Sub

    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseUp
        IsMouseOnGrid = False
    End Sub


    Private Sub RAWConverter_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The title buttons are laid out from the right edge with a 20-pixel margin and 5-pixel
        ' gaps. With Width 1000 and 30-pixel buttons, close sits at 950, maximize at 915 and
        ' minimize at 880.
        tbClose.Left = Width - tbClose.Width - 20
        tbMaximize.Left = Width - tbClose.Width - 20 - tbMaximize.Width - 5
        tbMinimize.Left = Width - tbClose.Width - 20 - tbMaximize.Width - 5 - tbMinimize.Width - 5
        PicBorderTopGrid.Width = Width

        ' The left margin pushes About toward the right, past File, leaving room for the title
        ' buttons.
        AboutToolStripMenuItem.Margin = New Padding(Width - FileToolStripMenuItem.Width - AboutToolStripMenuItem.Width - tbClose.Width - tbMinimize.Width - 100, 0, 0, 0)

        DataGridView1.Height = PnlMain.Height - PnlBottom.Height - 50
        DataGridView1.Width = PnlMain.Width - PnlParams.Width - 7

        ' Width / 2 is a floating-point value, rounded when it is stored into the integer Width.
        TxtDestination.Width = (Width / 2) - Label18.Width - BtnSetOutput.Width
        LblDestination.Width = TxtDestination.Width + 5
        BtnSetOutput.Left = TxtDestination.Width + TxtDestination.Left + 5
        PnlActionAfter.Left = BtnSetOutput.Left + BtnSetOutput.Width + 10

        ' The four previews form a 2x2 grid. With PanelPreview at 800x600 and PnlBottom 50 high,
        ' each is 400 wide and 250 tall; 2 and 4 start at Left 400, 3 and 4 at Top 250.
        PanelPreview.Width = Width - PnlParams.Width
        pic_preview1.Width = PanelPreview.Width / 2
        pic_preview2.Width = PanelPreview.Width / 2
        pic_preview3.Width = PanelPreview.Width / 2
        pic_preview4.Width = PanelPreview.Width / 2

        pic_preview1.Height = PanelPreview.Height / 2 - PnlBottom.Height
        pic_preview2.Height = PanelPreview.Height / 2 - PnlBottom.Height
        pic_preview3.Height = PanelPreview.Height / 2 - PnlBottom.Height
        pic_preview4.Height = PanelPreview.Height / 2 - PnlBottom.Height

        pic_preview2.Left = PanelPreview.Width / 2
        pic_preview4.Left = PanelPreview.Width / 2

        pic_preview3.Top = pic_preview1.Height
        pic_preview4.Top = pic_preview1.Height
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        Dim result As DialogResult = OpenFileDialog1.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            For Each file As String In OpenFileDialog1.FileNames
                Dim f As New FileInfo(file)
                ' The file's extension is matched as a substring of the pattern list, so ".tif"
                ' passes because "*.tif;" contains it.
                If OpenFileDialog1.Filter.Split("|")(1).ToLower.Contains(f.Extension.ToLower) Then
                    AddVideoRowWithInfo(file)
                End If
            Next
        End If
        ' Turning the preview timer off and on restarts its interval, so the preview refreshes a
        ' full interval after the new files.
        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub

    Private Sub AddDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDirectoryToolStripMenuItem.Click
        Dim foldBrowser As New FolderBrowserDialog
        foldBrowser.RootFolder = Environment.SpecialFolder.MyComputer
        ' The last folder picked is remembered in settings and offered again as the start folder.
        If My.Settings.LastPathAdded <> "" Then foldBrowser.SelectedPath = My.Settings.LastPathAdded
        foldBrowser.Description = "Select the Source directory"
        If foldBrowser.ShowDialog() = DialogResult.OK Then
            Dim Directory As String = foldBrowser.SelectedPath
            My.Settings.LastPathAdded = foldBrowser.SelectedPath
            Dim DirInfo As New DirectoryInfo(Directory)
            For Each pat As String In OpenFileDialog1.Filter.Split("|")(1).Split(";")
                If pat = "" Then Continue For ' Mono throws for it; Windows finds nothing
                ' Files are gathered one pattern at a time through all subfolders, so the grid
                ' order is grouped by extension, then by full path.
                For Each FileAux As FileInfo In DirInfo.GetFiles(pat, SearchOption.AllDirectories).OrderBy(Function(f) f.FullName) ' in name order, as on Windows
                    ' On Windows a three-letter pattern such as "*.tif" also returns ".tiff"
                    ' files. Requiring an exact extension match means "photo.tiff" is added only
                    ' on the "*.tiff" pass, not twice.
                    If Path.GetExtension(FileAux.FullName).ToLower.Equals(pat.ToLower.Replace("*", "")) Then
                        AddVideoRowWithInfo(FileAux.FullName)
                    End If
                Next
            Next

            ' A new batch clears AllEncodesCompleted so the progress timer judges completion
            ' again.
            If Video.RAWFiles.Count > 0 Then
                SelectFirstRowIfNone()
                AllEncodesCompleted = False
            End If
        End If

        tiPreview.Enabled = False
        tiPreview.Enabled = True
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("v. " & My.Settings.Version & vbCrLf & "Copyright (C) 2012 - " & Now.Year & " Elravex. All Rights Reserved" & vbCrLf & vbCrLf & _
                "Use this tool for convert RAW images to usable/editable ones for video purposes OR for to define to the app, " & _
                "the files to be converted to any of the available codecs/formats/presets, so the raw images to convert to a video. " & _
                "This allow to convert CinemaDNG among other raw image formats, and its useful for convert / encode / transcode " & _
                "raw/photos/videos for several cameras, camcorders & dslr's like BMCC, Canon C300, C500, and the rest of dslr, " & _
                "Sony Cinealta's including F65, Ikonoskop, ..")
    End Sub

    Private Sub AddDirectoryConvertAndBackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDirectoryConvertAndBackToolStripMenuItem.Click
        ' The folder is added first; Auto is then set so that, once every file is finished, the
        ' progress timer calls GoBackAuto to start encoding. If the dialog is cancelled,
        ' conversion still runs on whatever is already listed.
        AddDirectoryToolStripMenuItem_Click(Nothing, Nothing)
        Auto = True
        BtnConvert_Click(Nothing, Nothing)
    End Sub

    Private Sub AddDirectoryAndGoBackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDirectoryAndGoBackToolStripMenuItem.Click
        ' Files are added and encoding starts straight away, with no conversion pass.
        AddDirectoryToolStripMenuItem_Click(Nothing, Nothing)
        BtnEncode_Click(Nothing, Nothing)
    End Sub

    Public Sub GoBackAuto()
        ' The progress timer is stopped first, so a later tick cannot start encoding a second
        ' time.
        tiProgress.Enabled = False
        BtnEncode_Click(Nothing, Nothing)
    End Sub

    Public Sub DisableEditVideoOptions()
    End Sub

    Public Sub EnableEditVideoOptions()
    End Sub

    Public Sub SelectFirstRowIfNone()
        ' The SomeRowIsSelected flag decides this, not the grid's own selection; this method only
        ' ever sets it to True.
        If Not SomeRowIsSelected Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.Rows(0).Selected = True
                SomeRowIsSelected = True
            End If
        End If
    End Sub


    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name = "cOutput" Then
            Dim comboBox As ComboBox = CType(e.Control, ComboBox)
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name = "cCancel" Then
            ' Cancel only sets RequestedCancel on a file that is encoding right now; clicks on any
            ' other file do nothing.
            If RAWFiles(DataGridView1.CurrentRow.Index).Encoding Then RAWFiles(DataGridView1.CurrentRow.Index).RequestedCancel = True
        End If
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Selected = True
    End Sub

    Private Sub DataGridView1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter
        ' Only file drops are accepted; any other data gets None, so no drop occurs.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub DataGridView1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop
        Dim fileList As String() = e.Data.GetData(DataFormats.FileDrop)

        Dim finalList As New ArrayList
        For Each path As String In fileList
            If My.Computer.FileSystem.FileExists(path) Then
                finalList.Add(path)
            ElseIf My.Computer.FileSystem.DirectoryExists(path) Then
                Try
                    ' Folders are expanded through all subfolders and sorted by full path. Any
                    ' exception while listing a folder is swallowed, so that folder adds nothing.
                    finalList.AddRange(My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchAllSubDirectories).OrderBy(Function(f) f).ToList()) ' in name order, as on Windows
                Catch ex As Exception

                End Try
            End If
        Next

        For Each FileObj In finalList
            Dim f As New FileInfo(CStr(FileObj))
            Dim filters = OpenFileDialog1.Filter.Split("|")(1).Split(";")
            ' The lower-cased extension, prefixed with "*", must equal one pattern exactly:
            ' "A.TIF" gives "*.tif", which matches. A file with no extension gives "*", which
            ' matches none.
            If filters.Contains("*" & f.Extension.ToLower()) Then
                AddVideoRowWithInfo(CStr(FileObj))
            End If
        Next

        If Video.RAWFiles.Count > 0 Then
            SelectFirstRowIfNone()
            AllEncodesCompleted = False
        End If
    End Sub

    ''' <summary>
    ''' CanRemoveItems is False for this clear only, so the RowsRemoved handler leaves Video.RAWFiles
    ''' intact.
    ''' </summary>
    Public Sub GridBorra()
        CanRemoveItems = False
        DataGridView1.Rows.Clear()
        CanRemoveItems = True
    End Sub

    ''' <summary>
    ''' A second CellClick handler; both handlers run on each click.
    ''' </summary>
    Private Sub DataGridView1_CellClickPreview(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Header clicks come with RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            ' Mono raises CellClick on the press, before its own cell selection clears the row's.
            BeginInvoke(Sub() DataGridView1.Rows(e.RowIndex).Selected = True)
            tiPreview.Enabled = False
            tiPreview.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Grid row i and Video.RAWFiles(i) must stay aligned. No entry is removed while CanRemoveItems
    ''' is False, which lets GridBorra empty the grid while keeping the list.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        If e.RowCount = 0 Then Exit Sub ' Mono raises this for Rows.Clear() of an empty grid too.
        If Disposing Then Exit Sub ' Mono empties the grid as the closed window is disposed.
        If CanRemoveItems Then
            Video.RAWFiles.RemoveRange(e.RowIndex, e.RowCount)
        End If

        ' Edit options are turned off once the list is empty, whether or not the entries were
        ' removed here.
        If Video.RAWFiles.Count <= 0 Then
            DisableEditVideoOptions()
        End If
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        If Video.RAWFiles.Count > 0 Then
            ' CurrentRow's index is used directly as an index into Video.RAWFiles, which relies on
            ' rows and entries being in step.
            If Video.RAWFiles(DataGridView1.CurrentRow.Index).Encoding Then
                DisableEditVideoOptions()
            Else
                EnableEditVideoOptions()
            End If
            ' The detail panels are redrawn only while the form-level Encoding flag is False.
            If Not Encoding Then PutVideoDetailPanels(Video)
        End If
    End Sub

    Public Sub AddVideoRowWithInfo(ByVal File As String)
        ' The cells are filled by position, in the grid's column order. A file already valid for
        ' video starts unchecked; a file that needs conversion starts checked.
        Dim RAWFile As New RAWFile(File)

        Dim row As New DataGridViewRow
        row.CreateCells(DataGridView1)
        ' If a property read throws, the cells after it stay empty, but the row and the list entry
        ' are still added.
        Try
            row.Cells(0).Value = CheckState.Checked
            row.Cells(1).Value = RAWFile.File
            row.Cells(2).Value = RAWFile.Resolution
            row.Cells(3).Value = RAWFile.ColorSpace
            row.Cells(4).Value = RAWFile.VideoCodec
            row.Cells(5).Value = RAWFile.Filesize
            If Not RAWFile.IsValidForVideoEncode Then
                row.Cells(6).Value = "NO, NEED CONVERSION"
            Else
                row.Cells(6).Value = "OK, VALID FOR VIDEO"
                row.Cells(0).Value = CheckState.Unchecked
            End If
        Catch ex As Exception
        End Try

        ' The row is added before the list entry, so row i and Video.RAWFiles(i) stay in step.
        DataGridView1.Rows.Add(row)
        Video.RAWFiles.Add(RAWFile)

        ' The destination becomes the file's folder with forward slashes and a trailing slash:
        ' "C:\clips\a.dng" gives "C:/clips/". Each added file overwrites it, so the last file's
        ' folder is the one kept.
        TxtDestination.Text = Path.GetFullPath(File).Replace(Path.GetFileName(File), "")
        TxtDestination.Text = TxtDestination.Text.Replace("\", "/")
        If Not TxtDestination.Text.EndsWith("/") Then TxtDestination.Text += "/"
        Video.RAWPathDestination = TxtDestination.Text
    End Sub

    Public Sub AddVideoRowWithInfoToList(ByVal File As String)
        ' Same row building as AddVideoRowWithInfo, but the row goes to listDGVR instead of the
        ' grid and the folder goes to strDestination instead of the text box. The list entry is
        ' added now; the row shows only when listDGVR is added to the grid.
        Dim RAWFile As New RAWFile(File)

        Dim row As New DataGridViewRow
        row.CreateCells(DataGridView1)
        Try
            row.Cells(0).Value = CheckState.Checked
            row.Cells(1).Value = RAWFile.File
            row.Cells(2).Value = RAWFile.Resolution
            row.Cells(3).Value = RAWFile.ColorSpace
            row.Cells(4).Value = RAWFile.VideoCodec
            row.Cells(5).Value = RAWFile.Filesize
            If Not RAWFile.IsValidForVideoEncode Then
                row.Cells(6).Value = "NO, NEED CONVERSION"
            Else
                row.Cells(6).Value = "OK, VALID FOR VIDEO"
                row.Cells(0).Value = CheckState.Unchecked
            End If
        Catch ex As Exception
        End Try

        Video.RAWFiles.Add(RAWFile)
        listDGVR.Add(row)

        strDestination = Path.GetFullPath(File).Replace(Path.GetFileName(File), "")
        strDestination = strDestination.Replace("\", "/")
        If Not strDestination.EndsWith("/") Then strDestination += "/"
        Video.RAWPathDestination = strDestination
    End Sub

    ''' <summary>
    ''' Adds only the grid row, for a RAWFile that is already in Video.RAWFiles, as LoadSequence
    ''' needs.
    ''' </summary>
    Public Sub AddRAWFileRow(ByVal RAWFile As RAWFile)
        Dim row As New DataGridViewRow
        row.CreateCells(DataGridView1)
        Try
            row.Cells(0).Value = CheckState.Checked
            row.Cells(1).Value = RAWFile.File
            row.Cells(2).Value = RAWFile.Resolution
            row.Cells(3).Value = RAWFile.ColorSpace
            row.Cells(4).Value = RAWFile.VideoCodec
            row.Cells(5).Value = RAWFile.Filesize
            If Not RAWFile.IsValidForVideoEncode Then
                row.Cells(6).Value = "NO, NEED CONVERSION"
            Else
                row.Cells(6).Value = "OK, VALID FOR VIDEO"
                row.Cells(0).Value = CheckState.Unchecked
            End If
        Catch ex As Exception
        End Try

        DataGridView1.Rows.Add(row)

        TxtDestination.Text = Path.GetFullPath(RAWFile.File).Replace(Path.GetFileName(RAWFile.File), "")
        TxtDestination.Text = TxtDestination.Text.Replace("\", "/")
        If Not TxtDestination.Text.EndsWith("/") Then TxtDestination.Text += "/"
        Video.RAWPathDestination = TxtDestination.Text
    End Sub

#Region " Timers "
    Private Sub tiProgress_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tiProgress.Tick
        ' Later checks overwrite earlier ones within a tick, so "Encoded" beats "Error, not
        ' encoded", which beats "Encoding".
        For i = 0 To DataGridView1.Rows.Count - 1
            If Video.RAWFiles(i).Encoding Then
                DataGridView1.Rows(i).Cells("cStatus").Value = "Encoding"
            End If
            If Video.RAWFiles(i).EncodingError Then
                DataGridView1.Rows(i).Cells("cStatus").Value = "Error, not encoded"
            End If
            If Not Video.RAWFiles(i).EncodingCompleted Then
                AllEncodesCompleted = False
            End If
            If Video.RAWFiles(i).EncodingCompleted Then
                DataGridView1.Rows(i).Cells("cStatus").Value = "Encoded"
            End If
        Next

        ' Counts down from TotalFilesToConvert for each checked row whose file is done: with 5 to
        ' convert and 3 checked rows completed, 2 remain. At zero or below, everything counts as
        ' done.
        Dim FilesLeftToConvert As Integer = TotalFilesToConvert
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("cEncode").Value = True Then
                If Video.RAWFiles(i).EncodingCompleted Then
                    FilesLeftToConvert -= 1
                End If
            End If
        Next
        If FilesLeftToConvert <= 0 Then
            AllEncodesCompleted = True
        End If

        If AllEncodesCompleted Then
            Dim final As Boolean = True
            For i = 0 To DataGridView1.Rows.Count - 1
                ' A file blocks the final state only if it still needs conversion and has not
                ' completed it.
                If Not Video.RAWFiles(i).IsValidForVideoEncode And Not Video.RAWFiles(i).EncodingCompleted Then
                    final = False
                End If
            Next

            If final Then
                If Auto Then
                    ' GoBackAuto turns this timer off, so the hand-over to encoding happens once.
                    GoBackAuto()
                End If
                BtnEncode.Enabled = True
            End If
        End If
    End Sub
#End Region

    Private Sub BtnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvert.Click
        BtnHide_Click(Nothing, Nothing)
        ' Encode stays disabled until a progress tick finds every file finished.
        BtnEncode.Enabled = False

        tiProgress.Enabled = True
        ' Each core value starts one delegate on the thread pool running ConvertFiles.
        ' EndInvoke is never called, so results and exceptions from these calls are not observed
        ' here.
        For core = 0 To CPUCores.Value - 1
            ' With CPUCores at 4, four ConvertFiles calls run at the same time on pool threads.
            Dim convert As Action = AddressOf Me.ConvertFiles
            convert.BeginInvoke(Nothing, Nothing)
        Next
    End Sub

End Class
