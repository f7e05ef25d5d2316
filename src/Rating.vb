''' <summary>
''' Lets the user give one to five stars to the item selected in the Favorites list. On load it
''' reads the selected item's column 1 text into orginalfile and shows a shortened copy in Label2,
''' with the full text shown in Label3 while the pointer rests on Label2. Hovering a star button
''' enlarges it and each lower star, and leaving any of them restores all five. Clicking a button
''' stores its count in stars and calls SelectRating, which writes the count into Favorites and
''' closes the dialog.
''' </summary>
Public Class Rating
    ''' <summary>
    ''' Column 1 text of the last selected Favorites item at load; stays Nothing if nothing was
    ''' selected.
    ''' </summary>
    Dim orginalfile As String
    ''' <summary>
    ''' Star count set by the clicked button just before SelectRating reads it; Button2 maps to 1
    ''' and Button1 to 2, while Buttons 3 to 5 map to their own number.
    ''' </summary>
    Dim stars As Integer
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Rating_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As ListViewItem
        ' Favorites is the default form instance; with several items selected, each pass
        ' overwrites orginalfile, so the last one wins.
        For Each x In Favorites.ListView1.SelectedItems
            orginalfile = x.SubItems(1).Text
            ' Texts over 25 characters keep their first 25 and gain " ...", so a 40-character name
            ' shows 25 characters plus the ellipsis; 25 or fewer show unchanged.
            If orginalfile.Length > 25 Then
                Label2.Text = orginalfile.Substring(0, 25) & " ..."
            Else
                Label2.Text = orginalfile
            End If
        Next
    End Sub
    Private Sub Label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        ' Label3 gets the untruncated text so the full name can be read.
        Label3.Text = orginalfile
        Label3.Visible = True
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label3.Visible = False
    End Sub

    Sub resetStars()
        ' Returns every star to the small image; each MouseLeave calls this, so leaving any star
        ' clears the whole highlight rather than only that star.
        Button1.Image = My.Resources.Star_32
        Button2.Image = My.Resources.Star_32
        Button3.Image = My.Resources.Star_32
        Button4.Image = My.Resources.Star_32
        Button5.Image = My.Resources.Star_32
    End Sub
    Private Sub Button2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseHover
        ' Button2 is the one-star button, so only it is enlarged.
        Button2.Image = My.Resources.Star_48
    End Sub

    Private Sub Button2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseLeave
        resetStars()
    End Sub

    Private Sub Button1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseHover
        ' Two stars: Button2 and Button1 are enlarged, matching stars = 2 on Button1's click.
        Button2.Image = My.Resources.Star_48
        Button1.Image = My.Resources.Star_48
    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
        resetStars()
    End Sub

    Private Sub Button3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseHover
        Button2.Image = My.Resources.Star_48
        Button1.Image = My.Resources.Star_48
        Button3.Image = My.Resources.Star_48
    End Sub

    Private Sub Button3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseLeave
        resetStars()
    End Sub

    Private Sub Button4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.MouseHover
        Button2.Image = My.Resources.Star_48
        Button1.Image = My.Resources.Star_48
        Button3.Image = My.Resources.Star_48
        Button4.Image = My.Resources.Star_48
    End Sub

    Private Sub Button4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.MouseLeave
        resetStars()
    End Sub

    Private Sub Button5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.MouseHover
        ' Five stars enlarge all buttons; the next MouseLeave resets them all.
        Button2.Image = My.Resources.Star_48
        Button1.Image = My.Resources.Star_48
        Button3.Image = My.Resources.Star_48
        Button4.Image = My.Resources.Star_48
        Button5.Image = My.Resources.Star_48

    End Sub

    Private Sub Button5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.MouseLeave
        resetStars()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Button2 rates 1, unlike its name; Button1 rates 2.
        stars = 1
        SelectRating()
    End Sub
    ''' <summary>
    ''' Only the first selected item is rated: stars is written as its column 0 text, then Favorites
    ''' is reloaded and the dialog closes. With nothing selected, or stars outside 1 to 5, nothing
    ''' changes and the dialog stays open.
    ''' </summary>
    Sub SelectRating()
        If stars = 1 Then
            If Favorites.ListView1.SelectedItems.Count > 0 Then
                ' The branches differ only in the digit written; the rating replaces the item's
                ' column 0 text, not a subitem.
                Favorites.ListView1.SelectedItems(0).Text = "1"
                ' Runs Favorites' Load handler again with Nothing for both arguments, so that
                ' handler must not rely on sender or e.
                Favorites.Favorites_Load(Nothing, Nothing)
                ' Close comes only after the write succeeds; DialogResult is not set here, unlike
                ' in the OK button's handler.
                Close()
            End If
        ElseIf stars = 2 Then
            If Favorites.ListView1.SelectedItems.Count > 0 Then
                Favorites.ListView1.SelectedItems(0).Text = "2"
                Favorites.Favorites_Load(Nothing, Nothing)
                Close()
            End If
        ElseIf stars = 3 Then
            If Favorites.ListView1.SelectedItems.Count > 0 Then
                Favorites.ListView1.SelectedItems(0).Text = "3"
                Favorites.Favorites_Load(Nothing, Nothing)
                Close()
            End If
        ElseIf stars = 4 Then
            If Favorites.ListView1.SelectedItems.Count > 0 Then
                Favorites.ListView1.SelectedItems(0).Text = "4"
                Favorites.Favorites_Load(Nothing, Nothing)
                Close()
            End If
        ElseIf stars = 5 Then
            If Favorites.ListView1.SelectedItems.Count > 0 Then
                Favorites.ListView1.SelectedItems(0).Text = "5"
                Favorites.Favorites_Load(Nothing, Nothing)
                Close()

            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 is the two-star button.
        stars = 2
        SelectRating()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        stars = 3
        SelectRating()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        stars = 4
        SelectRating()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        stars = 5
        SelectRating()
    End Sub
End Class
