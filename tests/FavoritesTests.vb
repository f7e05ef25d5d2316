''' <summary>The Favorites window and the Rating dialog, fed and opened from the main window.</summary>
Public Class FavoritesTests

    ''' <summary>Puts one entry in the main window's queue and plays it.</summary>
    Private Shared Sub Queue(ByVal title As String, ByVal file As String)
        ' Player.Forms.Form1 is the default instance the program's thread made at start-up.
        ' Writing both lists puts title and path at index 0, the pairing Form1's selection handler
        ' uses to find the path.
        Dim main = Player.Forms.Form1
        ' Both lists are cleared so they stay the same length; an entry left over from an earlier
        ' test would shift which path belongs to index 0.
        main.ListBox1.Items.Clear()
        main.Listbox3.Items.Clear()
        main.ListBox1.Items.Add(title)
        main.Listbox3.Items.Add(file)
        ' Setting SelectedIndex raises SelectedIndexChanged, which copies the path into the
        ' player's URL, so afterwards the entry is both selected and playing, as Add to Favorites
        ' needs.
        main.ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>A new Favorites window holding the given files, each added while it played.</summary>
    Private Shared Function FavoritesOf(ParamArray files As String()) As Windows_Media_Player_Plus.Favorites
        ' Dropping the default instance makes the next access to Player.Forms.Favorites build a
        ' new window, so rows from earlier tests don't carry over.
        Player.Forms.Favorites = Nothing
        For Each file In files
            Queue(Path.GetFileNameWithoutExtension(file), file)
            ' With the entry selected, Add to Favorites appends one row of {"", title, path, ""}
            ' with image 0 for each file, in the order given.
            Player.Forms.Form1.AddToFavoritesToolStripMenuItem.PerformClick()
        Next
        ' The menu calls Show on the same default instance, so the window's Load event runs after
        ' the rows were added.
        Player.Forms.Form1.FavoritesToolStripMenuItem.PerformClick()
        Return Player.Forms.Favorites
    End Function

    ''' <summary>
    ''' Each row becomes its subitem texts in the order Form1 builds them: rating, title, path,
    ''' length.
    ''' </summary>
    Private Shared Function Rows(ByVal form As Windows_Media_Player_Plus.Favorites) As String()()
        Return form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub AddToFavoritesAddsThePlayingEntryUnratedAndItStaysListed()
        OnUi(Sub()
                 Dim song = MediaFile("song.mp3")
                 Dim form = FavoritesOf(song)
                 ' The expected row is Form1's array for "song.mp3": no rating, the file name
                 ' without extension as title, the full path, and no length.
                 Assert.Equal({New String() {"", "song", song, ""}}, Rows(form))
                 Assert.Equal(0, form.ListView1.Items(0).ImageIndex)
                 ' With the queue empty SelectedIndex is -1, so this click must add nothing.
                 Player.Forms.Form1.ListBox1.Items.Clear()
                 Player.Forms.Form1.AddToFavoritesToolStripMenuItem.PerformClick()
                 form.Close()
                 ' After the window is closed and reopened from the menu, the single row must be
                 ' listed again: the empty-queue click added no second row and the row outlives
                 ' the closed window.
                 Player.Forms.Form1.FavoritesToolStripMenuItem.PerformClick()
                 Assert.Equal({New String() {"", "song", song, ""}}, Rows(Player.Forms.Favorites))
             End Sub)
    End Sub

    <Fact>
    Public Sub LoadShowsTheStarThatEachRatingNames()
        OnUi(Sub()
                 Player.Forms.Favorites = Nothing
                 ' Reading the property creates the window without showing it, so these rows are
                 ' in place before Load runs.
                 Dim list = Player.Forms.Favorites.ListView1
                 For Each rating In {"1", "2", "3", "4", "5", ""}
                     ' Every row starts on image 0, so any other index seen later must have been
                     ' set by Load from the rating column.
                     list.Items.Add(New ListViewItem({rating, "t", "/m/t.mp3", ""}, 0))
                 Next
                 Player.Forms.Form1.FavoritesToolStripMenuItem.PerformClick()
                 ' Load is expected to map the rating text to a star image: "1" to 5, "2" to 1,
                 ' "3" to 2, "4" to 3, "5" to 4, and a blank rating stays on 0.
                 Assert.Equal({5, 1, 2, 3, 4, 0}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex))
                 ' Six images: the plain star at 0 and one for each of the five ratings.
                 Assert.Equal(6, Player.Forms.Favorites.ImageList1.Images.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub PlaySelectedPlaysTheRowAndAMissingFileIsRefused()
        OnUi(Sub()
                 Dim song = MediaFile("song.mp3"), gone = MediaFile("gone.mp3")
                 Dim form = FavoritesOf(song, gone)
                 ' The row for gone.mp3 was added while the file existed; deleting it now leaves a
                 ' row whose path no longer exists.
                 IO.File.Delete(gone)
                 ' After FavoritesOf the URL holds gone.mp3's path; queueing another entry changes
                 ' it, so the next assertion shows that the double-click set the URL.
                 Queue("other", "/m/other.mp3")
                 form.ListView1.Items(0).Selected = True
                 ' A left double-click (two clicks at 5,5) raised through the protected
                 ' OnMouseDoubleClick plays the selected row.
                 Raise(form.ListView1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                 Assert.Equal(song, Player.Forms.Form1.AxWindowsMediaPlayer1.URL)
                 form.ListView1.Items(1).Selected = True
                 ' WithDialog's timer finds the message box and clicks OK, so PerformClick returns
                 ' and the box's text can be read.
                 Dim box = WithDialog(Sub() form.PlaySelectedToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "OK"))
                 Assert.Equal("File doesn't exists.", Message(box))
                 ' The refused row must leave the player on the song that was playing.
                 Assert.Equal(song, Player.Forms.Form1.AxWindowsMediaPlayer1.URL)
             End Sub)
    End Sub

    <Fact>
    Public Sub PlayAllQueuesEveryRowAndPlaysTheFirst()
        OnUi(Sub()
                 Dim one = MediaFile("one.mp3"), two = MediaFile("two.mp3")
                 Dim form = FavoritesOf(one, two)
                 ' Every row must be copied into the main window's queue, titles and paths at
                 ' matching indexes, and the first must be played.
                 form.AddToToolStripMenuItem.PerformClick()
                 AssertQueue({"one", "two"}, {one, two})
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteKeyRemovesTheSelectedRowAfterYes()
        OnUi(Sub()
                 Dim form = FavoritesOf(MediaFile("one.mp3"), MediaFile("two.mp3"))
                 form.ListView1.Items(0).Selected = True
                 ' The Delete key raised through OnKeyDown must ask before deleting; the timer
                 ' answers Yes.
                 Dim box = WithDialog(Sub() Raise(form.ListView1, "OnKeyDown", New KeyEventArgs(Keys.Delete)), Sub(d) ClickButton(d, "Yes"))
                 Assert.Equal("Deleting: one" & vbNewLine & "Are you sure?", Message(box))
                 ' Only the title column is compared: "one" is gone and "two" is left.
                 Assert.Equal({"two"}, Rows(form).Select(Function(r) r(1)))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteSelectedKeepsTheRowAfterNo()
        OnUi(Sub()
                 Dim form = FavoritesOf(MediaFile("one.mp3"))
                 form.ListView1.Items(0).Selected = True
                 ' Answering No must leave the row in place.
                 WithDialog(Sub() form.DeleteSelectedToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "No"))
                 Assert.Equal({"one"}, Rows(form).Select(Function(r) r(1)))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAllRemovesEveryRowAfterYes()
        OnUi(Sub()
                 Dim form = FavoritesOf(MediaFile("one.mp3"), MediaFile("two.mp3"), MediaFile("three.mp3"))
                 ' Deleting every row asks once; after Yes the list is empty.
                 WithDialog(Sub() form.DeleteAllToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "Yes"))
                 Assert.Empty(form.ListView1.Items)
             End Sub)
    End Sub

    <Fact>
    Public Sub OpenFileLocationStartsExplorerWithTheFile()
        OnUi(Sub()
                 Dim song = MediaFile("song.mp3")
                 Dim form = FavoritesOf(song)
                 form.ListView1.Items(0).Selected = True
                 ' The explorer.exe that ExplorerArguments puts first on PATH writes one argument
                 ' per line, so the folder switch and the select switch with the path must arrive
                 ' as two arguments.
                 Assert.Equal({"/e,", "/select," & song}, ExplorerArguments(Sub() form.OpenFileLocationToolStripMenuItem.PerformClick()))
                 IO.File.Delete(song)
                 ' Once the file is deleted, Explorer must not start; a message box must say so
                 ' instead.
                 Dim box = WithDialog(Sub() form.OpenFileLocationToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "OK"))
                 Assert.Equal("File doesn't exists.", Message(box))
             End Sub)
    End Sub

    <Fact>
    Public Sub RatingDialogRatesTheSelectedRowByTheStarClicked()
        OnUi(Sub()
                 Dim form = FavoritesOf(MediaFile("A very long title of a song that goes on.mp3"))
                 ' With no row selected, no modal window may open: WithDialog returns Nothing, and
                 ' the Close answer would run only if one had opened.
                 Assert.Null(WithDialog(Sub() form.ChangeSelectedRatingToolStripMenuItem.PerformClick(), Sub(d) d.Close()))
                 form.ListView1.Items(0).Selected = True
                 ' The default Rating instance is captured before it opens, so the dialog
                 ' WithDialog finds can be checked to be this same object.
                 Dim rating = Player.Forms.Rating
                 Dim dialog = WithDialog(Sub() form.ChangeSelectedRatingToolStripMenuItem.PerformClick(),
                                         Sub(d)
                                             ' A 40-character title is cut to its first 25
                                             ' characters ("A very long title of a so") followed
                                             ' by " ...".
                                             Assert.Equal("A very long title of a so ...", rating.Label2.Text)
                                             ' Hovering the shortened title must show the full
                                             ' title in Label3.
                                             Raise(rating.Label2, "OnMouseHover", EventArgs.Empty)
                                             Assert.True(rating.Label3.Visible)
                                             Assert.Equal("A very long title of a song that goes on", rating.Label3.Text)
                                             Raise(rating.Button3, "OnMouseHover", EventArgs.Empty)
                                             ' After hovering Button3, the first three buttons in
                                             ' this order are 48 pixels wide and the last two 32,
                                             ' so the hovered star and those before it grow.
                                             Assert.Equal({48, 48, 48, 32, 32}, {rating.Button2, rating.Button1, rating.Button3, rating.Button4, rating.Button5}.Select(Function(b) b.Image.Width))
                                             Raise(rating.Button3, "OnMouseLeave", EventArgs.Empty)
                                             ' Clicking Button4 must close the dialog and set the
                                             ' rating; this is what makes the modal call return.
                                             rating.Button4.PerformClick()
                                         End Sub)
                 Assert.Same(rating, dialog)
                 Assert.False(rating.Visible)
                 Assert.Equal("4", form.ListView1.Items(0).Text)
                 ' Rating "4" is given image 3, the same mapping Load uses.
                 Assert.Equal(3, form.ListView1.Items(0).ImageIndex)
                 ' Cancel must close the dialog and keep the rating at "4".
                 WithDialog(Sub() form.ChangeSelectedRatingToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "Cancel"))
                 Assert.False(rating.Visible)
                 Assert.Equal("4", form.ListView1.Items(0).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub RatingShowsATitleOfTwentyFiveCharactersWhole()
        OnUi(Sub()
                 ' The title has exactly 25 characters, so it sits right at the limit where
                 ' shortening starts.
                 Dim form = FavoritesOf(MediaFile("Twenty-five characters!!!.mp3"))
                 form.ListView1.Items(0).Selected = True
                 Dim shown As String = Nothing
                 WithDialog(Sub() form.ChangeSelectedRatingToolStripMenuItem.PerformClick(),
                            Sub(d)
                                shown = Player.Forms.Rating.Label2.Text
                                ClickButton(d, "OK")
                            End Sub)
                 ' At 25 characters the title is shown whole; only longer titles get " ...".
                 Assert.Equal("Twenty-five characters!!!", shown)
             End Sub)
    End Sub
End Class
