''' <summary>
''' Keeps a library of up to five music playlists, one music-to-go list and one video list, shown as
''' children of three fixed root nodes in the tree, and lets the user fill, rename, play and delete
''' them. Each list lives in its own folder under My Documents as two text files, one holding titles
''' and one holding full paths, written line by line in the same order so a title and its path are
''' paired by position. Load rebuilds the tree from which folders exist and sets the three counters;
''' selecting a child then reads its files into lstFiles; drops, deletions and renames change the
''' view; and save writes it back. The selected tree node decides which folder is read or written:
''' save and the drop handler turn its parent and own position into a key such as "03", and the
''' delete buttons raise the wait flag so their own selection changes do not reload the list.
''' Playing copies titles and paths into two list boxes on Form1 and hands a path to its media
''' player control.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' Number of playlist children in the tree, recounted by Load from the folders found on disk;
    ''' the add button names the new folder after this count plus one, and stops at five.
    ''' </summary>
    Dim countplaylist As Integer = 0
    ''' <summary>
    ''' Number of music-to-go children, counted and used the same way as the playlist counter but
    ''' capped at one.
    ''' </summary>
    Dim countmusictoGo As Integer = 0
    ''' <summary>
    ''' Number of video children, counted and used the same way as the playlist counter but capped
    ''' at one.
    ''' </summary>
    Dim countvideoplaylist As Integer = 0
    ''' <summary>
    ''' Node under the last mouse click in the tree, recorded by NodeMouseClick; Rename selects it
    ''' again before deciding which list to rename.
    ''' </summary>
    Dim mySelectedNode As TreeNode
    ''' <summary>
    ''' Root folder for playlists; each PlaylistN subfolder holds playlist_title.txt and
    ''' playlist_loc.txt. The path ends in a backslash, so subfolder names are appended straight
    ''' after it.
    ''' </summary>
    Dim mylocation As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Playlist\"
    ''' <summary>
    ''' Root folder for the music-to-go list, whose MusicToGo1 subfolder holds musicTitle.txt and
    ''' musicLocation.txt.
    ''' </summary>
    Dim mylocation1 As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\MusicToGo\"
    ''' <summary>
    ''' Root folder for the video list, whose Video1 subfolder holds videoTitle.txt and
    ''' videoLocation.txt.
    ''' </summary>
    Dim mylocation2 As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Video\"
    ''' <summary>
    ''' Raised by the three delete buttons while they select nodes in code, so AfterSelect skips
    ''' loading a list for those selections; it is lowered again when they finish.
    ''' </summary>
    Dim wait As Boolean = False

    ''' <summary>
    ''' Loads the list behind the newly selected child into lstFiles and sets whether files may be
    ''' dropped. Each of the seven blocks below pairs one child position with one folder: the first
    ''' playlist child with Playlist1, the second with Playlist2, and so on, then music-to-go and
    ''' video. A block runs only when its title file exists and its node is the selected one, so at
    ''' most one block fills the list.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If Not wait Then
            ' Testing the title file first means the child index on the next line is only read
            ' once that playlist's data exists on disk.
            If My.Computer.FileSystem.FileExists(mylocation & "Playlist1\playlist_title.txt") Then
                If TreeView1.Nodes(0).Nodes(0).IsSelected Then
                    lstFiles.Items.Clear()
                    Dim loc As String = mylocation & "Playlist1\playlist_loc.txt"
                    Dim title As String = mylocation & "Playlist1\playlist_title.txt"
                    ' Only the number of entries in this array matters: it decides whether the
                    ' outer loop below runs at all.
                    Dim locLines As String() = IO.File.ReadAllLines(loc)

                    Dim locTexts As New IO.StreamReader(loc)

                    Dim usedLocText As String
                    Dim titleText As New IO.StreamReader(title)

                    Try
                        Dim title1 As String = titleText.ReadLine()
                        ' Reading the first path here lines it up with the first title read just
                        ' above, so row n gets title line n and path line n.
                        usedLocText = locTexts.ReadLine()

                        ' The inner While reads every remaining title on the first pass, so each
                        ' later pass finds title1 already Nothing and adds nothing. Example: 3
                        ' titles and 3 paths give rows (t1,p1), (t2,p2), (t3,p3) on the first
                        ' pass. If the path file is empty the array is empty, the loop never runs,
                        ' and the list stays empty even when titles exist.
                        For Each usedLocText In locLines
                            While Not title1 Is Nothing
                                Dim item = New ListViewItem(title1)
                                item.SubItems.Add(usedLocText)
                                lstFiles.Items.Add(item)
                                title1 = titleText.ReadLine()
                                ' Advances the path reader in step with the title reader so the
                                ' next row keeps the positional pairing.
                                usedLocText = locTexts.ReadLine()
                            End While
                        Next usedLocText
                        titleText.Close()
                        locTexts.Close()

                    Finally
                        If Not titleText Is Nothing Then
                            titleText.Dispose()
                        End If
                    End Try
                End If
            End If
            ' Same reading and pairing as above, for the second playlist child and the Playlist2
            ' folder.
            If My.Computer.FileSystem.FileExists(mylocation & "Playlist2\playlist_title.txt") Then
                If TreeView1.Nodes(0).Nodes(1).IsSelected Then
                    lstFiles.Items.Clear()
                    Dim loc As String = mylocation & "Playlist2\playlist_loc.txt"
                    Dim title As String = mylocation & "Playlist2\playlist_title.txt"
                    Dim locLines As String() = IO.File.ReadAllLines(loc)

                    Dim locTexts As New IO.StreamReader(loc)

                    Dim usedLocText As String
                    Dim titleText As New IO.StreamReader(title)

                    Try
                        Dim title1 As String = titleText.ReadLine()
                        usedLocText = locTexts.ReadLine()

                        For Each usedLocText In locLines
                            While Not title1 Is Nothing
                                Dim item = New ListViewItem(title1)
                                item.SubItems.Add(usedLocText)
                                lstFiles.Items.Add(item)
                                title1 = titleText.ReadLine()
                                usedLocText = locTexts.ReadLine()
                            End While
                        Next usedLocText
                        titleText.Close()
                        locTexts.Close()

                    Finally
                        If Not titleText Is Nothing Then
                            titleText.Dispose()
                        End If
                    End Try
                End If
            End If

            ' Same reading and pairing, for the third playlist child and the Playlist3 folder.
            If My.Computer.FileSystem.FileExists(mylocation & "Playlist3\playlist_title.txt") Then
                If TreeView1.Nodes(0).Nodes(2).IsSelected Then
                    lstFiles.Items.Clear()
                    Dim loc As String = mylocation & "Playlist3\playlist_loc.txt"
                    Dim title As String = mylocation & "Playlist3\playlist_title.txt"
                    Dim locLines As String() = IO.File.ReadAllLines(loc)

                    Dim locTexts As New IO.StreamReader(loc)

                    Dim usedLocText As String
                    Dim titleText As New IO.StreamReader(title)

                    Try
                        Dim title1 As String = titleText.ReadLine()
                        usedLocText = locTexts.ReadLine()

                        For Each usedLocText In locLines
                            While Not title1 Is Nothing
                                Dim item = New ListViewItem(title1)
                                item.SubItems.Add(usedLocText)
                                lstFiles.Items.Add(item)
                                title1 = titleText.ReadLine()
                                usedLocText = locTexts.ReadLine()
                            End While
                        Next usedLocText
                        titleText.Close()
                        locTexts.Close()

                    Finally
                        If Not titleText Is Nothing Then
                            titleText.Dispose()
                        End If
                    End Try

                End If
            End If
            ' Same reading and pairing, for the fourth playlist child and the Playlist4 folder.
            If My.Computer.FileSystem.FileExists(mylocation & "Playlist4\playlist_title.txt") Then
                If TreeView1.Nodes(0).Nodes(3).IsSelected Then
                    lstFiles.Items.Clear()
                    Dim loc As String = mylocation & "Playlist4\playlist_loc.txt"
                    Dim title As String = mylocation & "Playlist4\playlist_title.txt"
                    Dim locLines As String() = IO.File.ReadAllLines(loc)

                    Dim locTexts As New IO.StreamReader(loc)

                    Dim usedLocText As String
                    Dim titleText As New IO.StreamReader(title)

                    Try
                        Dim title1 As String = titleText.ReadLine()
                        usedLocText = locTexts.ReadLine()

                        For Each usedLocText In locLines
                            While Not title1 Is Nothing
                                Dim item = New ListViewItem(title1)
                                item.SubItems.Add(usedLocText)
                                lstFiles.Items.Add(item)
                                title1 = titleText.ReadLine()
                                usedLocText = locTexts.ReadLine()
                            End While
                        Next usedLocText
                        titleText.Close()
                        locTexts.Close()

                    Finally
                        If Not titleText Is Nothing Then
                            titleText.Dispose()
                        End If
                    End Try

                End If
            End If
            ' Same reading and pairing, for the fifth playlist child and the Playlist5 folder.
            If My.Computer.FileSystem.FileExists(mylocation & "Playlist5\playlist_title.txt") Then
                If TreeView1.Nodes(0).Nodes(4).IsSelected Then
                    lstFiles.Items.Clear()

                    Dim loc As String = mylocation & "Playlist5\playlist_loc.txt"
                    Dim title As String = mylocation & "Playlist5\playlist_title.txt"
                    Dim locLines As String() = IO.File.ReadAllLines(loc)

                    Dim locTexts As New IO.StreamReader(loc)

                    Dim usedLocText As String
                    Dim titleText As New IO.StreamReader(title)

                    Try
                        Dim title1 As String = titleText.ReadLine()
                        usedLocText = locTexts.ReadLine()

                        For Each usedLocText In locLines
                            While Not title1 Is Nothing
                                Dim item = New ListViewItem(title1)
                                item.SubItems.Add(usedLocText)
                                lstFiles.Items.Add(item)
                                title1 = titleText.ReadLine()
                                usedLocText = locTexts.ReadLine()
                            End While
                        Next usedLocText
                        titleText.Close()
                        locTexts.Close()

                    Finally
                        If Not titleText Is Nothing Then
                            titleText.Dispose()
                        End If
                    End Try

                End If
            End If


            ' Same reading and pairing for the only music-to-go child, using the musicTitle and
            ' musicLocation files.
            If My.Computer.FileSystem.FileExists(mylocation1 & "MusicToGo1\musicTitle.txt") Then
                If TreeView1.Nodes(1).Nodes(0).IsSelected Then
                    lstFiles.Items.Clear()

                    Dim loc As String = mylocation1 & "MusicToGo1\musicLocation.txt"
                    Dim title As String = mylocation1 & "MusicToGo1\musicTitle.txt"
                    Dim locLines As String() = IO.File.ReadAllLines(loc)

                    Dim locTexts As New IO.StreamReader(loc)

                    Dim usedLocText As String

                    Dim titleText As New IO.StreamReader(title)

                    Try
                        Dim title1 As String = titleText.ReadLine()
                        usedLocText = locTexts.ReadLine()

                        For Each usedLocText In locLines
                            While Not title1 Is Nothing
                                Dim item = New ListViewItem(title1)
                                item.SubItems.Add(usedLocText)
                                lstFiles.Items.Add(item)
                                title1 = titleText.ReadLine()
                                usedLocText = locTexts.ReadLine()
                            End While
                        Next usedLocText
                        titleText.Close()
                        locTexts.Close()

                    Finally
                        If Not titleText Is Nothing Then
                            titleText.Dispose()
                        End If
                    End Try

                End If
            End If

            ' Same reading and pairing for the only video child, using the videoTitle and
            ' videoLocation files.
            If My.Computer.FileSystem.FileExists(mylocation2 & "Video1\videoTitle.txt") Then
                If TreeView1.Nodes(2).Nodes(0).IsSelected Then
                    lstFiles.Items.Clear()
                    Dim loc As String = mylocation2 & "Video1\videoLocation.txt"
                    Dim title As String = mylocation2 & "Video1\videoTitle.txt"
                    Dim locLines As String() = IO.File.ReadAllLines(loc)

                    Dim locTexts As New IO.StreamReader(loc)

                    Dim usedLocText As String

                    Dim titleText As New IO.StreamReader(title)

                    Try
                        Dim title1 As String = titleText.ReadLine()
                        usedLocText = locTexts.ReadLine()

                        For Each usedLocText In locLines
                            While Not title1 Is Nothing
                                Dim item = New ListViewItem(title1)
                                item.SubItems.Add(usedLocText)
                                lstFiles.Items.Add(item)
                                title1 = titleText.ReadLine()
                                usedLocText = locTexts.ReadLine()
                            End While
                        Next usedLocText
                        titleText.Close()
                        locTexts.Close()

                    Finally
                        If Not titleText Is Nothing Then
                            titleText.Dispose()
                        End If
                    End Try

                End If
            End If
            ' Load names the three root nodes Node0, Node1 and Node2. Selecting a root shows no
            ' list and turns drops off, which keeps the drop handler from running while the
            ' selected node has no parent.
            If TreeView1.SelectedNode.Name = "Node0" Or TreeView1.SelectedNode.Name = "Node1" Or TreeView1.SelectedNode.Name = "Node2" Then
                lstFiles.Items.Clear()
                lstFiles.AllowDrop = False
            Else
                lstFiles.AllowDrop = True
            End If
        End If
        ' Runs even while wait is raised, so the count label always matches what lstFiles holds.
        Label2.Text = lstFiles.Items.Count
    End Sub
    ''' <summary>
    ''' Renames the right-clicked list by storing the new text in that list's user setting and on
    ''' its node. Only the display name changes; the folder keeps its numbered name, and Load reads
    ''' the setting back as the node's text.
    ''' </summary>
    Private Sub RenameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenameToolStripMenuItem.Click
        ' Clicking the menu can move the selection, so the node saved on the right-click is
        ' selected again before the IsSelected checks below.
        TreeView1.SelectedNode = mySelectedNode
        Dim strName As String = InputBox("Please enter new name", "Rename", "New Name")
        ' InputBox returns an empty string both for Cancel and for blank input; either one leaves
        ' the list as it is.
        If strName = "" Then
            Exit Sub
        End If
        ' The folder-existence test runs before the child index is read, so the index is only
        ' touched when that list's data is present; the same pattern repeats for each list below.
        If My.Computer.FileSystem.FileExists(mylocation & "Playlist1\playlist_title.txt") Then
            If TreeView1.Nodes(0).Nodes(0).IsSelected Then
                My.Settings.playlist1 = strName.ToString
                My.Settings.Save()
                TreeView1.Nodes(0).Nodes(0).Text = strName.ToString
            End If
        End If
        If My.Computer.FileSystem.FileExists(mylocation & "Playlist2\playlist_title.txt") Then
            If TreeView1.Nodes(0).Nodes(1).IsSelected Then
                My.Settings.playlist2 = strName.ToString
                My.Settings.Save()
                TreeView1.Nodes(0).Nodes(1).Text = strName.ToString
            End If
        End If
        If My.Computer.FileSystem.FileExists(mylocation & "Playlist3\playlist_title.txt") Then
            If TreeView1.Nodes(0).Nodes(2).IsSelected Then
                My.Settings.playlist3 = strName.ToString
                My.Settings.Save()
                TreeView1.Nodes(0).Nodes(2).Text = strName.ToString
            End If
        End If
        If My.Computer.FileSystem.FileExists(mylocation & "Playlist4\playlist_title.txt") Then
            If TreeView1.Nodes(0).Nodes(3).IsSelected Then
                My.Settings.playlist4 = strName.ToString
                My.Settings.Save()
                TreeView1.Nodes(0).Nodes(3).Text = strName.ToString
            End If
        End If
        If My.Computer.FileSystem.FileExists(mylocation & "Playlist5\playlist_title.txt") Then
            If TreeView1.Nodes(0).Nodes(4).IsSelected Then
                My.Settings.playlist5 = strName.ToString
                My.Settings.Save()
                TreeView1.Nodes(0).Nodes(4).Text = strName.ToString
            End If
        End If
        ' Music-to-go rename, stored in the musicToGo setting.
        If My.Computer.FileSystem.FileExists(mylocation1 & "\MusicToGo1\musicTitle.txt") Then
            If TreeView1.Nodes(1).Nodes(0).IsSelected Then
                My.Settings.musicToGo = strName.ToString
                My.Settings.Save()
                TreeView1.Nodes(1).Nodes(0).Text = strName.ToString
            End If
        End If
        ' Video rename, stored in the video setting.
        If My.Computer.FileSystem.FileExists(mylocation2 & "\Video1\videoTitle.txt") Then
            If TreeView1.Nodes(2).Nodes(0).IsSelected Then
                My.Settings.video = strName.ToString
                My.Settings.Save()
                TreeView1.Nodes(2).Nodes(0).Text = strName.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the dropped files to the list shown for the selected child, filtered by kind: video
    ''' files only for the video list, audio files for music-to-go and all playlists. Each kept file
    ''' becomes a row with its name, minus the extension, as title and its full path as the second
    ''' column, and the whole list is then saved to that child's folder.
    ''' </summary>
    Private Sub lstFiles_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFiles.DragDrop
        ' Parent position followed by own position, as text: the first video child gives "20",
        ' music-to-go "10", and playlists "00" to "04".
        Dim nodeKey As String = TreeView1.SelectedNode.Parent.Index & TreeView1.SelectedNode.Index
        If Not TreeView1.Nodes(0).IsSelected And Not TreeView1.Nodes(1).IsSelected And Not TreeView1.Nodes(2).IsSelected Then

            ' Video files are accepted only on the video list.
            If nodeKey = "20" Then
                If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                    ' Declare a variable that will store the value of the dragged files data.
                    Dim MyFiles() As String
                    Dim MyFile, ext, fileName As String
                    ' For a file drop the data is an array of full paths, one for each dragged
                    ' file.
                    MyFiles = e.Data.GetData(DataFormats.FileDrop)
                    For Each MyFile In MyFiles
                        ext = My.Computer.FileSystem.GetFileInfo(MyFile).Extension
                        fileName = My.Computer.FileSystem.GetFileInfo(MyFile).Name
                        ' String comparison here is case-sensitive, so only the spellings listed
                        ' are accepted; for example ".Mp4" or ".Avi" would be skipped.
                        If ext = ".3gp" Or ext = ".wmv" Or ext = ".avi" Or ext = ".flv" Or ext = ".MPEG" Or ext = ".mp4" Or ext = ".MP4" Or ext = ".3GP" Or ext = ".WMV" Or ext = ".AVI" Or ext = ".FLV" Or ext = ".mpeg" Then
                            ' Removes as many characters as the extension has, including the dot:
                            ' "clip.mpeg" with ".mpeg" (5 characters) becomes "clip".
                            fileName = fileName.Remove(fileName.Length - ext.Length, ext.Length)
                            Dim listitem As ListViewItem = lstFiles.Items.Add(fileName)
                            listitem.StateImageIndex = 0
                            listitem.SubItems.Add(MyFile)
                            ' The count label is refreshed after each accepted file.
                            Label2.Text = lstFiles.Items.Count
                        End If
                    Next
                    ' Rewrites both files of the selected folder from the whole list, including
                    ' rows that were already there.
                    save()
                End If
            End If

            ' Audio files go to music-to-go (key "10") or to any playlist, meaning any child whose
            ' parent is the first root; the index is compared with the text "0" after conversion.
            If nodeKey = "10" Or TreeView1.SelectedNode.Parent.Index = "0" Then
                If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                    ' Declare a variable that will store the value of the dragged files data.
                    Dim MyFiles() As String
                    Dim MyFile, ext, fileName As String
                    MyFiles = e.Data.GetData(DataFormats.FileDrop)
                    For Each MyFile In MyFiles
                        ext = My.Computer.FileSystem.GetFileInfo(MyFile).Extension
                        fileName = My.Computer.FileSystem.GetFileInfo(MyFile).Name
                        ' Every audio extension listed is four characters long, dot included,
                        ' which the fixed trim below depends on.
                        If ext = ".wav" Or ext = ".m4a" Or ext = ".mid" Or ext = ".mpa" Or ext = ".wma" Or ext = ".mp3" Or ext = ".WAV" Or ext = ".M4A" Or ext = ".MID" Or ext = ".MPA" Or ext = ".WMA" Or ext = ".MP3" Then
                            ' Drops the last four characters: "song.mp3" becomes "song".
                            fileName = fileName.Remove(fileName.Length - 4, 4)
                            Dim listitem As ListViewItem = lstFiles.Items.Add(fileName)
                            listitem.StateImageIndex = 0
                            listitem.SubItems.Add(MyFile)
                            Label2.Text = lstFiles.Items.Count
                        End If
                    Next
                    save()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the copy cursor only for file drops; for any other data the effect is None and
    ''' DragDrop does not fire.
    ''' </summary>
    Private Sub lstFiles_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFiles.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' The Delete key removes a row in the same way as the context menu item.
    ''' </summary>
    Private Sub lstFiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFiles.KeyDown
        If e.KeyCode = Keys.Delete Then
            DeleteItem()
        End If
    End Sub

    ''' <summary>
    ''' After a Yes answer, removes the first selected row and saves the list, so the row also
    ''' disappears from the folder's files. With nothing selected no prompt is shown.
    ''' </summary>
    Public Sub DeleteItem()
        If lstFiles.SelectedItems.Count > 0 Then
            Dim Result As DialogResult
            Result = MessageBox.Show("Deleting: " & lstFiles.SelectedItems(0).Text & vbCrLf & "Are you sure?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                ' Only SelectedItems(0) is removed, even when several rows are selected.
                lstFiles.SelectedItems(0).Remove()
                Label2.Text = lstFiles.Items.Count
                ' Saves to the folder of the selected child, which is the one whose rows are on
                ' screen.
                save()
            End If
        End If
    End Sub

    Private Sub lstFiles_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFiles.MouseDoubleClick
        playselected()
    End Sub

    ''' <summary>
    ''' Sends selected rows to Form1 for playback. For each row whose path still exists, Form1's two
    ''' list boxes are emptied and given just that title and path, and the player control gets the
    ''' path; when several rows are selected, the last one with an existing file is what remains.
    ''' </summary>
    Public Sub playselected()
        For Each item As ListViewItem In lstFiles.SelectedItems
            ' The path is in the second column; a file moved or deleted since it was added gets
            ' only a warning.
            If System.IO.File.Exists(item.SubItems(1).Text) = False Then
                MsgBox("File doesn't exists.", MsgBoxStyle.Exclamation)
            Else
                Form1.ListBox1.Items.Clear()
                Form1.Listbox3.Items.Clear()
                Form1.ListBox1.Items.Add(item.SubItems(0).Text)
                Form1.Listbox3.Items.Add(item.SubItems(1).Text)
                ' Selects the single title so Form1's list shows which entry is loaded.
                Form1.Listbox1.SelectedItem = Form1.Listbox1.Items(0)
                Form1.AxWindowsMediaPlayer1.URL = item.SubItems(1).Text
            End If
        Next item

    End Sub
    ''' <summary>
    ''' A right click on the file list opens the row menu at the cursor.
    ''' </summary>
    Private Sub lstFiles_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFiles.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip2.Show(CType(sender, Control), e.Location)
        End If
    End Sub
    'on mouse click
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Right click: select the node under the cursor and, for a child, open the list menu and
        ' highlight that child in blue.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Recorded for Rename, which selects this node again after the menu closes.
            mySelectedNode = TreeView1.GetNodeAt(e.X, e.Y)
            TreeView1.SelectedNode = mySelectedNode

            ' Roots get no menu and no highlight; only the menu for lists is offered.
            If Not TreeView1.Nodes(0).IsSelected And Not TreeView1.Nodes(1).IsSelected And Not TreeView1.Nodes(2).IsSelected Then
                TreeView1.SelectedNode = mySelectedNode
                ContextMenuStrip1.Show(CType(sender, Control), e.Location)
                ' All children of the three roots go back to black so that only one node is blue
                ' at a time.
                For Each currentnode As TreeNode In TreeView1.Nodes(0).Nodes
                    currentnode.ForeColor = Color.Black
                Next
                For Each currentnode1 As TreeNode In TreeView1.Nodes(1).Nodes
                    currentnode1.ForeColor = Color.Black
                Next
                For Each currentnode2 As TreeNode In TreeView1.Nodes(2).Nodes
                    currentnode2.ForeColor = Color.Black
                Next
                TreeView1.SelectedNode.ForeColor = Color.Blue
            End If
        End If
        ' Left click: reset the colours and highlight the clicked child, leaving roots uncoloured.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            For Each currentnode As TreeNode In TreeView1.Nodes(0).Nodes
                currentnode.ForeColor = Color.Black
            Next
            For Each currentnode1 As TreeNode In TreeView1.Nodes(1).Nodes
                currentnode1.ForeColor = Color.Black
            Next
            For Each currentnode2 As TreeNode In TreeView1.Nodes(2).Nodes
                currentnode2.ForeColor = Color.Black
            Next

            mySelectedNode = TreeView1.GetNodeAt(e.X, e.Y)
            ' The empty branch leaves roots uncoloured.
            If mySelectedNode.Name = "Node0" Or mySelectedNode.Name = "Node1" Or mySelectedNode.Name = "Node2" Then

            Else

                mySelectedNode.ForeColor = Color.Blue
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes lstFiles to the two files of the folder that belongs to the selected child,
    ''' overwriting what was there. Titles and paths go to separate files in row order, one line
    ''' each ending in CRLF, which is the positional layout AfterSelect reads back.
    ''' </summary>
    Public Sub save()
        ' Built the same way as in the drop handler; for example "03" is the fourth playlist child
        ' and maps to the Playlist4 folder below.
        Dim nodeKey As String = TreeView1.SelectedNode.Parent.Index & TreeView1.SelectedNode.Index
        If nodeKey = "00" Then
            Dim fname As String
            fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Playlist\"
            ' False means overwrite rather than append, so removed rows are gone from the file as
            ' well.
            Dim sw As New System.IO.StreamWriter(fname + "Playlist1\playlist_title.txt", False)
            Dim sw1 As New System.IO.StreamWriter(fname + "Playlist1\playlist_loc.txt", False)
            For Each item As ListViewItem In lstFiles.Items
                ' The titles file and the paths file are written in the same loop so line n of
                ' each stays the same row.
                sw.Write(item.SubItems(0).Text & vbCrLf)
                sw1.Write(item.SubItems(1).Text & vbCrLf)
            Next item
            sw.Close()
            sw1.Close()
        ElseIf nodeKey = "01" Then
            Dim fname As String
            fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Playlist\"
            Dim sw As New System.IO.StreamWriter(fname + "Playlist2\playlist_title.txt", False)
            Dim sw1 As New System.IO.StreamWriter(fname + "Playlist2\playlist_loc.txt", False)
            For Each item As ListViewItem In lstFiles.Items
                sw.Write(item.SubItems(0).Text & vbCrLf)
                sw1.Write(item.SubItems(1).Text & vbCrLf)
            Next item
            sw.Close()
            sw1.Close()
        ElseIf nodeKey = "02" Then
            Dim fname As String
            fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Playlist\"
            Dim sw As New System.IO.StreamWriter(fname + "Playlist3\playlist_title.txt", False)
            Dim sw1 As New System.IO.StreamWriter(fname + "Playlist3\playlist_loc.txt", False)
            For Each item As ListViewItem In lstFiles.Items
                sw.Write(item.SubItems(0).Text & vbCrLf)
                sw1.Write(item.SubItems(1).Text & vbCrLf)
            Next item
            sw.Close()
            sw1.Close()
        ElseIf nodeKey = "03" Then
            Dim fname As String
            fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Playlist\"
            Dim sw As New System.IO.StreamWriter(fname + "Playlist4\playlist_title.txt", False)
            Dim sw1 As New System.IO.StreamWriter(fname + "Playlist4\playlist_loc.txt", False)
            For Each item As ListViewItem In lstFiles.Items
                sw.Write(item.SubItems(0).Text & vbCrLf)
                sw1.Write(item.SubItems(1).Text & vbCrLf)
            Next item
            sw.Close()
            sw1.Close()
        ElseIf nodeKey = "04" Then
            Dim fname As String
            fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Playlist\"
            Dim sw As New System.IO.StreamWriter(fname + "Playlist5\playlist_title.txt", False)
            Dim sw1 As New System.IO.StreamWriter(fname + "Playlist5\playlist_loc.txt", False)
            For Each item As ListViewItem In lstFiles.Items
                sw.Write(item.SubItems(0).Text & vbCrLf)
                sw1.Write(item.SubItems(1).Text & vbCrLf)
            Next item
            sw.Close()
            sw1.Close()
        ElseIf nodeKey = "10" Then
            Dim fname As String
            fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\MusicToGo\"
            Dim sw As New System.IO.StreamWriter(fname + "MusicToGo1\musicTitle.txt", False)
            Dim sw1 As New System.IO.StreamWriter(fname + "MusicToGo1\musicLocation.txt", False)
            For Each item As ListViewItem In lstFiles.Items
                sw.Write(item.SubItems(0).Text & vbCrLf)
                sw1.Write(item.SubItems(1).Text & vbCrLf)
            Next item
            sw.Close()
            sw1.Close()
        ElseIf nodeKey = "20" Then
            Dim fname As String
            fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Windows_Media_Player_Plus\Video\"
            Dim sw As New System.IO.StreamWriter(fname + "Video1\videoTitle.txt", False)
            Dim sw1 As New System.IO.StreamWriter(fname + "Video1\videoLocation.txt", False)
            For Each item As ListViewItem In lstFiles.Items
                sw.Write(item.SubItems(0).Text & vbCrLf)
                sw1.Write(item.SubItems(1).Text & vbCrLf)
            Next item
            sw.Close()
            sw1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from disk and resets the counters; the delete buttons call it again after
    ''' removing a folder so positions and counts start fresh.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the three roots and all children so nothing from an earlier build is left.
        TreeView1.Nodes.Clear()
        ' The rebuilt tree has no list selected, so the view is emptied and drops are blocked as
        ' for a root.
        lstFiles.Items.Clear()
        lstFiles.AllowDrop = False
        Label2.Text = lstFiles.Items.Count
        ' Key and text are the same, image indexes 0, 1 and 2 pick each root's icon, and the Node0
        ' to Node2 names are what other handlers test to tell a root from a child.
        TreeView1.Nodes.Add("Music Playlist", "Music Playlist", 0, 0).Name = "Node0"
        TreeView1.Nodes.Add("Music On Go", "Music On Go", 1, 1).Name = "Node1"
        TreeView1.Nodes.Add("Videos", "Videos", 2, 2).Name = "Node2"
        ' Counters restart at zero and are raised once for each folder found below.
        countplaylist = 0
        countmusictoGo = 0
        countvideoplaylist = 0
        TreeView1.ImageList = ImageList1

        If countplaylist >= 5 Then
            ToolStripButton1.Enabled = False
        Else
            ' Folders are checked in order 1 to 5, so children are added in folder order and each
            ' found folder adds one to the counter.
            If System.IO.File.Exists(mylocation & "Playlist1\playlist_title.txt") Then

                ' The saved setting for this folder is used as both key and display text, so a
                ' rename survives a reload.
                TreeView1.Nodes(0).Nodes.Add(My.Settings.playlist1, My.Settings.playlist1, 0, 0)
                ToolStripButton1.Enabled = True
                countplaylist = countplaylist + 1
            End If
            If System.IO.File.Exists(mylocation & "Playlist2\playlist_title.txt") Then

                TreeView1.Nodes(0).Nodes.Add(My.Settings.playlist2, My.Settings.playlist2, 0, 0)
                ToolStripButton1.Enabled = True
                countplaylist = countplaylist + 1
            End If
            If System.IO.File.Exists(mylocation & "Playlist3\playlist_title.txt") Then

                TreeView1.Nodes(0).Nodes.Add(My.Settings.playlist3, My.Settings.playlist3, 0, 0)
                ToolStripButton1.Enabled = True
                countplaylist = countplaylist + 1
            End If
            If System.IO.File.Exists(mylocation & "Playlist4\playlist_title.txt") Then

                TreeView1.Nodes(0).Nodes.Add(My.Settings.playlist4, My.Settings.playlist4, 0, 0)
                ToolStripButton1.Enabled = True
                countplaylist = countplaylist + 1
            End If
            If System.IO.File.Exists(mylocation & "Playlist5\playlist_title.txt") Then

                TreeView1.Nodes(0).Nodes.Add(My.Settings.playlist5, My.Settings.playlist5, 0, 0)
                ToolStripButton1.Enabled = True
                countplaylist = countplaylist + 1
            End If
            ToolStripButton1.Enabled = True
            TreeView1.ExpandAll()
        End If
        If countmusictoGo >= 1 Then
            ToolStripButton2.Enabled = False
        Else
            ' At most one music-to-go folder, MusicToGo1, is looked for.
            If System.IO.File.Exists(mylocation1 & "MusicToGo1\musicTitle.txt") Then

                TreeView1.Nodes(1).Nodes.Add(My.Settings.musicToGo, My.Settings.musicToGo, 1, 1)
                ToolStripButton2.Enabled = True
                countmusictoGo = countmusictoGo + 1
            End If
            ToolStripButton2.Enabled = True
            TreeView1.ExpandAll()
        End If
        If countvideoplaylist >= 1 Then
            ToolStripButton3.Enabled = False
        Else
            ' At most one video folder, Video1, is looked for.
            If System.IO.File.Exists(mylocation2 & "Video1\videoTitle.txt") Then

                TreeView1.Nodes(2).Nodes.Add(My.Settings.video, My.Settings.video, 2, 2)
                ToolStripButton3.Enabled = True
                countvideoplaylist = countvideoplaylist + 1
            End If
            ToolStripButton3.Enabled = True
            TreeView1.ExpandAll()
        End If

    End Sub

    ''' <summary>
    ''' Adds a playlist child and creates its numbered folder with two empty files. Example: with
    ''' two playlists counted, the counter becomes 3, the node is "Playlist3", and the folder
    ''' Playlist3 is created.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Once five playlists exist the button is disabled and nothing is added.
        If countplaylist >= 5 Then
            ToolStripButton1.Enabled = False
        Else
            countplaylist = countplaylist + 1
            ' The node text starts as "PlaylistN"; the setting stored below uses "playlistN", and
            ' that is what Load shows after a reload until the list is renamed.
            TreeView1.Nodes(0).Nodes.Add("Playlist" & countplaylist.ToString, "Playlist" & countplaylist.ToString, 0, 0)
            ' Seeds the setting that Load and Rename use as this playlist's display name.
            If countplaylist = 1 Then
                My.Settings.playlist1 = "playlist1"
            ElseIf countplaylist = 2 Then
                My.Settings.playlist2 = "playlist2"
                My.Settings.Save()
            ElseIf countplaylist = 3 Then
                My.Settings.playlist3 = "playlist3"

                My.Settings.Save()
            ElseIf countplaylist = 4 Then
                My.Settings.playlist4 = "playlist4"

                My.Settings.Save()
            ElseIf countplaylist = 5 Then
                My.Settings.playlist5 = "playlist5"

                My.Settings.Save()
            End If

            ToolStripButton1.Enabled = True
            ' CreateDirectory does nothing when the folder already exists.
            System.IO.Directory.CreateDirectory(mylocation & "\Playlist" & countplaylist.ToString)
            ' Files are created only when neither exists, so a folder that already holds a
            ' playlist keeps its contents.
            If System.IO.Directory.Exists(mylocation & "\Playlist" & countplaylist.ToString) = True And System.IO.File.Exists(mylocation & "\Playlist" & countplaylist.ToString & "\playlist_loc.txt") = False And System.IO.File.Exists(mylocation & "\Playlist" & countplaylist.ToString & "\playlist_title.txt") = False Then
                Dim sw1 As System.IO.FileStream = System.IO.File.Create(mylocation & "\Playlist" & countplaylist.ToString & "\playlist_loc.txt")
                sw1.Close()
                ' An empty title file is enough for Load and AfterSelect to treat this playlist as
                ' present.
                Dim sw2 As System.IO.FileStream = System.IO.File.Create(mylocation & "\Playlist" & countplaylist.ToString & "\playlist_title.txt")
                sw2.Close()
            End If
            TreeView1.ExpandAll()
        End If
    End Sub

    ''' <summary>
    ''' Adds the single music-to-go child and its MusicToGo1 folder with empty files, in the same
    ''' way as adding a playlist; it does nothing more once one exists.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If countmusictoGo >= 1 Then
            ToolStripButton2.Enabled = False
        Else
        countmusictoGo = countmusictoGo + 1
        ' The node text matches the musicToGo setting stored below, so it reads the same after a
        ' reload.
        TreeView1.Nodes(1).Nodes.Add("Music To Go 1", "Music To Go 1", 1, 1)
        If countmusictoGo = 1 Then
            My.Settings.musicToGo = "Music To Go 1"
            My.Settings.Save()
        End If
        ToolStripButton2.Enabled = True
        ' The counter is 1 here, so the folder is always MusicToGo1.
        System.IO.Directory.CreateDirectory(mylocation1 & "\MusicToGo" & countmusictoGo.ToString)
        If System.IO.Directory.Exists(mylocation1 & "\MusicToGo" & countmusictoGo.ToString) = True And System.IO.File.Exists(mylocation1 & "\MusicToGo" & countmusictoGo.ToString & "\musicTitle.txt") = False And System.IO.File.Exists(mylocation1 & "\MusicToGo" & countmusictoGo.ToString & "\musicLocation.txt") = False Then
            Dim sw1 As System.IO.FileStream = System.IO.File.Create(mylocation1 & "\MusicToGo" & countmusictoGo.ToString & "\musicLocation.txt")
            sw1.Close()
            Dim sw2 As System.IO.FileStream = System.IO.File.Create(mylocation1 & "\MusicToGo" & countmusictoGo.ToString & "\musicTitle.txt")
            sw2.Close()
        End If
            TreeView1.ExpandAll()
        End If
    End Sub


    ''' <summary>
    ''' Adds the single video child and its Video1 folder with empty files, in the same way as
    ''' adding a playlist; it does nothing more once one exists.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If countvideoplaylist >= 1 Then
            ToolStripButton3.Enabled = False
        Else
            countvideoplaylist = countvideoplaylist + 1
            TreeView1.Nodes(2).Nodes.Add("Video 1", "Video 1", 2, 2)
            If countvideoplaylist = 1 Then
                My.Settings.video = "Video 1"
                My.Settings.Save()
            End If
            ToolStripButton3.Enabled = True
            ' The counter is 1 here, so the folder is always Video1.
            System.IO.Directory.CreateDirectory(mylocation2 & "\Video" & countvideoplaylist.ToString)
            If System.IO.Directory.Exists(mylocation2 & "\Video" & countvideoplaylist.ToString) = True And System.IO.File.Exists(mylocation2 & "\Video" & countvideoplaylist.ToString & "\videoTitle.txt") = False And System.IO.File.Exists(mylocation2 & "\Video" & countvideoplaylist.ToString & "\videoLocation.txt") = False Then
                Dim sw1 As System.IO.FileStream = System.IO.File.Create(mylocation2 & "\Video" & countvideoplaylist.ToString & "\videoLocation.txt")
                sw1.Close()
                Dim sw2 As System.IO.FileStream = System.IO.File.Create(mylocation2 & "\Video" & countvideoplaylist.ToString & "\videoTitle.txt")
                sw2.Close()
            End If
            TreeView1.ExpandAll()

        End If

    End Sub

    ''' <summary>
    ''' Deletes the last playlist child after confirmation: it removes that folder with all its
    ''' files and the node, then rebuilds the tree through Form2_Load.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Raised before selecting nodes in code, so AfterSelect does not load the list of the node
        ' offered for deletion.
        wait = True
        Dim itemremoved As Boolean = False
        Dim itemcount As Integer
        Dim Result As DialogResult
        ' Counts the playlist children; the count picks which one is offered.
        For Each currentnode As TreeNode In TreeView1.Nodes(0).Nodes
            itemcount = itemcount + 1
        Next
        ' Only the child at the last position is offered: with five children, the fifth node and
        ' the Playlist5 folder. The checks below are separate Ifs, but itemcount does not change,
        ' so exactly one matches.
        If itemcount = 5 Then
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(4)
            Result = MessageBox.Show("Deleting: " & TreeView1.SelectedNode.Text & vbCrLf & "Do you want to continue?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                ' The True argument deletes the folder together with both text files in it.
                System.IO.Directory.Delete(mylocation & "Playlist5", True)
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                itemremoved = True
            End If
        End If
        If itemcount = 4 Then
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(3)
            Result = MessageBox.Show("Deleting: " & TreeView1.SelectedNode.Text & vbCrLf & "Do you want to continue?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                System.IO.Directory.Delete(mylocation & "Playlist4", True)
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                itemremoved = True
            End If
        End If
        If itemcount = 3 Then
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(2)
            Result = MessageBox.Show("Deleting: " & TreeView1.SelectedNode.Text & vbCrLf & "Do you want to continue?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                System.IO.Directory.Delete(mylocation & "Playlist3", True)
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                itemremoved = True
            End If
        End If
        If itemcount = 2 Then
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(1)
            Result = MessageBox.Show("Deleting: " & TreeView1.SelectedNode.Text & vbCrLf & "Do you want to continue?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                System.IO.Directory.Delete(mylocation & "Playlist2", True)
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                itemremoved = True
            End If
        End If
        If itemcount = 1 Then
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
            Result = MessageBox.Show("Deleting: " & TreeView1.SelectedNode.Text & vbCrLf & "Do you want to continue?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                System.IO.Directory.Delete(mylocation & "Playlist1", True)
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                itemremoved = True
            End If
        End If
        ' With no playlist children nothing is offered and nothing is rebuilt.
        If itemcount = 0 Then
            itemremoved = False
        End If
        ' Rebuilding resets the counters, so the next added playlist takes the number just freed.
        If itemremoved Then
            Form2_Load(Nothing, Nothing)
        End If
        ' Lowered again so that user selections load lists once more.
        wait = False
    End Sub

    ''' <summary>
    ''' Deletes the music-to-go list after confirmation, in the same way as the playlist delete;
    ''' nothing is offered when no child exists.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        wait = True
        Dim itemremoved As Boolean = False
        Dim itemcount As Integer
        Dim Result As DialogResult
        For Each currentnode As TreeNode In TreeView1.Nodes(1).Nodes
            itemcount = itemcount + 1
        Next
        If itemcount = 1 Then
            TreeView1.SelectedNode = TreeView1.Nodes(1).Nodes(0)
            Result = MessageBox.Show("Deleting: " & TreeView1.SelectedNode.Text & vbCrLf & "Do you want to continue?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                ' Removes MusicToGo1 together with its title and location files.
                System.IO.Directory.Delete(mylocation1 & "MusicToGo1", True)
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                itemremoved = True
            End If
            If itemremoved Then
                Form2_Load(Nothing, Nothing)
            End If
        End If
        wait = False
    End Sub

    ''' <summary>
    ''' Deletes the video list after confirmation, in the same way as the playlist delete; nothing
    ''' is offered when no child exists.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        wait = True
        Dim itemremoved As Boolean = False
        Dim itemcount As Integer
        Dim Result As DialogResult
        For Each currentnode As TreeNode In TreeView1.Nodes(2).Nodes
            itemcount = itemcount + 1
        Next
        If itemcount = 1 Then
            TreeView1.SelectedNode = TreeView1.Nodes(2).Nodes(0)
            Result = MessageBox.Show("Deleting: " & TreeView1.SelectedNode.Text & vbCrLf & "Do you want to continue?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = System.Windows.Forms.DialogResult.Yes Then
                ' Removes Video1 together with its title and location files.
                System.IO.Directory.Delete(mylocation2 & "Video1", True)
                TreeView1.Nodes.Remove(TreeView1.SelectedNode)
                itemremoved = True
            End If
            If itemremoved Then
                Form2_Load(Nothing, Nothing)
            End If
        End If
        wait = False
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        playselectedplaylist()

    End Sub
    ''' <summary>
    ''' Copies every row of the shown list into Form1's two list boxes, titles in ListBox1 and paths
    ''' in Listbox3 in the same order, and starts the player on the first path. An empty list leaves
    ''' Form1 as it was.
    ''' </summary>
    Public Sub playselectedplaylist()
        Dim itemcount As Integer = lstFiles.Items.Count
        If itemcount > 0 Then
            Form1.ListBox1.Items.Clear()
            Form1.Listbox3.Items.Clear()
            For Each item As ListViewItem In lstFiles.Items
                Form1.ListBox1.Items.Add(item.SubItems(0).Text)
                Form1.Listbox3.Items.Add(item.SubItems(1).Text)
                ' Each pass selects the first row and the first title and sets the first path, so
                ' the final state is the whole list loaded with its first entry playing.
                lstFiles.Items(0).Selected = True
                Form1.Listbox1.SelectedItem = Form1.Listbox1.Items(0)
                Form1.AxWindowsMediaPlayer1.URL = Form1.Listbox3.Items(0)
            Next item
        End If
    End Sub

    Private Sub PlaySelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlaySelectedToolStripMenuItem.Click
        playselected()
    End Sub

    Private Sub PlayPlaylistToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayPlaylistToolStripMenuItem.Click
        playselectedplaylist()
    End Sub

    ''' <summary>
    ''' Opens Explorer with each selected file highlighted, one window per row; rows whose file no
    ''' longer exists only get a warning.
    ''' </summary>
    Private Sub OpenFileLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileLocationToolStripMenuItem.Click
        If lstFiles.SelectedItems.Count > 0 Then
            For Each item As ListViewItem In lstFiles.SelectedItems
                If System.IO.File.Exists(item.SubItems(1).Text) = False Then
                    MsgBox("File doesn't exists.", MsgBoxStyle.Exclamation)
                Else
                    ' The path is wrapped in quotes so paths with spaces reach Explorer's /select
                    ' switch as a single argument.
                    System.Diagnostics.Process.Start("explorer.exe", "/e, /select,""" & item.SubItems(1).Text & """")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The menu item uses the same confirm, remove and save path as the Delete key.
    ''' </summary>
    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        DeleteItem()
    End Sub
End Class
