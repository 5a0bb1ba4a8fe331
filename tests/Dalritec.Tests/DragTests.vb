' Dropping files and folders on the grid, and dragging the window by its menu bar.
Public Class DragTests

    ''' <summary>
    ''' ClearRows empties the grid, so Videos should hold only what the drop adds. From the dropped
    ''' folder, only a.mov in the inner subfolder is expected; notes.txt is left out.
    ''' </summary>
    <Fact>
    Public Sub DroppingAFolderAddsEachSupportedFileBelowIt()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ClearRows()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dalritec-tests", "drop")
        Directory.CreateDirectory(Path.Combine(folder, "inner"))
        ' Overwrite is allowed so that running the test again does not fail on a file left from
        ' before.
        File.Copy(Clip, Path.Combine(folder, "inner", "a.mov"), True)
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "not a video")
        OnUi(Sub()
                 Dim drop As New DataObject(DataFormats.FileDrop, New String() {folder})
                 ' The drop's key state and coordinates are all zero; only the data object carries
                 ' the folder.
                 UserDoes(window.DataGridView1, "OnDragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                 Assert.Equal({Path.Combine(folder, "inner", "a.mov")}, window.Videos.Select(Function(v) CStr(v.File)))
             End Sub)
    End Sub

    ''' <summary>
    ''' A left-button drag on the menu bar from (10,10) to (30,25) should move the window by the
    ''' pointer's offset, (20,15), at once, with no waiting.
    ''' </summary>
    <Fact>
    Public Sub DraggingTheMenuBarMovesTheWindow()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        OnUi(Sub()
                 Dim start As Drawing.Point = window.Location
                 UserDoes(window.MenuStrip1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                 UserDoes(window.MenuStrip1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 25, 0))
                 UserDoes(window.MenuStrip1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 30, 25, 0))
                 Assert.Equal(New Drawing.Point(start.X + 20, start.Y + 15), window.Location)
             End Sub)
    End Sub

    ''' <summary>
    ''' The same drag on picBar, from (10,10) to (40,30), should move the window by (30,20). This
    ''' move is only awaited, because the window gets there on its timer; releasing the button is
    ''' expected to stop tiForm.
    ''' </summary>
    <Fact>
    Public Sub DraggingTheTitleBarMovesTheWindowOnTheFormTimer()
        Dim window As Dalritec.MainWindow = TheProgram.Main()
        ' The start position is read on the UI thread before any mouse event is sent.
        Dim start As Drawing.Point = OnUi(Function() window.Location)
        OnUi(Sub()
                 UserDoes(window.picBar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                 UserDoes(window.picBar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))
             End Sub)
        Assert.True(WaitFor(Function() window.Location = New Drawing.Point(start.X + 30, start.Y + 20), 10))
        OnUi(Sub() UserDoes(window.picBar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0)))
        Assert.False(OnUi(Function() window.tiForm.Enabled))
    End Sub

End Class
