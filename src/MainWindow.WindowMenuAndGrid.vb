Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Drawing
Imports System.Linq
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Web
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports PresentationControls

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens. It prepares the encryptor, sets the helper paths, loads the
    ''' preset list and saved layout, adds the custom grid columns and writes the embedded helper
    ''' files to disk. Later handlers rely on myLocalAppDataFolder, the helper paths and the Videos
    ''' list set here.
    ''' </summary>
    Private Sub MainWindow_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The key is the MD5 hash of the UTF-16 bytes of myKey, so the same myKey always gives the
        ' same key and the same encrypted output.
        des.Key = hashmd5.ComputeHash(New UnicodeEncoding().GetBytes(myKey))
        des.Mode = CipherMode.ECB

        ' The encryptor is made once here, after Key and Mode are set. Changing either later does
        ' not affect this encryptor.
        encrypt = des.CreateEncryptor()

        MnuRegister.Enabled = False

        ' Every menu item is drawn with the colours from GridCustomStyle instead of the system
        ' theme.
        MenuStrip1.Renderer = New ToolStripProfessionalRenderer(New GridCustomStyle())

        myLocalAppDataFolder = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)


        ' Each helper path points into the same temp folder under the local application data
        ' folder. The try block further down writes the embedded resources to these paths.
        _ffmpeg = myLocalAppDataFolder + "\temp\Dalritec\dalritec_lib1.exe"
        _ffmbc = myLocalAppDataFolder + "\temp\Dalritec\dalritec_lib2.exe"
        _dcraw = myLocalAppDataFolder + "\temp\Dalritec\dalritec_lib3.exe"
        _simpledcraw = myLocalAppDataFolder + "\temp\Dalritec\dalritec_lib4.exe"
        _tappencoder = myLocalAppDataFolder + "\temp\Dalritec\TAppEncoder.exe"
        _divx265 = myLocalAppDataFolder + "\temp\Dalritec\dalritec_lib5.exe"
        _mkvmerge = myLocalAppDataFolder + "\temp\Dalritec\dalritec_lib7.exe"
        _cffarm = myLocalAppDataFolder + "\temp\Dalritec\CFRndrFarm.exe"
        _mp4box = myLocalAppDataFolder + "\temp\Dalritec\mp4box.exe"
        _dlljs = myLocalAppDataFolder + "\temp\Dalritec\js.dll"
        _dlllibeay32 = myLocalAppDataFolder + "\temp\Dalritec\libeay32.dll"
        _dlllibgpac = myLocalAppDataFolder + "\temp\Dalritec\libgpac.dll"
        _dllssleay32 = myLocalAppDataFolder + "\temp\Dalritec\ssleay32.dll"

        CmbCommonPreset.Items.Clear()
        ' One item is added for each Preset name, in index order. Elsewhere the selected index is
        ' read as the Preset, so item i must stand for Preset value i.
        For i As Short = 0 To [Enum].GetNames(GetType(Preset)).Count - 1
            CmbCommonPreset.Items.Add(Presets(i))
        Next

        ' Only positive saved values are applied. Zero, which is what an unsaved setting reads as,
        ' keeps the designer size and position. The one exception is height, which falls back to
        ' 312.
        If My.Settings.LastFormWidth > 0 Then
            Width = My.Settings.LastFormWidth
        End If
        If My.Settings.LastFormHeight > 0 Then
            Height = My.Settings.LastFormHeight
        Else
            Height = 312
        End If
        If My.Settings.LastTop > 0 Then
            Top = My.Settings.LastTop
        End If
        If My.Settings.LastLeft > 0 Then
            Left = My.Settings.LastLeft
        End If
        If My.Settings.Col1Width > 0 Then
            DataGridView1.Columns(1).Width = My.Settings.Col1Width
        End If
        If My.Settings.ColOutputsWidth > 0 Then
            DataGridView1.Columns(8).Width = My.Settings.ColOutputsWidth
        End If

        If Not IsNothing(My.Settings.chkCineform) Then
            chkCineform.Checked = My.Settings.chkCineform
        End If

        ' Selecting the saved colour matrix also gives ColormatrixIndex its value.
        ' AddVideoRowWithInfo copies that value into each new video.
        cmbColormatrix.SelectedIndex = My.Settings.ColormatrixConversion
        ColormatrixIndex = cmbColormatrix.SelectedIndex

        AddHandler DataGridView1.ColumnWidthChanged, AddressOf DataGridView1_ColumnWidthChanged

        AddHandler DataGridView1.MouseDown, AddressOf DataGridView1_MouseDown
        AddHandler DataGridView1.MouseMove, AddressOf DataGridView1_MouseMove
        AddHandler DataGridView1.MouseUp, AddressOf DataGridView1_MouseUp


        ' Row i of DataGridView1 and Videos(i) describe the same clip. Every handler that reads
        ' Videos by row index depends on the two staying in the same order and count.
        Videos = New List(Of Video)
        ' Any failure while creating the folder or writing a file ends the whole block silently,
        ' and loading goes on with whatever files already exist.
        Try


            ' The folder must exist before the writes below. CreateDirectory also creates any
            ' missing parent folders.
            If Not IO.Directory.Exists(myLocalAppDataFolder + "\temp\Dalritec\") Then
                IO.Directory.CreateDirectory(myLocalAppDataFolder + "\temp\Dalritec\")
            End If

            ' A file is written only when it is missing, so a helper already on disk is kept as it
            ' is and never overwritten.
            If Not File.Exists(_ffmpeg) Then
                File.WriteAllBytes(_ffmpeg, My.Resources.ffmpeg)
            End If

            If Not File.Exists(_ffmbc) Then
                File.WriteAllBytes(_ffmbc, My.Resources.ffmbc)
            End If

            If Not File.Exists(_dcraw) Then
                File.WriteAllBytes(_dcraw, My.Resources.dcraw)
            End If
            If Not File.Exists(_simpledcraw) Then
                File.WriteAllBytes(_simpledcraw, My.Resources.simple_dcraw)
            End If

            If Not File.Exists(_mkvmerge) Then
                File.WriteAllBytes(_mkvmerge, My.Resources.mkvmerge)
            End If

            If Not File.Exists(_mp4box) Then
                File.WriteAllBytes(_mp4box, My.Resources.mp4box)
            End If

            If Not File.Exists(_dlljs) Then
                File.WriteAllBytes(_dlljs, My.Resources.js)
            End If

            If Not File.Exists(_dlllibeay32) Then
                File.WriteAllBytes(_dlllibeay32, My.Resources.libeay32)
            End If

            If Not File.Exists(_dlllibgpac) Then
                File.WriteAllBytes(_dlllibgpac, My.Resources.libgpac)
            End If

            If Not File.Exists(_dllssleay32) Then
                File.WriteAllBytes(_dllssleay32, My.Resources.ssleay32)
            End If

        Catch ex As Exception
        End Try


        ' EndApp saves the index as text. For example, "3" selects item 3. A value that is out of
        ' range or not a number throws, and the first preset is selected instead.
        If My.Settings.LastPreset1 <> "" Then
            Try
                CmbCommonPreset.SelectedIndex = My.Settings.LastPreset1
            Catch ex As Exception
                CmbCommonPreset.SelectedIndex = 0
            End Try
        Else
            CmbCommonPreset.SelectedItem = CmbCommonPreset.Items(0)
        End If
        ' The label shows the preset name, so it must be set after the index is settled.
        LblPreset.Text = CmbCommonPreset.SelectedItem.ToString


        ' The designer column at index 8 is swapped for a checkbox combo column at the same index.
        ' Code that writes Cells(8) and reads "cOutputs" then reaches this column.
        DataGridView1.Columns.RemoveAt(8)
        Dim outputsColumn = New CheckBoxComboBoxColumn()
        outputsColumn.HeaderText = "OUTPUT/S"
        outputsColumn.Name = "cOutputs"
        outputsColumn.Width = My.Settings.ColOutputsWidth
        DataGridView1.Columns.Insert(8, outputsColumn)


        ' The calendar column is appended after all other columns, so the existing column indexes
        ' do not change.
        Dim calendarColumn As New CalendarColumn
        DataGridView1.Columns.Add(calendarColumn)

        ' Under Mono the menu strip and the details panel lie above the title buttons.
        tbMinimize.BringToFront()
        tbMaximize.BringToFront()
        tbClose.BringToFront()

    End Sub
    ''' <summary>
    ''' Removing the caption bits takes away the system title bar. Moving, minimising, maximising
    ''' and closing are then done by the tb buttons and the drag handlers on MenuStrip1 and picBar.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' These are the Win32 window style bits for the caption: border plus dialog frame.
            Const Ws_Caption As Integer = &HC00000


            Dim cp As CreateParams = MyBase.CreateParams

            ' And Not clears only the caption bits and keeps every other style flag from the base
            ' class.
            cp.Style = cp.Style And Not Ws_Caption       '&Off Ws_Caption



            Return cp
        End Get
    End Property

    ''' <summary>
    ''' MoveX and MoveY hold the grab point in the strip's own coordinates. They stay valid because
    ''' the strip moves with the form.
    ''' </summary>
    Private Sub MenuStrip1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MenuStrip1.MouseDown
        MoveMouseDown = True
        MoveX = e.X
        MoveY = e.Y
    End Sub

    Private Sub MenuStrip1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MenuStrip1.MouseMove
        If MoveMouseDown Then
            ' The form moves by how far the cursor has drifted from the grab point. For example,
            ' grabbing at x=100 and moving to x=110 moves the form 10 px right.
            Left += e.X - MoveX
            Top += e.Y - MoveY
        End If
    End Sub

    Private Sub MenuStrip1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MenuStrip1.MouseUp
        MoveMouseDown = False
    End Sub

    Private Sub tbClose_MouseEnter(sender As Object, e As System.EventArgs) Handles tbClose.MouseEnter
        tbClose.Image = My.Resources.tb_close_ov
    End Sub

    Private Sub tbClose_MouseLeave(sender As Object, e As System.EventArgs) Handles tbClose.MouseLeave
        tbClose.Image = My.Resources.tb_close
    End Sub

    ''' <summary>
    ''' EndApp saves the settings before closing, so the close button keeps size, position, column
    ''' widths and preset.
    ''' </summary>
    Private Sub tbClose_Click(sender As Object, e As System.EventArgs) Handles tbClose.Click
        EndApp()
    End Sub

    Private Sub tbMinimize_MouseEnter(sender As Object, e As System.EventArgs) Handles tbMinimize.MouseEnter
        tbMinimize.Image = My.Resources.tb_minimize_ov
    End Sub

    Private Sub tbMinimize_MouseLeave(sender As Object, e As System.EventArgs) Handles tbMinimize.MouseLeave
        tbMinimize.Image = My.Resources.tb_minimize
    End Sub

    Private Sub tbMinimize_Click(sender As Object, e As System.EventArgs) Handles tbMinimize.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tbMaximize_MouseEnter(sender As Object, e As System.EventArgs) Handles tbMaximize.MouseEnter
        tbMaximize.Image = My.Resources.tb_maximize_ov
    End Sub

    Private Sub tbMaximize_MouseLeave(sender As Object, e As System.EventArgs) Handles tbMaximize.MouseLeave
        tbMaximize.Image = My.Resources.tb_maximize
    End Sub

    Private Sub tbMaximize_Click(sender As Object, e As System.EventArgs) Handles tbMaximize.Click
        If Me.WindowState = FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If
        ' The title buttons and panels are laid out again for the new window size.
        MainWindow_Resize(sender, e)
    End Sub

    Private Sub DataGridView1_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged

        ' The whole form is repainted so the areas drawn around the grid follow the new column
        ' widths.
        Refresh()

    End Sub


    Private Sub DataGridView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        ' The flag stays set from mouse-down to mouse-up. Because of this, only a held-button drag
        ' over the grid causes repaints.
        IsMouseOnGrid = True
    End Sub

    Private Sub DataGridView1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseMove
        If IsMouseOnGrid Then
            Refresh()
        End If
    End Sub

    Private Sub DataGridView1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        IsMouseOnGrid = False
    End Sub

    Private Sub MainWindow_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    ''' <summary>
    ''' All layout is computed from the form width. Controls only move or resize here, so this can
    ''' be called at any time, as EnableEditVideoOptions and tbMaximize_Click do.
    ''' </summary>
    Private Sub MainWindow_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Close sits 20 px from the right edge. For example, with Width 1000 and a 30 px button,
        ' Left is 950. Maximise and minimise each sit 5 px further left.
        tbClose.Left = (Me.Width - tbClose.Width - 20)
        tbMaximize.Left = Me.Width - tbClose.Width - 20 - tbMaximize.Width - 5
        tbMinimize.Left = Me.Width - tbClose.Width - 20 - tbMaximize.Width - 5 - tbMinimize.Width - 5

        PicBorderTopGrid.Width = Me.Width

        BtnEncode.Left = Me.Width - BtnEncode.Width - 20

        DataGridView1.Width = Me.Width - 20
        ' The grid takes the height left over after GroupBox1, PnlDetails and 80 px of margins.
        DataGridView1.Height = Me.Height - GroupBox1.Height - 50 - PnlDetails.Height - 30

        ' The left margin pushes the About item toward the right end of the menu strip, just left
        ' of the title buttons.
        AboutToolStripMenuItem.Margin = New Padding(Me.Width - FileToolStripMenuItem.Width - AboutToolStripMenuItem.Width - tbClose.Width - tbMinimize.Width - 100 - MnuRegister.Width - 10, 0, 0, 0)
        HScrollBar1.Width = Me.Width - Panel3.Width - 110
        HScrollBar2.Width = Me.Width - Panel3.Width - 110


        Label20.Width = PnlOutput.Width - Label18.Width - BtnSetOutputFile.Width - 20
        TxtDestinationFile.Width = PnlOutput.Width - Label18.Width - BtnSetOutputFile.Width - 30
        BtnSetOutputFile.Left = TxtDestinationFile.Left + TxtDestinationFile.Width + 5

        picBar.Width = Me.Width - 370

        ' Width / 2 is floating division, and the result is rounded when stored in the Integer
        ' width. For example, Width 1001 gives 500.5 - 40 = 460.5, which becomes 460.
        pnlPreview1.Width = (Me.Width / 2) - 40
        pnlPreview2.Width = (Me.Width / 2) - 40
    End Sub

    Private Sub picBar_DoubleClick(sender As Object, e As System.EventArgs) Handles picBar.DoubleClick
        tbMaximize_Click(Me, Nothing)
    End Sub

    Private Sub picBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picBar.MouseDown
        ' The timer applies the position computed in MouseMove, so while dragging by picBar the
        ' form moves at the timer's pace.
        tiForm.Start()
        SyncForm()
        MoveMouseDown = True
        MoveX = e.X
        MoveY = e.Y
    End Sub

    Private Sub picBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picBar.MouseMove
        ' This runs on every move, even without a button held, but the target only takes effect
        ' while tiForm runs between mouse-down and mouse-up.
        DragLeft = Left + (e.X - MoveX)
        DragTop = Top + (e.Y - MoveY)
    End Sub

    Private Sub picBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picBar.MouseUp
        tiForm.Stop()
        SyncForm()
        MoveMouseDown = False
    End Sub

    Private Sub tiForm_Tick(sender As Object, e As System.EventArgs) Handles tiForm.Tick
        Left = DragLeft
        Top = DragTop
    End Sub
    Public Sub SyncForm()
        ' The window position and the screen cursor position are recorded at the start and end of
        ' a picBar drag.
        SyncedLeft = Location.X
        SyncedTop = Location.Y
        SyncedCursorX = Cursor.Position.X
        SyncedCursorY = Cursor.Position.Y
    End Sub
    Private Sub AddToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AddToolStripMenuItem.Click

        Dim result As DialogResult = OpenFileDialog1.ShowDialog()

        If result = DialogResult.OK Then


            ' Each chosen file is kept only if its extension, lowercased and without the dot, is
            ' in the comma list. For example, "A.MOV" gives "mov".
            For Each FileName In OpenFileDialog1.FileNames

                Dim Infos As New System.IO.FileInfo(FileName)
                If (Encode.SourceExtensionFiles.ToLower.Split(","c).Contains(Infos.Extension.ToLower.Replace(".", ""))) Then

                    AddVideoRowWithInfo(FileName)


                End If

            Next

            ' Selection and previews are refreshed only when at least one video was accepted,
            ' whether in this pick or earlier.
            If Videos.Count > 0 Then


                SelectFirstRowIfNone()

                ponPreviews()

            End If

        End If

    End Sub

    Private Sub AddDirectoryToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AddDirectoryToolStripMenuItem.Click

        Dim folderD As New FolderBrowserDialog
        folderD.RootFolder = Environment.SpecialFolder.MyComputer

        If My.Settings.LastPathAdded <> "" Then
            folderD.SelectedPath = My.Settings.LastPathAdded
        End If

        folderD.Description = "Select the Source directory"

        If folderD.ShowDialog = DialogResult.OK Then

            Dim MainVideosReference As String = folderD.SelectedPath
            ' The chosen folder is remembered in the settings. EndApp saves it, and the next
            ' dialog opens there.
            My.Settings.LastPathAdded = folderD.SelectedPath

            Dim Info As New DirectoryInfo(MainVideosReference)

            ' One search is run per listed extension, through all subfolders, so files are added
            ' grouped by extension rather than in folder order.
            For Each extensionStr In Encode.SourceExtensionFiles.Split(","c)
                Dim myArrayFiles() As FileInfo
                myArrayFiles = Info.GetFiles("*." & extensionStr, SearchOption.AllDirectories)


                For Each FileI In myArrayFiles


                    ' AddVideoRowWithInfo may still reject a file as invalid or too large. In that
                    ' case no row and no video are added.
                    AddVideoRowWithInfo(FileI.FullName)


                Next
            Next

            SelectFirstRowIfNone()

            ponPreviews()

        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("v. " & My.Settings.Version & vbCrLf & "Copyright (C) 2012 - " & Now.Year & " Elravex. All Rights Reserved. " & vbCrLf & vbCrLf &
               "This is a software developed for the purpose of convert - transcode videos to several formats specialized in the film industry. " & vbCrLf & vbCrLf &
               "This software uses custom developed libraries, and third party ones, from v1.8 including ffmpeg under the terms of the GNU LGPL with source code at http://www.ffmpeg.org. Custom libraries are owned & licensed by Elravex.   " & vbCrLf & vbCrLf &
               "For Bugs and/or technical or software contact: support@elravex.example" & vbCrLf &
               "If you like the BLUEHILL music, contact him at: music@bluehill.example" & vbCrLf)
    End Sub

    ''' <summary>
    ''' RowsRemoved later adjusts or clears MainWindowVideoIndex so it keeps pointing at the same
    ''' video.
    ''' </summary>
    Private Sub AddSecuenceOfImagesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AddSecuenceOfImagesToolStripMenuItem.Click
        RAWConverter.MainWindowVideoIndex = -1 ' a new sequence becomes a new row
        RAWConverter.Show()
        RAWConverter.Clear()
        RAWConverter.NewSequence()
    End Sub

    Private Sub MnuRegister_Click(sender As Object, e As System.EventArgs) Handles MnuRegister.Click
        ' The register form opens only while the premium licence is not valid.
        If Not My.Settings.VersionPremiumIsValid Then
            Register.Show()
        End If
    End Sub
    Public Sub EndApp()

        ' Size and position are saved only in the normal window state. This way a maximised window
        ' does not overwrite the restore bounds.
        If WindowState <> FormWindowState.Maximized Then

            My.Settings.LastFormWidth = Me.Width
            My.Settings.LastFormHeight = Me.Height
            My.Settings.LastTop = Me.Top
            My.Settings.LastLeft = Me.Left

        End If

        My.Settings.Col1Width = DataGridView1.Columns(1).Width
        My.Settings.ColOutputsWidth = DataGridView1.Columns(8).Width
        My.Settings.LastPreset1 = CmbCommonPreset.SelectedIndex

        ' The check state is stored as text. MainWindow_Load converts it back when it sets
        ' Checked.
        My.Settings.chkCineform = CStr(chkCineform.Checked)
        My.Settings.Save()

        ' End follows Close and stops the whole process at once, including any encode still
        ' running on the thread pool.
        Me.Close()

        End

    End Sub

    Public Sub SelectFirstRowIfNone()

        ' After the first selection the flag stays set, so later adds leave the user's selection
        ' alone.
        If Not SomeRowIsSelected AndAlso DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Selected = True
            SomeRowIsSelected = True
        End If

    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing

        ' The grid reuses its editing control. Removing the handler before adding it keeps it
        ' attached only once; removing a handler that is not attached does nothing.
        If DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name = "cOutputs" Then
            Dim comboBox = DirectCast(e.Control, CheckBoxComboBox)
            RemoveHandler comboBox.SelectionChangeCommitted, AddressOf GridSelectedComboBox_SelectionChangeCommitted
            AddHandler comboBox.SelectionChangeCommitted, AddressOf GridSelectedComboBox_SelectionChangeCommitted
        End If

    End Sub

    Private Sub GridSelectedComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)

        Dim ComboBox As ComboBox = CType(sender, ComboBox)
        If ComboBox.SelectedItem IsNot Nothing Then

            ' The combo index is read as the Preset, which relies on the item order matching the
            ' enum order.
            Videos(DataGridView1.CurrentRow.Index).Preset = CType(ComboBox.SelectedIndex, Preset)

            Dim OutputPresets As New Presets

            For ii As Integer = 0 To ComboBox.Items.Count - 1
                ' Each checked item becomes an output preset, built from its text.
                If CType(ComboBox, CheckBoxComboBox).CheckBoxItems(ii).Checked Then OutputPresets.Add(New Dalritec.Preset(ComboBox.Items(ii).ToString))
            Next

            Videos(DataGridView1.CurrentRow.Index).OutputPresets = OutputPresets

            ' A destination the user typed by hand is kept. Only the default name follows the new
            ' preset.
            If Not Videos(DataGridView1.CurrentRow.Index).EncodedFileManualSpecified Then
                SetDefaultDestinationFile(Videos(DataGridView1.CurrentRow.Index))
            End If

            TxtDestinationFile.Text = Videos(DataGridView1.CurrentRow.Index).EncodedFile


            ' The first item, index 0, gets the same locked frame rate that EnableEditVideoOptions
            ' gives As_Original. Any other item lets the user edit the encoding frame rate.
            If ComboBox.SelectedIndex = 0 Then
                FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).Framerate)
                FPS.Enabled = False
            Else
                FPS.Enabled = True
                FPS.Value = CInt(Videos(DataGridView1.CurrentRow.Index).EncodingFramerate)
            End If

            LblPreset.Text = ComboBox.SelectedItem.ToString
        End If

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Try

            ' The cCancel cell works two ways. While a video is encoding, it requests
            ' cancellation. Once encoding has finished, it opens the output file.
            If DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name = "cCancel" Then

                If Videos(DataGridView1.CurrentRow.Index).Encoding Then

                    ' Only the flag is set here. The encoding code is expected to read it and
                    ' stop.
                    Videos(DataGridView1.CurrentRow.Index).RequestedCancel = True

                ElseIf Videos(DataGridView1.CurrentRow.Index).EncodingFinished Then

                    ' Start the output file.
                    If Type.GetType("Mono.Runtime") Is Nothing Then
                        Process.Start(Videos(e.RowIndex).EncodedFile)
                    Else ' Mono starts only programs: the desktop's opener opens the file.
                        Process.Start("xdg-open", """" & Videos(e.RowIndex).EncodedFile & """")
                    End If

                End If

            End If

            ' A click on a header row throws here, and the catch ignores it.
            DataGridView1.Rows(DataGridView1.CurrentRow.Index).Selected = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter

        ' Only file drops are accepted, and they are copied, never moved.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub DataGridView1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop

        Dim paths() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        Dim files As New ArrayList
        Dim path As String
        For Each path In paths
            ' A dropped folder is expanded to every file in its subfolders. A folder that cannot
            ' be read is skipped without a message.
            If My.Computer.FileSystem.FileExists(path) Then
                files.Add(path)
            ElseIf My.Computer.FileSystem.DirectoryExists(path) Then
                Try
                    files.AddRange(My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchAllSubDirectories))
                Catch ex As Exception
                End Try
            End If
        Next

        For Each FileName In files

            Dim Infos As New System.IO.FileInfo(FileName)
            ' Only the file's extension is lowercased here, so the list entries are matched
            ' exactly as written.
            If (Encode.SourceExtensionFiles.Split(","c).Contains(Infos.Extension.ToLower.Replace(".", ""))) Then

                AddVideoRowWithInfo(FileName)
            End If

        Next

        SelectFirstRowIfNone()

    End Sub

    Private Sub DataGridView1_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        If e.RowCount = 0 Then Exit Sub ' Mono raises this for Rows.Clear() of an empty grid too.

        ' The video at the same index is removed, which keeps Videos in step with the grid rows.
        Videos.RemoveAt(e.RowIndex)

        If Videos.Count <= 0 Then
            DisableEditVideoOptions()
        End If


        If DataGridView1.RowCount > 0 Then
            If RAWConverter.MainWindowVideoIndex > -1 Then


                ' The open RAW editor's index follows its video. For example, if video 3 is being
                ' edited and row 1 is removed, the index becomes 2. If the edited row itself is
                ' removed, the editor is cleared and hidden.
                Select Case e.RowIndex

                    Case Is < RAWConverter.MainWindowVideoIndex

                        RAWConverter.MainWindowVideoIndex -= 1

                    Case Is <= RAWConverter.MainWindowVideoIndex

                        If e.RowIndex = RAWConverter.MainWindowVideoIndex Then

                            RAWConverter.Clear()
                            RAWConverter.Hide()

                        End If

                End Select

            End If
        End If

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As System.EventArgs) Handles DataGridView1.SelectionChanged

        If Videos.Count > 0 Then

            ' The options stay locked while the selected video is encoding.
            If Videos(DataGridView1.CurrentRow.Index).Encoding Then

                DisableEditVideoOptions()

            Else

                EnableEditVideoOptions()

            End If

            ' The detail panels are refreshed only while no encode runs.
            If Not Encoding Then PutVideoDetailPanels(Videos(DataGridView1.CurrentRow.Index))

            If Videos.Count > 0 Then

                Try

                    ' Setting the index raises cmbColormatrix_SelectedIndexChanged, which writes
                    ' the same value back to this video.
                    cmbColormatrix.SelectedIndex = Videos(DataGridView1.CurrentRow.Index).ColormatrixIndex

                    If Videos(DataGridView1.CurrentRow.Index).OutputResolutions IsNot Nothing Then

                        For ii As Integer = 0 To Videos(DataGridView1.CurrentRow.Index).OutputResolutions.Count - 1

                            For iii As Integer = 0 To CmbResolutions.CheckBoxItems.Count() - 1

                                ' Each combo item is turned into a resolution and compared, as
                                ' lowercased text, with each stored output resolution. Matching
                                ' items are checked.
                                If Resolution.getResolutionFromStr(CmbResolutions.Items(iii).ToString()).ToString.ToLower.Equals(Videos(DataGridView1.CurrentRow.Index).OutputResolutions(ii).Resolution) Then
                                    CmbResolutions.CheckBoxItems(iii).Checked = True
                                End If

                            Next

                        Next

                    End If


                Catch ex As Exception

                End Try

            End If

        End If

    End Sub

End Class
