Imports System.IO

Partial Public Class RAWConverter
  Inherits System.Windows.Forms.Form

#Region "Preview"
  ''' <summary>
  ''' Hides the second to fourth preview boxes and the preview panel, and clears DoPreview so later
  ''' conversions are not treated as previews.
  ''' </summary>
  Private Sub BtnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHide.Click
    pic_preview2.Visible = False
    pic_preview3.Visible = False
    pic_preview4.Visible = False
    PanelPreview.Visible = False
    DoPreview = False
  End Sub

  ''' <summary>
  ''' A button's Flat style marks the chosen preview slot: all four are reset to Popup, then the
  ''' clicked one is set to Flat, and tiPreview_Tick reads that marker to know which box to refresh.
  ''' </summary>
  Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
    BtnPreview.FlatStyle = FlatStyle.Popup
    BtnPreview2.FlatStyle = FlatStyle.Popup
    BtnPreview3.FlatStyle = FlatStyle.Popup
    BtnPreview4.FlatStyle = FlatStyle.Popup
    BtnPreview.FlatStyle = FlatStyle.Flat
    Preview(pic_preview1)
  End Sub

  Private Sub BtnPreview2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview2.Click
    BtnPreview.FlatStyle = FlatStyle.Popup
    BtnPreview2.FlatStyle = FlatStyle.Popup
    BtnPreview3.FlatStyle = FlatStyle.Popup
    BtnPreview4.FlatStyle = FlatStyle.Popup
    BtnPreview2.FlatStyle = FlatStyle.Flat
    ' Button N shows boxes 2 through N, so choosing slot 3 also reveals box 2 and the earlier
    ' previews stay visible for comparison.
    pic_preview2.Visible = True
    Preview(pic_preview2)
  End Sub
  Private Sub BtnPreview3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview3.Click
    BtnPreview.FlatStyle = FlatStyle.Popup
    BtnPreview2.FlatStyle = FlatStyle.Popup
    BtnPreview3.FlatStyle = FlatStyle.Popup
    BtnPreview4.FlatStyle = FlatStyle.Popup
    BtnPreview3.FlatStyle = FlatStyle.Flat
    pic_preview2.Visible = True
    pic_preview3.Visible = True
    Preview(pic_preview3)
  End Sub
  Private Sub BtnPreview4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview4.Click
    BtnPreview.FlatStyle = FlatStyle.Popup
    BtnPreview2.FlatStyle = FlatStyle.Popup
    BtnPreview3.FlatStyle = FlatStyle.Popup
    BtnPreview4.FlatStyle = FlatStyle.Popup
    BtnPreview4.FlatStyle = FlatStyle.Flat
    pic_preview2.Visible = True
    pic_preview3.Visible = True
    pic_preview4.Visible = True
    Preview(pic_preview4)
  End Sub

  ''' <summary>
  ''' Copies the current combo indices into fields, refreshes only the box whose button is Flat,
  ''' then disables itself so each enable gives a single refresh.
  ''' </summary>
  Private Sub tiPreview_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tiPreview.Tick
    cmbWBIndex = cmbWB.SelectedIndex
    cmbInterpolationIndex = cmbInterpolation.SelectedIndex
    If BtnPreview.FlatStyle = FlatStyle.Flat Then Preview(pic_preview1)
    If BtnPreview2.FlatStyle = FlatStyle.Flat Then Preview(pic_preview2)
    If BtnPreview3.FlatStyle = FlatStyle.Flat Then Preview(pic_preview3)
    If BtnPreview4.FlatStyle = FlatStyle.Flat Then Preview(pic_preview4)
    tiPreview.Enabled = False
  End Sub
  ''' <summary>
  ''' Calls the resize handler first so the layout matches the visible boxes, and does nothing when
  ''' the grid has no rows.
  ''' </summary>
  Sub Preview(ByVal pic As PictureBox)
    RAWConverter_Resize(Nothing, Nothing)
    If DataGridView1.Rows.Count > 0 Then
      ' With box 2 hidden the single preview fills the panel and the previous preview file is
      ' deleted; any delete error is ignored.
      If pic_preview2.Visible = False Then
        pic_preview1.Dock = DockStyle.Fill
        Try
          If PreviewFile <> "" Then File.Delete(PreviewFile)
        Catch ex As Exception
        End Try
      Else
        ' With several boxes visible, docking is turned off so the boxes keep the sizes the resize
        ' handler set.
        pic_preview1.Dock = DockStyle.None
      End If
      Try
        ' DoPreview is set before ConvertFiles runs, and PreviewFile is loaded right after it
        ' returns, so the box shows whatever that path holds at that point.
        DoPreview = True


        '############### CONVERT PREVIEW FILE ###############
        ConvertFiles()


        ' Any failure in conversion or loading is swallowed, which leaves the box and panel as
        ' they were.
        pic.Load(PreviewFile)
        PanelPreview.Visible = True
      Catch ex As Exception
      End Try
    End If
  End Sub
  ''' <summary>
  ''' The preset is a fixed-order text file: four header lines are skipped, then sixteen values are
  ''' read in the exact order BtnSavePreset writes them, each converted from its text line to the
  ''' control's type.
  ''' </summary>
  Private Sub BtnLoadPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoadPreset.Click
    If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
      Using preset As New StreamReader(OpenFileDialog2.FileName)
        preset.ReadLine()
        preset.ReadLine()
        preset.ReadLine()
        preset.ReadLine()
        cmbColorspace.SelectedIndex = preset.ReadLine
        Dim whiteBalance As Integer = preset.ReadLine ' set after the multipliers, which switch it to Manual
        UD_rgb_r.Value = preset.ReadLine
        UD_rgb_g.Value = preset.ReadLine
        UD_rgb_b.Value = preset.ReadLine
        UD_rgb_g2.Value = preset.ReadLine
        cmbWB.SelectedIndex = whiteBalance
        cmbInterpolation.SelectedIndex = preset.ReadLine
        UD_s.Value = preset.ReadLine
        ud_k.Value = preset.ReadLine
        ud_b.Value = preset.ReadLine
        ud_H.Value = preset.ReadLine
        cmbGamma.SelectedIndex = preset.ReadLine
        chk_4.Checked = preset.ReadLine
        chk_d.Checked = preset.ReadLine
        chk_h.Checked = preset.ReadLine
        chk_S.Checked = preset.ReadLine
      End Using
    End If
    ' Switching the timer off and on restarts its interval, so one preview refresh with the loaded
    ' settings follows after the delay.
    tiPreview.Enabled = False
    tiPreview.Enabled = True

  End Sub

  Private Sub BtnSavePreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavePreset.Click
    If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
      ' The four header lines here match the four ReadLine calls the loader skips, so both counts
      ' must change together.
      Dim presetWriter As IO.StreamWriter = File.CreateText(SaveFileDialog1.FileName)
      presetWriter.WriteLine("#######################################################################")
      presetWriter.WriteLine("#############---- ELRAVEX DALRITEC RAW DECODER PRESET ----#############")
      presetWriter.WriteLine("########========-- Version 2.8 All rights reserved. ---========########")
      presetWriter.WriteLine("#######################################################################")
      ' The value order from here to the checkboxes is the preset format, and reordering it breaks
      ' loading of every preset file.
      presetWriter.WriteLine(cmbColorspace.SelectedIndex)
      presetWriter.WriteLine(cmbWB.SelectedIndex)
      presetWriter.WriteLine(UD_rgb_r.Value)
      presetWriter.WriteLine(UD_rgb_g.Value)
      presetWriter.WriteLine(UD_rgb_b.Value)
      presetWriter.WriteLine(UD_rgb_g2.Value)
      presetWriter.WriteLine(cmbInterpolation.SelectedIndex)
      presetWriter.WriteLine(UD_s.Value)
      presetWriter.WriteLine(ud_k.Value)
      presetWriter.WriteLine(ud_b.Value)
      presetWriter.WriteLine(ud_H.Value)
      presetWriter.WriteLine(cmbGamma.SelectedIndex)
      ' Booleans are written as True or False text, which the loader converts back when it assigns
      ' Checked.
      presetWriter.WriteLine(chk_4.Checked)
      presetWriter.WriteLine(chk_d.Checked)
      presetWriter.WriteLine(chk_h.Checked)
      presetWriter.WriteLine(chk_S.Checked)
      ' The separator and timestamp lines come after the sixteenth value, and the loader never
      ' reads them.
      presetWriter.WriteLine("||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||||")
      presetWriter.WriteLine("Created on " & Date.Now.ToUniversalTime & "")
      presetWriter.Flush()
      presetWriter.Close()
      MsgBox("OK, preset saved")

    End If
  End Sub

#End Region


#Region "Add Audio"
  ''' <summary>
  ''' Of the selected files, only those ending in wav, mp3, aac or m4a count, and each match
  ''' overwrites the previous one, so the last match wins.
  ''' </summary>
  Private Sub btnAddAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAudio.Click
    Dim result As DialogResult = OpenFileDialog3.ShowDialog()
    If result = Windows.Forms.DialogResult.OK Then
      For Each f As String In OpenFileDialog3.FileNames
        Dim fc As FileInfo = New FileInfo(f)
        ' The extension is lowercased and its dot removed, so "Clip.MP3" gives "mp3", which passes
        ' the check.
        If "wav,mp3,aac,m4a".Split(",").Contains(fc.Extension.ToLower.Replace(".", "")) Then
          txtRAWAddAudioFile.Text = f
          Video.RAWAddAudioFile = f
        End If
      Next
    End If
  End Sub
#End Region

End Class
