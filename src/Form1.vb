Public Class Form1

    Private Sub PlaylistToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlaylistToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub FavoritesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FavoritesToolStripMenuItem.Click
        Favorites.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' ListBox1 holds the queue's titles and Listbox3 their paths at the same index, so choosing a
    ''' title plays its path. Clearing the queue leaves no selection and nothing to play.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex >= 0 Then
            AxWindowsMediaPlayer1.URL = Listbox3.Items(ListBox1.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Adds the playing entry as a Favorites row: no rating yet, so the plain star (image 0), and
    ''' no length, since nothing here measures it. With nothing in the queue it does nothing.
    ''' </summary>
    Private Sub AddToFavoritesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToFavoritesToolStripMenuItem.Click
        If ListBox1.SelectedIndex >= 0 Then
            Favorites.ListView1.Items.Add(New ListViewItem(New String() {"", ListBox1.SelectedItem, Listbox3.Items(ListBox1.SelectedIndex), ""}, 0))
        End If
    End Sub
End Class
