''' <summary>
''' An About dialog that, when the form loads, fills its caption, product name, version and
''' description from the assembly's application info, and closes itself when OK is clicked.
''' </summary>
Public NotInheritable Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty Title attribute falls back to the assembly name, and
        ' GetFileNameWithoutExtension drops any extension, so a name like Player.exe would show as
        ' About Player.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        ' The description is fixed text joined with vbCrLf, so each sentence starts on its own
        ' line in the box.
        Me.RichTextBox1.Text = "Play your favorite music." & vbCrLf & "Use the playlists to sort your music and videos." & vbCrLf & "Add your favorite music to Favorites with rating." & vbCrLf & "Or even listen to radio." & vbCrLf & vbCrLf & "Windows Media Player Plus created by: Alex Morgan." & vbCrLf & vbCrLf & "Enjoy The Music !!!"
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub LabelProductName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProductName.Click

    End Sub

    Private Sub TableLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel.Paint

    End Sub
End Class
