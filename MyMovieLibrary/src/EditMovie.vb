' Edits one movie from the main window's list. On load, the form finds the selected movie's row in
' Main.LibraryDataSet, copies its non-null columns into the controls and shows the cover image.
' Edits stay in the controls until the save button copies every field back into MovieRow and
' writes that row through Main.MoviesTableAdapter. CoverPath and NoCover carry the cover state
' between the cover handlers and the save.
Imports System.IO

Public Class EditMovie
    ''' <summary>
    ''' Row being edited. It is bound on load and written back only on save.
    ''' </summary>
    Public MovieRow As LibraryDataSet.MoviesRow
    ''' <summary>
    ''' Cover file path relative to Main.DataPath, as stored in the row's Cover column.
    ''' </summary>
    Public CoverPath As String
    ''' <summary>
    ''' True when there is no cover to keep, so the save writes an empty Cover instead of CoverPath.
    ''' </summary>
    Public NoCover As Boolean
    ''' <summary>
    ''' Page source from the last LoadBrowserAndWait call.
    ''' </summary>
    Public HTMLsource As String
    Public Media As List(Of String) = New List(Of String)         'Used for adding possible different medias
    Public OldDesc As String

#Region "Initialize The Form"
    Private Sub EditMovie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FS As FileStream
        Dim ParseText As String

        Me.BackColor = Main.SkinBackColor
        Me.GroupEditCover.StateCommon.Back.Color1 = Main.SkinInactive1Color
        GroupEditInfo.StateCommon.Back.Color1 = Main.SkinInactive1Color

        'Find the rigth column myMovieTable to load.
        Dim sel As Integer
        Dim res As Integer
        Dim ParseColum As Integer
        Dim selr As Integer = Main.SelectedRow      'Need an other variable bacause this one will chage in the loop of moviedatagrid select event.
        ' Column 0 of the grid holds the movie ID that is matched against column 0 of the Movies
        ' table.
        sel = CInt(Main.dgMovieList.Rows(selr).Cells(0).Value)

        ' The loop scans every row without stopping, so the last matching row wins. If nothing
        ' matches, res stays 0 and the first row is used.
        For ParseColum = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1             'ParseColum is used here
            If Main.LibraryDataSet.Movies.Rows(ParseColum).Item(0) = sel Then       'Find the right movie
                res = ParseColum
            End If
        Next

        MovieRow = Main.LibraryDataSet.Movies.Rows(res)         'Load your right table into your table here

        ' Each column is tested for DBNull first because reading a null column through a typed
        ' DataSet property throws.
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(1).Equals(DBNull.Value) Then
            tbName.Text = MovieRow.Name
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(2).Equals(DBNull.Value) Then
            tbYear.Text = MovieRow.Release_Year
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(3).Equals(DBNull.Value) Then
            tbGenre.Text = MovieRow.Genre
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(4).Equals(DBNull.Value) Then
            tbPlot.Text = MovieRow.Plot
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(5).Equals(DBNull.Value) Then
            tbRating.Text = MovieRow.Rating
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(6).Equals(DBNull.Value) Then
            tbActors.Text = MovieRow.Actors
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(7).Equals(DBNull.Value) Then
            tbDirector.Text = MovieRow.Director
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(8).Equals(DBNull.Value) Then
            tbIMDB.Text = MovieRow.IMDB_ID
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(9).Equals(DBNull.Value) Then
            tbFilepath.Text = MovieRow.Filepath
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(10).Equals(DBNull.Value) Then
            CoverPath = MovieRow.Cover
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(11).Equals(DBNull.Value) Then
            cbMedia.Text = MovieRow.Media
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(12).Equals(DBNull.Value) Then
            tbNotes.Text = MovieRow.Notes
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(13).Equals(DBNull.Value) Then
            tbLocation.Text = MovieRow.Location
        End If
        If Not Main.LibraryDataSet.Movies.Rows(res).Item(14).Equals(DBNull.Value) Then
            tbDuration.Text = CStr(MovieRow.Duration)
        End If

        ' If the cover file is missing, including when Cover was null and CoverPath is Nothing,
        ' the placeholder is shown and NoCover is set so the save clears the column.
        If My.Computer.FileSystem.FileExists(Main.DataPath & CoverPath) = True Then ' Loading the image
            FS = New FileStream(Main.DataPath & CoverPath, FileMode.Open, FileAccess.Read)
            Using FS
                ' Copying into a new Bitmap detaches the image from the stream. The stream can
                ' then close, and the cover file stays unlocked for later overwrites.
                Me.PictureBox1.Image = New Bitmap(Image.FromStream(FS))
                FS.Close()
            End Using
        Else
            Me.PictureBox1.Image = My.Resources.cover2
            NoCover = True
        End If

        ' The media choices come from the "Media" setting as a semicolon list and default to three
        ' entries. For example, "DVD;BlueRay;Harddisk" gives three dropdown items.
        ParseText = CStr(Main.ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk"))
        Media.AddRange(ParseText.Split(";"))
        For Each Temp As String In Media
            cbMedia.Items.Add(Temp)
        Next

    End Sub
#End Region

#Region "Cancel The Edit Window "
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing has been written to MovieRow yet, so closing here discards every edit.
        Me.Close()
    End Sub
#End Region

#Region "Adding the movie to the datbase"
    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click

        MovieRow.Name = tbName.Text
        MovieRow.Release_Year = tbYear.Text
        MovieRow.Genre = tbGenre.Text
        MovieRow.Plot = tbPlot.Text
        ' Dots become commas, so "7.5" is stored as "7,5".
        MovieRow.Rating = tbRating.Text.Replace(".", ",")
        MovieRow.Actors = tbActors.Text
        MovieRow.Director = tbDirector.Text
        MovieRow.IMDB_ID = tbIMDB.Text
        MovieRow.Filepath = tbFilepath.Text
        ' NoCover takes priority over CoverPath, so a removed cover is saved as an empty string
        ' even if CoverPath still holds a name.
        If NoCover = True Then  'After the refresh and if cover is removed cover = ""
            MovieRow.Cover = ""
        Else
            MovieRow.Cover = CoverPath
        End If
        MovieRow.Media = cbMedia.Text
        MovieRow.Notes = tbNotes.Text
        MovieRow.Location = tbLocation.Text
        ' An empty or non-numeric duration is saved as 0.
        If IsNumeric(tbDuration.Text) Then
            MovieRow.Duration = CInt(tbDuration.Text)
        Else
            MovieRow.Duration = 0
        End If
        ' Only this row is sent to the database.
        Main.MoviesTableAdapter.Update(MovieRow)

        Me.Close()      'Close the window after edit
    End Sub
#End Region

#Region "The different ways to change the covers of the movie."

    Private Sub btnFromIMDB_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromIMDB.Execute

        If tbIMDB.Text = "" Then
            MessageBox.Show("IMDB ID is blank", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbIMDB.Select()
        Else
            ' If the cover form is open for a different ID, it is closed so it can be shown again
            ' for the current one. The progress panel is shown meanwhile, and DoEvents lets it
            ' paint.
            If Not ImdbManualCover.InIMDBID = tbIMDB.Text Then
                PanelProgress.Show()
                ImdbManualCover.Close()
            End If
            Application.DoEvents()

            ' "Edit" is passed as InModule, along with the ID, before the form is shown.
            ImdbManualCover.InModule = "Edit"
            ImdbManualCover.InIMDBID = tbIMDB.Text
            ImdbManualCover.Show()
        End If
    End Sub

    Private Sub btnBrowse_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Execute
        OpenFileDialog1.ShowDialog()
        ' A movie with no stored cover gets the default name as a starting point for the copy.
        If CoverPath = "" Then
            CoverPath = "\Cover\Unknown.jpg"
        End If
        Dim FS As FileStream
        Dim NotNewName As Boolean
        ' Only runs when the file named by the dialog exists.
        If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) Then ' Loading the image
            Me.PictureBox1.Image = My.Resources.cover2
            Application.DoEvents()
            ' Adds "B" before the extension until the name is free. For example, if
            ' "\Cover\Unknown.jpg" exists, it tries "\Cover\UnknownB.jpg", then
            ' "\Cover\UnknownBB.jpg". An existing cover is therefore never overwritten.
            Do While NotNewName = False         ' Find non existing name for new cover
                If My.Computer.FileSystem.FileExists(Main.DataPath & CoverPath) Then
                    CoverPath = IO.Path.ChangeExtension(CoverPath, Nothing) & "B" & IO.Path.GetExtension(CoverPath)
                Else
                    NotNewName = True
                End If
            Loop

            ' The chosen image is copied into the data folder under the new name and then loaded
            ' from that copy, not from the original.
            My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Main.DataPath & CoverPath, True)
            Application.DoEvents()
            FS = New FileStream(Main.DataPath & CoverPath, FileMode.Open, FileAccess.Read)
            Using FS
                Me.PictureBox1.Image = New Bitmap(Image.FromStream(FS))
                FS.Close()
            End Using

            ' A copied cover cancels an earlier removal, so the save stores CoverPath.
            NoCover = False
        End If
    End Sub

    ''' <summary>
    ''' Blocks until the whole page has downloaded and keeps it in HTMLsource.
    ''' </summary>
    Public Sub LoadBrowserAndWait(ByVal URL As String)
        'This part loads The source HTML in to the a variable, and makes it possible to parse it.
        Dim webClient As New System.Net.WebClient
        HTMLsource = webClient.DownloadString(URL)
    End Sub

    Private Sub ButtonSpecHeaderGroup2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup2.Click
        ' Only the picture and the flag change. The stored cover file is left as it is, and the
        ' row is cleared only on save.
        Me.PictureBox1.Image = My.Resources.cover2
        NoCover = True
    End Sub
#End Region

#Region "Browse for file location"
    Private Sub btnBrowseFilepath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFilepath.Click
        ' Presets the dialog with the current path. If the dialog is cancelled, nothing changes.
        ' Both Filepath and Location receive the chosen name.
        OpenFileDialog2.FileName = tbFilepath.Text
        If OpenFileDialog2.ShowDialog() = DialogResult.Cancel Then Exit Sub

        tbFilepath.Text = OpenFileDialog2.FileName
        tbLocation.Text = OpenFileDialog2.FileName
    End Sub
#End Region

#Region "Open the help site for thic this code"
    Private Sub ButtonSpecAny1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        Process.Start("http://moviehelp.example/mymovielibrary/help.php#Edit the selected movie")
    End Sub
#End Region

End Class
