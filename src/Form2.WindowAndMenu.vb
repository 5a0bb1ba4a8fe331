' Sets up a borderless video-encoding window: the load handler fills the preset list, restores the
' saved window geometry and column width, and writes two embedded executables into a temp folder
' under the user's local application data. With the system caption removed, the menu strip works
' as a drag handle, and image buttons stand in for close, minimize and maximize. The three
' menu-strip mouse handlers share MoveMouseDown, MoveX and MoveY, which a press must set before
' moves have any effect. Form2_Resize positions the controls from the current form size.
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Form2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        My.Settings.AppExpired17 = False
        If Now.Year >= 2013 & Now.Month >= 6 Or Now.Year >= 2013 & Now.Month >= 6 Or My.Settings.AppExpired17 = True Then
            My.Settings.AppExpired17 = True
            My.Settings.Save()
            MsgBox("SORRY, THIS VERSION IS EXPIRED, Download last one, Uninstall this one and then install the new one (last)")
            End
        End If
        ' The menu strip is drawn by the professional renderer, using the colors supplied by
        ' GridCustomStyle.
        MenuStrip1.Renderer = New ToolStripProfessionalRenderer(New GridCustomStyle)
        ' Both executable paths sit in a temp subfolder of per-user local application data.
        ' File.Delete and File.WriteAllBytes do not create folders, so that folder must already
        ' exist.
        myLocalAppDataFolder = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        _ffmpeg = myLocalAppDataFolder & "\temp\dalritec_lib1.exe"
        _ffmbc = myLocalAppDataFolder & "\temp\dalritec_lib2.exe"
        ' CType between two enum types converts by numeric value, so Preset and the nested
        ' ePresetName must keep matching numbering. The second argument is a comma-separated
        ' resolution list, left empty for entries without fixed sizes.
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.As_Original, Dalritec.Preset.ePresetName), "", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Apple_ProRes_4444, Dalritec.Preset.ePresetName), "", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Apple_ProRes_422_HQ, Dalritec.Preset.ePresetName), "", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Apple_ProRes_422, Dalritec.Preset.ePresetName), "", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Apple_ProRes_422_LT, Dalritec.Preset.ePresetName), "", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Apple_ProRes_422_Proxy, Dalritec.Preset.ePresetName), "", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Avid_DNxHD_220M, Dalritec.Preset.ePresetName), "1920x1080,1280x720", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Avid_DNxHD_175M, Dalritec.Preset.ePresetName), "1920x1080,1280x720", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Avid_DNxHD_90M, Dalritec.Preset.ePresetName), "1920x1080,1280x720", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Avid_DNxHD_60M, Dalritec.Preset.ePresetName), "1920x1080,1280x720", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.Avid_DNxHD_60M, Dalritec.Preset.ePresetName), "1920x1080,1280x720", 0))
        PresetResolutions.Add(New Dalritec.Preset(CType(Preset.XDCAM_HD_50M, Dalritec.Preset.ePresetName), "1920x1080,1280x720", 0))

        CmbCommonPreset.Items.Clear()
        ' The combo is filled by index over the count of Preset names. Presets must therefore hold
        ' at least that many entries, in the same order.
        For Icount As Int16 = 0 To [Enum].GetNames(GetType(Preset)).Count - 1
            CmbCommonPreset.Items.Add(Presets(Icount))
        Next

        ' Saved values are applied only when positive, so the zero defaults keep the designer
        ' size, with height falling back to 312. A saved negative Top or Left is also ignored.
        If My.Settings.LastFormWidth > 0 Then Width = My.Settings.LastFormWidth
        If My.Settings.LastFormHeight > 0 Then
            Height = My.Settings.LastFormHeight
        Else
            Height = 312
        End If

        If My.Settings.LastTop > 0 Then Top = My.Settings.LastTop
        If My.Settings.LastLeft > 0 Then Left = My.Settings.LastLeft
        If My.Settings.Col1Width > 0 Then DataGridView1.Columns(1).Width = My.Settings.Col1Width

        AddHandler DataGridView1.ColumnWidthChanged, AddressOf DataGridView1_ColumnWidthChanged
        AddHandler DataGridView1.MouseDown, AddressOf DataGridView1_MouseDown
        AddHandler DataGridView1.MouseMove, AddressOf DataGridView1_MouseMove
        AddHandler DataGridView1.MouseUp, AddressOf DataGridView1_MouseUp

        ' Starts with an empty video list.
        Videos = New List(Of Video) 'clear all
        ' Existing copies are removed and rewritten from the embedded resources on every load.
        ' File.Delete ignores a missing file but throws if the file is in use.
        System.IO.File.Delete(_ffmpeg)
        System.IO.File.Delete(_ffmbc)
        System.IO.File.WriteAllBytes(_ffmpeg, My.Resources.ffmpeg32) ' CREATING files in user directories
        System.IO.File.WriteAllBytes(_ffmbc, My.Resources.ffmbc)

        If My.Settings.LastPreset1 <> "" Then
            CmbCommonPreset.SelectedIndex = My.Settings.LastPreset1
        Else
            ' With no saved preset, the first item is chosen. The label below needs a non-null
            ' selection, so the combo must not be empty.
            CmbCommonPreset.SelectedItem = CmbCommonPreset.Items.Item(0)
        End If
        LblPreset.Text = CmbCommonPreset.SelectedItem.ToString

    End Sub

    ''' <summary>
    ''' Clearing the WS_CAPTION bits removes the system title bar. Dragging and the window buttons
    ''' are then handled by the menu-strip and tb handlers in this class.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Const WS_CAPTION As Int32 = &HC00000
            Dim cp As CreateParams = MyBase.CreateParams
            cp.Style = cp.Style And (Not WS_CAPTION)
            Return cp
        End Get
    End Property


    ''' <summary>
    ''' Records where inside the strip the press happened. The move handler keeps that point under
    ''' the cursor.
    ''' </summary>
    Private Sub MenuStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseDown
        MoveMouseDown = True
        MoveX = e.X
        MoveY = e.Y
    End Sub

    Private Sub MenuStrip1_MouseMove(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseMove
        If MoveMouseDown = True Then
            ' The strip moves with the form, so e.X stays relative to it. For example, pressing at
            ' X=50 and moving to X=58 shifts Left by 8, which puts the grab point back at 50.
            Me.Left += (e.X - MoveX)
            Me.Top += (e.Y - MoveY)
        End If
    End Sub
    Private Sub MenuStrip1_MouseUp(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseUp
        MoveMouseDown = False
    End Sub

    ''' <summary>
    ''' Hover swaps to the highlighted image, and leaving restores the plain one; the minimize and
    ''' maximize buttons follow the same pattern.
    ''' </summary>
    Private Sub tbClose_MouseEnter(sender As Object, e As EventArgs) Handles tbClose.MouseEnter
        tbClose.Image = My.Resources.tb_close_ov
    End Sub

    Private Sub tbClose_MouseLeave(sender As Object, e As EventArgs) Handles tbClose.MouseLeave
        tbClose.Image = My.Resources.tb_close
    End Sub
    Private Sub tbClose_Click(sender As Object, e As EventArgs) Handles tbClose.Click
        EndApp()
    End Sub


    Private Sub tbMinimize_MouseEnter(sender As Object, e As EventArgs) Handles tbMinimize.MouseEnter
        tbMinimize.Image = My.Resources.tb_minimize_ov
    End Sub

    Private Sub tbMinimize_MouseLeave(sender As Object, e As EventArgs) Handles tbMinimize.MouseLeave
        tbMinimize.Image = My.Resources.tb_minimize
    End Sub

    Private Sub tbMinimize_Click(sender As Object, e As EventArgs) Handles tbMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tbMaximize_MouseEnter(sender As Object, e As EventArgs) Handles tbMaximize.MouseEnter
        tbMaximize.Image = My.Resources.tb_maximize_ov
    End Sub

    Private Sub tbMaximize_MouseLeave(sender As Object, e As EventArgs) Handles tbMaximize.MouseLeave
        tbMaximize.Image = My.Resources.tb_maximize
    End Sub

    Private Sub tbMaximize_Click(sender As Object, e As EventArgs) Handles tbMaximize.Click
        ' Toggles between Normal and Maximized, then re-runs the layout for the new size.
        If Me.WindowState = FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If
        Form2_Resize(sender, e)
    End Sub

    Private Sub DataGridView1_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        Me.Refresh()
    End Sub
    Private Sub DataGridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown
        ' The flag is true only while a button is held down in the grid. The move handler
        ' therefore repaints during drags and not on every hover.
        IsMouseOnGrid = True
    End Sub

    Private Sub DataGridView1_MouseMove(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseMove
        If IsMouseOnGrid Then
            Me.Refresh()
        End If
    End Sub
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        IsMouseOnGrid = False
    End Sub

    Private Sub Form2_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Caption buttons are right-aligned with a 20 px margin and 5 px gaps. With Width 800 and
        ' 30 px buttons, close goes to 750, maximize to 715 and minimize to 680.
        tbClose.Left = Me.Width - tbClose.Width - 20
        tbMaximize.Left = Me.Width - tbClose.Width - 20 - tbMaximize.Width - 5
        tbMinimize.Left = Me.Width - tbClose.Width - 20 - tbMaximize.Width - 5 - tbMinimize.Width - 5

        PicBorderTopGrid.Width = Me.Width
        BtnEncode.Left = Me.Width - BtnEncode.Width - 20
        DataGridView1.Width = Me.Width - 20
        ' The grid takes whatever height is left after GroupBox1, PnlDetails and 80 px of fixed
        ' spacing.
        DataGridView1.Height = Me.Height - GroupBox1.Height - 50 - PnlDetails.Height - 30

        ' A left margin equal to the leftover width pushes the About item toward the right edge.
        AboutToolStripMenuItem.Margin = New Padding(Me.Width - FileToolStripMenuItem.Width - AboutToolStripMenuItem.Width - tbClose.Width - tbMinimize.Width - 100, 0, 0, 0)

        HScrollBar1.Width = Me.Width - Panel3.Width - 110
        HScrollBar2.Width = Me.Width - Panel3.Width - 110

        ' The label and text box fill PnlOutput minus Label18 and the button, and the button then
        ' sits 5 px after the text box.
        Label20.Width = PnlOutput.Width - Label18.Width - BtnSetOutputFile.Width - 20
        TxtDestinationFile.Width = PnlOutput.Width - Label18.Width - BtnSetOutputFile.Width - 30
        BtnSetOutputFile.Left = TxtDestinationFile.Left + TxtDestinationFile.Width + 5
    End Sub

    Private Sub AddToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each path As String In OpenFileDialog1.FileNames
                Dim fileInfo As New System.IO.FileInfo(path)
                ' Extensions are compared lowercased and without the dot, so "clip.MOV" matches
                ' "mov". List entries are not trimmed, so they must contain no spaces. Files that
                ' do not match are skipped without notice.
                If Encode.SourceExtensionFiles.ToLower.Split(",").Contains(fileInfo.Extension.ToLower.Replace(".", "")) Then
                    AddVideoRowWithInfo(path)
                End If
            Next
            ' Runs after every confirmed dialog, even when no file was added.
            SelectFirstRowIfNone()
        End If
    End Sub


End Class
