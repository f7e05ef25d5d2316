' Shows a list of favorite tracks in a ListView whose rows carry a rating digit as their text, a
' display name in SubItems(1) and a file path in SubItems(2). Loading turns each rating into an
' icon index from ImageList1. Context-menu commands, the Delete key and double-clicks delete rows,
' open the file in Explorer, or play it through Form1's media player by setting its URL. Another
' command copies every row's name and path into Form1's ListBox1 and Listbox3 and starts the first
' one. The window is reused by hiding it rather than closing it.
Imports System.IO
Public Class Favorites


    Private Sub ListView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete Then
            DeleteItem()
        End If

    End Sub


    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        playselected()

    End Sub


    ''' <summary>
    ''' Runs once per load, so rows added later keep whatever ImageIndex they were given.
    ''' </summary>
    Sub Favorites_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListView1.SmallImageList = ImageList1
        ' Ratings map to icons as 5→4, 4→3, 3→2, 2→1 and 1→5. For example, a row with text "2"
        ' gets icon 1. A row whose text is not a digit from 1 to 5 keeps its existing index.
        For r = 0 To ListView1.Items.Count - 1

            If ListView1.Items.Item(r).Text = "5" Then
                ListView1.Items.Item(r).ImageIndex = 4
            End If
            If ListView1.Items.Item(r).Text = "4" Then
                ListView1.Items.Item(r).ImageIndex = 3
            End If
            If ListView1.Items.Item(r).Text = "3" Then
                ListView1.Items.Item(r).ImageIndex = 2
            End If
            If ListView1.Items.Item(r).Text = "2" Then
                ListView1.Items.Item(r).ImageIndex = 1
            End If
            If ListView1.Items.Item(r).Text = "1" Then
                ListView1.Items.Item(r).ImageIndex = 5
            End If
        Next


    End Sub

    ''' <summary>
    ''' Asks for a Yes/No confirmation for each selected row, showing the row's name from
    ''' SubItems(1). Does nothing when no row is selected.
    ''' </summary>
    Sub DeleteItem()
        If ListView1.SelectedItems.Count > 0 Then
            For Each lvitem As ListViewItem In ListView1.SelectedItems
                Dim iResult As DialogResult = MessageBox.Show("Deleting: " & lvitem.SubItems(1).Text & vbNewLine & "Are you sure?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iResult = DialogResult.Yes Then
                    ListView1.SelectedItems(0).Remove()
                End If
            Next
        End If
    End Sub

    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        DeleteItem()


    End Sub


    Private Sub OpenFileLocationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFileLocationToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            For Each lvitem As ListViewItem In ListView1.SelectedItems
                If Not IO.File.Exists(lvitem.SubItems(2).Text) Then
                    MsgBox("File doesn't exists.", MsgBoxStyle.Exclamation)
                Else
                    ' The path comes from SubItems(2), the Location column; /select makes Explorer
                    ' open the folder with the file highlighted. The path is quoted so commas and
                    ' spaces in it survive.
                    Process.Start("explorer.exe", "/e, /select,""" & lvitem.SubItems(2).Text & """")
                End If
            Next
        End If

    End Sub

    Private Sub PlaySelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlaySelectedToolStripMenuItem.Click

        playselected()


    End Sub
    ''' <summary>
    ''' With several rows selected, each existing file is assigned to the player in turn, so the
    ''' last one is left playing. A missing path only raises a warning and the loop goes on.
    ''' </summary>
    Sub playselected()
        For Each lvitem As ListViewItem In ListView1.SelectedItems
            If Not IO.File.Exists(lvitem.SubItems(2).Text) Then
                MsgBox("File doesn't exists.", MsgBoxStyle.Exclamation, "Favorites")
            Else
                Form1.AxWindowsMediaPlayer1.URL = lvitem.SubItems(2).Text
            End If

        Next
    End Sub

    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        ' The menu is shown at the click point, which is relative to the ListView, so it appears
        ' under the cursor.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ContextMenuStrip1.Show(sender, e.Location)

        End If
    End Sub

    Private Sub DeleteAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllToolStripMenuItem.Click
        Dim iResult As DialogResult = MessageBox.Show("Deleting: All items " & vbNewLine & "Are you sure?", "Deleting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If iResult = DialogResult.Yes Then
            ' Iterates over an array copy because removing rows from Items while enumerating it
            ' directly would break the loop. Each row's Index is read at removal time, so it is
            ' still correct after earlier rows are gone.
            For Each lvitem As ListViewItem In ListView1.Items.Cast(Of ListViewItem).ToArray()
                ListView1.Items.RemoveAt(lvitem.Index)
            Next
        End If

    End Sub

    Private Sub AddToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToToolStripMenuItem.Click
        ' With an empty favorites list, Form1's lists are left untouched instead of being cleared.
        Dim ilist As Integer = ListView1.Items.Count
        If ilist > 0 Then
            Form1.ListBox1.Items.Clear()
            Form1.Listbox3.Items.Clear()

            ' ListBox1 and Listbox3 receive items in the same order, so equal positions pair a
            ' name with its path.
            For Each lvitem As ListViewItem In ListView1.Items
                Form1.ListBox1.Items.Add(lvitem.SubItems(1).Text)
                Form1.Listbox3.Items.Add(lvitem.SubItems(2).Text)
                Me.ListView1.Items(0).Selected = True
                Form1.ListBox1.SelectedItem = Form1.ListBox1.Items(0)
                Form1.AxWindowsMediaPlayer1.URL = Form1.Listbox3.Items(0)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Closing only hides the window, so its rows stay listed while the program runs.
    ''' </summary>
    Private Sub Favorites_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Other close reasons, such as application exit, are let through so the form does not
        ' block shutdown.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

    Private Sub ChangeSelectedRatingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSelectedRatingToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            ' Opened modally and only when a row is selected, so the rating dialog always has a
            ' selection to act on.
            Rating.ShowDialog()

        End If
    End Sub
End Class
