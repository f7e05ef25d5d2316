''' <summary>The Playlist window (Form2), opened from the main window's menu as a user opens it.</summary>
Public Class PlaylistTests

    ''' <summary>A fresh Playlist window over no lists, with the default list names.</summary>
    Private Shared Function OpenPlaylist() As Windows_Media_Player_Plus.Form2
        ' Closing the current window means the menu below makes a new one, which reads the lists
        ' again from disk and settings.
        Player.Forms.Form2.Close()
        ' Deleting the documents folder removes every list's folder and files, so each test starts
        ' with no lists.
        If Directory.Exists(Documents) Then Directory.Delete(Documents, True)
        ' Resetting the settings puts each list's name back to its default, such as "playlist1".
        Player.Settings.Reset()
        ' The window is opened through the menu, as a user opens it.
        Player.Forms.Form1.PlaylistToolStripMenuItem.PerformClick()
        Return Player.Forms.Form2
    End Function

    Private Shared Function ListFile(ParamArray parts As String()) As String()
        ' Reads a list file under the documents folder as lines; a file with nothing in it gives
        ' an empty array.
        Return IO.File.ReadAllLines(Path.Combine({Documents}.Concat(parts).ToArray()))
    End Function

    Private Shared Sub Drop(ByVal form As Windows_Media_Player_Plus.Form2, ByVal list As TreeNode, ParamArray files As String())
        ' The list must be selected first, since the drop goes into the list shown in lstFiles.
        form.TreeView1.SelectedNode = list
        Dim data As New DataObject(DataFormats.FileDrop, files)
        ' A file drop carrying the paths is raised through the protected OnDragDrop, with Copy as
        ' both allowed and chosen effect.
        Raise(form.lstFiles, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>A playlist holding the given files, dropped on it, and selected.</summary>
    Private Shared Function PlaylistOf(ParamArray files As String()) As Windows_Media_Player_Plus.Form2
        Dim form = OpenPlaylist()
        ' ToolStripButton1 makes Playlist1, and the files are dropped onto it, the first child of
        ' the first root.
        form.ToolStripButton1.PerformClick()
        Drop(form, form.TreeView1.Nodes(0).Nodes(0), files)
        Return form
    End Function

    Private Shared Function Titles(ByVal list As ListView) As String()
        ' Only the first column, the title, is taken from each row.
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub AddButtonsMakeEachListWithEmptyFiles()
        OnUi(Sub()
                 Dim form = OpenPlaylist()
                 ' One list of each kind: playlist, Music To Go, and video.
                 form.ToolStripButton1.PerformClick()
                 form.ToolStripButton2.PerformClick()
                 form.ToolStripButton3.PerformClick()
                 Assert.Equal("Playlist1", form.TreeView1.Nodes(0).Nodes(0).Text)
                 ' The tree shows "Playlist1" while the setting holds "playlist1", so the name
                 ' shown and the name stored differ in case.
                 Assert.Equal("playlist1", Player.Settings.playlist1)
                 Assert.Equal("Music To Go 1", form.TreeView1.Nodes(1).Nodes(0).Text)
                 Assert.Equal("Video 1", form.TreeView1.Nodes(2).Nodes(0).Text)
                 ' Each new list gets a folder with a titles file and a locations file, both
                 ' empty.
                 Assert.Empty(ListFile("Playlist", "Playlist1", "playlist_title.txt"))
                 Assert.Empty(ListFile("Playlist", "Playlist1", "playlist_loc.txt"))
                 Assert.Empty(ListFile("MusicToGo", "MusicToGo1", "musicTitle.txt"))
                 Assert.Empty(ListFile("MusicToGo", "MusicToGo1", "musicLocation.txt"))
                 Assert.Empty(ListFile("Video", "Video1", "videoTitle.txt"))
                 Assert.Empty(ListFile("Video", "Video1", "videoLocation.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub AddingStopsAtFivePlaylistsAndOneOfTheOtherLists()
        OnUi(Sub()
                 Dim form = OpenPlaylist()
                 ' Six clicks of each button are one more than the largest limit, so every cap is
                 ' reached and tested.
                 For i = 1 To 6
                     form.ToolStripButton1.PerformClick()
                     form.ToolStripButton2.PerformClick()
                     form.ToolStripButton3.PerformClick()
                 Next
                 ' At most five playlists and one list of each other kind; the sixth clicks must
                 ' add nothing.
                 Assert.Equal(5, form.TreeView1.Nodes(0).Nodes.Count)
                 Assert.Equal(1, form.TreeView1.Nodes(1).Nodes.Count)
                 Assert.Equal(1, form.TreeView1.Nodes(2).Nodes.Count)
                 ' Once five playlists exist, their add button is turned off.
                 Assert.False(form.ToolStripButton1.Enabled)
                 ' Only five playlist folders exist on disk, so the refused clicks made none.
                 Assert.Equal(5, Directory.GetDirectories(Path.Combine(Documents, "Playlist")).Length)
             End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAListLoadsItAndARootEmptiesTheView()
        OnUi(Sub()
                 Dim form = OpenPlaylist()
                 form.ToolStripButton1.PerformClick()
                 ' The files are written after the list exists, so selecting the node must read
                 ' them from disk rather than from memory.
                 IO.File.WriteAllText(Path.Combine(Documents, "Playlist", "Playlist1", "playlist_title.txt"), "one" & vbCrLf & "two" & vbCrLf)
                 IO.File.WriteAllText(Path.Combine(Documents, "Playlist", "Playlist1", "playlist_loc.txt"), "/m/one.mp3" & vbCrLf & "/m/two.mp3" & vbCrLf)
                 ' Selecting a list's node loads its titles and paths side by side, CRLF-separated
                 ' lines giving one row each.
                 form.TreeView1.SelectedNode = form.TreeView1.Nodes(0).Nodes(0)
                 Assert.Equal({"one", "two"}, Titles(form.lstFiles))
                 Assert.Equal("/m/two.mp3", form.lstFiles.Items(1).SubItems(1).Text)
                 ' Label2 shows the row count, here 2.
                 Assert.Equal("2", form.Label2.Text)
                 Assert.True(form.lstFiles.AllowDrop)
                 ' Selecting a root node rather than a list must empty the view, set the count to
                 ' 0 and refuse drops, since there is no list to drop into.
                 form.TreeView1.SelectedNode = form.TreeView1.Nodes(0)
                 Assert.Empty(form.lstFiles.Items)
                 Assert.Equal("0", form.Label2.Text)
                 Assert.False(form.lstFiles.AllowDrop)
             End Sub)
    End Sub

    <Fact>
    Public Sub DroppedAudioAndVideoFilesJoinTheirListsAndFiles()
        OnUi(Sub()
                 Dim song = MediaFile("song.mp3"), loud = MediaFile("LOUD.WAV"), clip = MediaFile("clip.mpeg")
                 ' "LOUD.WAV" is accepted despite its upper-case extension, and each title is the
                 ' file name without extension.
                 Dim form = PlaylistOf(song, loud)
                 Assert.Equal({"song", "LOUD"}, Titles(form.lstFiles))
                 ' A drop adds rows to the view and also rewrites both files of the list, in the
                 ' order dropped.
                 Assert.Equal({"song", "LOUD"}, ListFile("Playlist", "Playlist1", "playlist_title.txt"))
                 Assert.Equal({song, loud}, ListFile("Playlist", "Playlist1", "playlist_loc.txt"))
                 form.ToolStripButton3.PerformClick()
                 ' A video file dropped on the video list goes into that list's own pair of files.
                 Drop(form, form.TreeView1.Nodes(2).Nodes(0), clip)
                 Assert.Equal({"clip"}, ListFile("Video", "Video1", "videoTitle.txt"))
                 Assert.Equal({clip}, ListFile("Video", "Video1", "videoLocation.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesOfTheOtherKindAreSkipped()
        OnUi(Sub()
                 ' Neither a text file nor this video file is taken into a playlist.
                 Dim form = PlaylistOf(MediaFile("notes.txt"), MediaFile("clip.mp4"))
                 Assert.Empty(form.lstFiles.Items)
                 form.ToolStripButton3.PerformClick()
                 ' An audio file dropped on the video list is refused in the same way, and nothing
                 ' reaches the list's files.
                 Drop(form, form.TreeView1.Nodes(2).Nodes(0), MediaFile("song.mp3"))
                 Assert.Empty(form.lstFiles.Items)
                 Assert.Empty(ListFile("Video", "Video1", "videoTitle.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteKeyRemovesTheSelectedEntryAfterYes()
        OnUi(Sub()
                 Dim form = PlaylistOf(MediaFile("one.mp3"), MediaFile("two.mp3"))
                 form.lstFiles.Items(0).Selected = True
                 ' The Delete key asks for confirmation; this message uses a CRLF line break
                 ' between its two sentences.
                 Dim box = WithDialog(Sub() Raise(form.lstFiles, "OnKeyDown", New KeyEventArgs(Keys.Delete)), Sub(d) ClickButton(d, "Yes"))
                 Assert.Equal("Deleting: one" & vbCrLf & "Are you sure?", Message(box))
                 Assert.Equal({"two"}, Titles(form.lstFiles))
                 ' After Yes the entry leaves both the view and the titles file.
                 Assert.Equal({"two"}, ListFile("Playlist", "Playlist1", "playlist_title.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteSelectedKeepsTheEntryAfterNo()
        OnUi(Sub()
                 Dim form = PlaylistOf(MediaFile("one.mp3"))
                 form.lstFiles.Items(0).Selected = True
                 ' After No the entry stays in both the view and the titles file.
                 WithDialog(Sub() form.DeleteSelectedToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "No"))
                 Assert.Equal({"one"}, Titles(form.lstFiles))
                 Assert.Equal({"one"}, ListFile("Playlist", "Playlist1", "playlist_title.txt"))
             End Sub)
    End Sub

    ''' <summary>Right-clicks a list and answers Rename's prompt with the given button.</summary>
    Private Shared Sub Rename(ByVal form As Windows_Media_Player_Plus.Form2, ByVal list As TreeNode, ByVal typed As String, ByVal button As String)
        ' Right-clicking inside the node's bounds (2 pixels in) raises NodeMouseClick for that
        ' node, so Rename acts on it.
        Raise(form.TreeView1, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(list, MouseButtons.Right, 1, list.Bounds.X + 2, list.Bounds.Y + 2))
        WithDialog(Sub() form.RenameToolStripMenuItem.PerformClick(),
                   Sub(d)
                       ' The prompt holds a single TextBox; the typed name goes there before the
                       ' button is clicked.
                       AllControls(d).OfType(Of TextBox).Single().Text = typed
                       ClickButton(d, button)
                   End Sub)
        ' The context menu is closed so it doesn't stay open over later steps.
        form.ContextMenuStrip1.Close()
    End Sub

    <Fact>
    Public Sub RenameKeepsTheNewNameWhenOpenedAgain()
        OnUi(Sub()
                 Dim form = OpenPlaylist()
                 form.ToolStripButton1.PerformClick()
                 form.ToolStripButton3.PerformClick()
                 Rename(form, form.TreeView1.Nodes(2).Nodes(0), "Road Trip", "OK")
                 Assert.Equal("Road Trip", form.TreeView1.Nodes(2).Nodes(0).Text)
                 form.Close()
                 ' Reloading the settings and opening a new window proves the new name was saved,
                 ' not only shown.
                 Player.Settings.Reload()
                 Player.Forms.Form1.PlaylistToolStripMenuItem.PerformClick()
                 Assert.Equal("Road Trip", Player.Forms.Form2.TreeView1.Nodes(2).Nodes(0).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub RenameCancelledKeepsTheName()
        OnUi(Sub()
                 Dim form = OpenPlaylist()
                 form.ToolStripButton1.PerformClick()
                 ' The typed name must be dropped on Cancel, leaving both the node and the setting
                 ' unchanged.
                 Rename(form, form.TreeView1.Nodes(0).Nodes(0), "Ignored", "Cancel")
                 Assert.Equal("Playlist1", form.TreeView1.Nodes(0).Nodes(0).Text)
                 Assert.Equal("playlist1", Player.Settings.playlist1)
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteButtonsRemoveTheLastPlaylistAndTheOtherListsAfterYes()
        OnUi(Sub()
                 Dim form = OpenPlaylist()
                 form.ToolStripButton1.PerformClick()
                 form.ToolStripButton1.PerformClick()
                 form.ToolStripButton2.PerformClick()
                 form.ToolStripButton3.PerformClick()
                 ' The song is dropped on Playlist2, so that list is the one on view when it is
                 ' deleted.
                 Drop(form, form.TreeView1.Nodes(0).Nodes(1), MediaFile("song.mp3"))
                 ' ToolStripButton4 removes the last playlist, Playlist2, and asks first, naming
                 ' it.
                 Dim box = WithDialog(Sub() form.ToolStripButton4.PerformClick(), Sub(d) ClickButton(d, "Yes"))
                 Assert.Equal("Deleting: Playlist2" & vbCrLf & "Do you want to continue?", Message(box))
                 ' The list on view went with it: the view is emptied and takes no drop.
                 Assert.Empty(form.lstFiles.Items)
                 Assert.False(form.lstFiles.AllowDrop)
                 ' ToolStripButton5 and ToolStripButton6 remove the Music To Go and video lists,
                 ' each after Yes.
                 WithDialog(Sub() form.ToolStripButton5.PerformClick(), Sub(d) ClickButton(d, "Yes"))
                 WithDialog(Sub() form.ToolStripButton6.PerformClick(), Sub(d) ClickButton(d, "Yes"))
                 ' The remaining playlist node now reads "playlist1", its setting's value, while
                 ' its folder is still named "Playlist1".
                 Assert.Equal({"playlist1"}, form.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                 Assert.Empty(form.TreeView1.Nodes(1).Nodes)
                 Assert.Empty(form.TreeView1.Nodes(2).Nodes)
                 Assert.Equal({"Playlist1"}, Directory.GetDirectories(Path.Combine(Documents, "Playlist")).Select(Function(d) Path.GetFileName(d)))
                 ' Both other lists' folders are removed from disk as well.
                 Assert.False(Directory.Exists(Path.Combine(Documents, "MusicToGo", "MusicToGo1")))
                 Assert.False(Directory.Exists(Path.Combine(Documents, "Video", "Video1")))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteButtonKeepsTheListAfterNo()
        OnUi(Sub()
                 Dim form = OpenPlaylist()
                 form.ToolStripButton1.PerformClick()
                 ' After No the playlist stays in the tree and on disk.
                 WithDialog(Sub() form.ToolStripButton4.PerformClick(), Sub(d) ClickButton(d, "No"))
                 Assert.Equal(1, form.TreeView1.Nodes(0).Nodes.Count)
                 Assert.True(Directory.Exists(Path.Combine(Documents, "Playlist", "Playlist1")))
             End Sub)
    End Sub

    <Fact>
    Public Sub PlaySelectedQueuesThatEntryAndAMissingFileIsRefused()
        OnUi(Sub()
                 Dim song = MediaFile("song.mp3"), gone = MediaFile("gone.mp3")
                 Dim form = PlaylistOf(song, gone)
                 IO.File.Delete(gone)
                 form.lstFiles.Items(0).Selected = True
                 ' A double-click replaces the main window's queue with just that entry and plays
                 ' it.
                 Raise(form.lstFiles, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                 AssertQueue({"song"}, {song})
                 form.lstFiles.Items(1).Selected = True
                 ' A row whose file was deleted is refused with a message, and the queue is left
                 ' as it was.
                 Dim box = WithDialog(Sub() form.PlaySelectedToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "OK"))
                 Assert.Equal("File doesn't exists.", Message(box))
                 AssertQueue({"song"}, {song})
             End Sub)
    End Sub

    <Fact>
    Public Sub PlaySelectedPlaylistQueuesEveryEntryAndPlaysTheFirst()
        OnUi(Sub()
                 Dim one = MediaFile("one.mp3"), two = MediaFile("two.mp3")
                 Dim form = PlaylistOf(one, two)
                 ' ToolStripButton7 queues every entry of the selected list in order and plays the
                 ' first.
                 form.ToolStripButton7.PerformClick()
                 AssertQueue({"one", "two"}, {one, two})
             End Sub)
    End Sub

    <Fact>
    Public Sub OpenFileLocationStartsExplorerWithTheFile()
        OnUi(Sub()
                 ' A space in the name checks that the path reaches Explorer as one argument and
                 ' isn't split at the space.
                 Dim song = MediaFile("song one.mp3")
                 Dim form = PlaylistOf(song)
                 form.lstFiles.Items(0).Selected = True
                 Dim said = ExplorerArguments(Sub() form.OpenFileLocationToolStripMenuItem.PerformClick())
                 Assert.Equal({"/e,", "/select," & song}, said)
                 IO.File.Delete(song)
                 Dim box = WithDialog(Sub() form.OpenFileLocationToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "OK"))
                 Assert.Equal("File doesn't exists.", Message(box))
             End Sub)
    End Sub
End Class
