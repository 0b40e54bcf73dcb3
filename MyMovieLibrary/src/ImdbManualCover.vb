''' <summary>
''' Shows the thumbnails of a movie's IMDB media pages; the one clicked is downloaded and becomes
''' the cover of the window that opened this one (InModule "Add" or "Edit").
''' </summary>
Public Class ImdbManualCover
    ''' <summary>
    ''' "Edit" sends the cover to EditMovie and any other value sends it to AddMovie; the same
    ''' choice picks which progress panel is hidden.
    ''' </summary>
    Public InModule As String
    Public InIMDBID As String

    Private Sub ImdbManualCover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        GroupCovers.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Dim client As New System.Net.WebClient
        ' Each thumbnail comes as "imageURL;link", the link without its leading "/".
        For Each thumbnail As String In IMDB.GetThumbnails(InIMDBID)
            Dim picture As New PictureBox
            picture.Size = New Size(100, 140)
            picture.SizeMode = PictureBoxSizeMode.Zoom
            picture.Cursor = Cursors.Hand
            ' For "x.jpg;m/1" the Tag becomes "/m/1", later handed to GetMovieCover, and the
            ' thumbnail is downloaded from "x.jpg".
            picture.Tag = "/" & thumbnail.Substring(thumbnail.IndexOf(";") + 1)
            ' Each thumbnail is downloaded synchronously during Load, one request each, so the
            ' window shows only after all of them are fetched.
            picture.Image = Image.FromStream(New IO.MemoryStream(client.DownloadData(thumbnail.Remove(thumbnail.IndexOf(";")))))
            AddHandler picture.Click, AddressOf Cover_Click
            FlowCovers.Controls.Add(picture)
        Next
        If FlowCovers.Controls.Count = 0 Then GroupCovers.ValuesSecondary.Heading = "No covers were found on IMDB."
        CallerProgress().Hide()
    End Sub

    Function CallerProgress() As Control
        If InModule = "Edit" Then Return EditMovie.PanelProgress
        Return AddMovie.PanelProgress
    End Function

    Private Sub Cover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupCovers.ValuesSecondary.Heading = "Downloading cover..."
        Application.DoEvents()
        ' GetMovieCover gives either "NoCover" or a path that is joined to DataPath to open the
        ' file, and that same path is stored as the caller's CoverPath.
        Dim cover As String = IMDB.GetMovieCover(InIMDBID, sender.Tag)
        If cover = "NoCover" Then
            GroupCovers.ValuesSecondary.Heading = "This cover could not be downloaded. Choose another one."
            Exit Sub
        End If
        Dim fs As New IO.FileStream(Main.DataPath & cover, IO.FileMode.Open, IO.FileAccess.Read)
        ' Copying into a new Bitmap lets the image outlive the stream, so the file can be closed
        ' at once and is not kept locked.
        Dim picture As Image = New Bitmap(Image.FromStream(fs))
        fs.Close()
        If InModule = "Edit" Then
            EditMovie.PictureBox1.Image = picture
            EditMovie.CoverPath = cover
            EditMovie.NoCover = False
        Else
            AddMovie.PictureBox1.Image = picture
            AddMovie.CoverPath = cover
            AddMovie.NoCover = False
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CallerProgress().Hide()
        Me.Close()
    End Sub
End Class
