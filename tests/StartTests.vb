''' <summary>
''' Checks how the program starts and how its main window's menu and queue behave, through the
''' default form instances on the program's own thread. Form1 must be the application's main form
''' and be visible, and its menu must open the Playlist and Favorites windows and the modal About
''' box. About must show the assembly's title, product and version. Choosing a title in the queue
''' must send the path at the same index to the player.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormIsForm1AndItsMenuOpensTheThreeWindows()
        OnUi(Sub()
                 Dim main = Player.Forms.Form1
                 ' Form1's default instance must be the form the application context runs as its
                 ' main window.
                 Assert.Same(main, Player.Application.ApplicationContext.MainForm)
                 Assert.True(main.Visible)
                 main.PlaylistToolStripMenuItem.PerformClick()
                 main.FavoritesToolStripMenuItem.PerformClick()
                 Assert.True(Player.Forms.Form2.Visible)
                 Assert.True(Player.Forms.Favorites.Visible)
                 Dim about = WithDialog(Sub() main.AboutToolStripMenuItem.PerformClick(), Sub(d) ClickButton(d, "OK"))
                 Assert.Same(Player.Forms.About, about)
                 ' Both windows are closed so they aren't left open on the program's thread for
                 ' later tests.
                 Player.Forms.Form2.Close()
                 Player.Forms.Favorites.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleProductAndVersionOfTheAssembly()
        OnUi(Sub()
                 Dim about = Player.Forms.About
                 ' Opening the box runs its setup; it is then closed at once and its texts read.
                 WithDialog(Sub() Player.Forms.Form1.AboutToolStripMenuItem.PerformClick(), Sub(d) d.Close())
                 Assert.Equal("About Windows Media Player Plus", about.Text)
                 Assert.Equal("Windows Media Player Plus", about.LabelProductName.Text)
                 Assert.Equal("Version 1.2.1.0", about.LabelVersion.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingATitleInTheQueuePlaysItsPath()
        OnUi(Sub()
                 Dim main = Player.Forms.Form1
                 main.ListBox1.Items.Clear()
                 main.Listbox3.Items.Clear()
                 main.ListBox1.Items.AddRange({"one", "two"})
                 main.Listbox3.Items.AddRange({"/music/one.mp3", "/music/two.mp3"})
                 ' Index 1 in ListBox1 picks index 1 in Listbox3, so "two" plays "/music/two.mp3".
                 main.ListBox1.SelectedIndex = 1
                 Assert.Equal("/music/two.mp3", main.AxWindowsMediaPlayer1.URL)
             End Sub)
    End Sub
End Class
