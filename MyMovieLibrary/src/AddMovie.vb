' A form for adding one movie to the library. The user picks a file and searches IMDB by a title
' taken from the file name. They choose a result, and the downloaded details fill the text boxes
' while a cover is downloaded or copied in. On Add, everything is written as a new row of Main's
' Movies table. Results carries the search table from SearchForMovies to btnGetInfo, and CoverPath
' and NoCover carry the cover choice through to AddMoveToDatabase.
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.IO
Public Class AddMovie

    ''' <summary>
    ''' Filled by LoadBrowserAndWait with the downloaded page text.
    ''' </summary>
    Public HTMLsource As String
    Public UniqueIMDBidResults(1) As String
    Public Media As New List(Of String)
    ''' <summary>
    ''' Path relative to Main.DataPath, starting with a backslash; it is joined to DataPath whenever
    ''' the file is opened or copied.
    ''' </summary>
    Public CoverPath As String
    ''' <summary>
    ''' Decides whether AddMoveToDatabase stores CoverPath or an empty string; True at load and
    ''' after removing the cover, False once a cover file has been loaded.
    ''' </summary>
    Public NoCover As Boolean
    ''' <summary>
    ''' Two-column search table: column 1 is shown in lbResults and column 0 of the selected row is
    ''' the ID passed to GetMovieInformation.
    ''' </summary>
    Public Results(,) As String

    Private Sub btnBrowseFilepath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFilepath.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub

        tbFilepath.Text = OpenFileDialog1.FileName
        tbLocation.Text = OpenFileDialog1.FileName

        'Set the Add movie results box to the name of the movie
        Dim Filename As String = My.Computer.FileSystem.GetName(tbFilepath.Text)
        ' Cuts the extension and turns the remaining dots into spaces, so "The.Movie.2009.avi"
        ' becomes the search text "The Movie 2009".
        If Filename.LastIndexOf(".") > -1 Then
            Filename = Filename.Remove(Filename.LastIndexOf("."))
        End If
        Filename = Filename.Replace(".", " ")

        tbAddMovie.Text = Filename

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If tbAddMovie.Text = "" Then
            MessageBox.Show("Please enter a name, and click OK to continue", "Add movie field cannot be blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            SearchForMovies(tbAddMovie.Text)
        End If
    End Sub

    Private Sub btnGetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetInfo.Click

        ' The list index is used directly as the row of Results, so the list must keep the order
        ' in which SearchForMovies filled it.
        GetMovieInformation(Results(lbResults.SelectedIndex, 0), 0)

    End Sub

    Sub AddMoveToDatabase()

        Dim row As LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.NewMoviesRow
        row.Name = tbName.Text
        row.Release_Year = tbYear.Text
        row.Genre = tbGenre.Text
        row.Plot = tbPlot.Text
        ' An empty rating leaves the column unset; otherwise dots become commas, so "7.5" is
        ' stored as "7,5".
        If tbRating.Text = "" Then
        Else
            row.Rating = tbRating.Text.Replace(".", ",")
        End If
        row.Actors = tbActors.Text
        row.Director = tbDirector.Text
        row.IMDB_ID = tbIMDB.Text
        row.Filepath = tbFilepath.Text
        If NoCover = True Then
            row.Cover = ""
        Else
            row.Cover = CoverPath
        End If
        row.Media = cbMedia.Text
        row.Notes = tbNotes.Text
        row.Location = tbLocation.Text
        ' A duration that is not numeric leaves Duration unset instead of making CInt throw.
        If IsNumeric(tbDuration.Text) Then
            row.Duration = CInt(tbDuration.Text)
        End If
        row.Added = My.Computer.Clock.LocalTime.Date
        row.TimesPlayed = 0

        ' The row is added to the table and then only this row is written through the adapter; the
        ' Fill afterwards reloads the table so Main shows the new movie.
        Main.LibraryDataSet.Movies.Rows.Add(row)
        Main.MoviesTableAdapter.Update(row)

        'Refresh the main form
        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)

    End Sub

    Private Sub btnAddCloseMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCloseMovie.Click
        AddMoveToDatabase()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub AddMovie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = Main.SkinBackColor
        PanelSearch.StateCommon.Color1 = Main.SkinInactive1Color
        GroupIMDB.StateCommon.Back.Color1 = Main.SkinInactive1Color
        GroupEditCover.StateCommon.Back.Color1 = Main.SkinInactive1Color
        GroupAdd.StateCommon.Back.Color1 = Main.SkinInactive1Color
        PictureBox1.BackColor = Main.SkinActiveColor

        'Load media
        Dim tmpMedia As String = Main.ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk")
        Media.AddRange(tmpMedia.Split(";"))
        For Each a As String In Media
            cbMedia.Items.Add(a)
        Next

        ' Starting with the placeholder and NoCover True means a movie added without a cover is
        ' saved with an empty Cover.
        PictureBox1.Image = My.Resources.cover2
        NoCover = True

        tbAddMovie.Select()

    End Sub

    Sub SearchForMovies(ByVal Keyword As String)
        btnGetInfo.Enabled = False
        lbResults.Items.Clear()
        GroupIMDB.ValuesSecondary.Heading = "Searching IMDB..."
        ' Lets the heading repaint before the blocking web search starts.
        Application.DoEvents()

        Results = IMDB.SearchForMovies(tbAddMovie.Text)
        ' This marker means the search went straight to one movie, so its details are fetched at
        ' once with type 1 and the result list is skipped.
        If Results(0, 0) = "ResultPage" Then
            GroupIMDB.ValuesSecondary.Heading = "Movie found"

            'Clear all textfields but the file the user chose
            tbActors.Text = ""
            tbDirector.Text = ""
            tbGenre.Text = ""
            tbIMDB.Text = ""
            tbName.Text = ""
            tbNotes.Text = ""
            tbPlot.Text = ""
            tbRating.Text = ""
            tbYear.Text = ""
            tbDuration.Text = ""
            Application.DoEvents()

            GetMovieInformation(Results(0, 1), 1)
        Else
            ' Results has two columns, so Length / 2 is the row count: three rows give Length 6
            ' and i runs from 0 to 2.
            For i As Double = 0 To (Results.Length / 2) - 1
                lbResults.Items.Add(Results(i, 1))
            Next
            lbResults.Select()
            lbResults.SelectedIndex = 0
            GroupIMDB.ValuesSecondary.Heading = "Select Movie from list"
            btnGetInfo.Enabled = True
        End If
    End Sub

    Private Sub tbAddMovie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbAddMovie.KeyPress
        ' Enter in the search box runs the same blank check and search as the Search button.
        If e.KeyChar = vbCr Then
            If tbAddMovie.Text = "" Then
                MessageBox.Show("Please enter a name, and click OK to continue", "Add movie field cannot be blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                SearchForMovies(tbAddMovie.Text)
            End If
        End If
    End Sub

    Private Sub lbResults_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lbResults.KeyPress
        If e.KeyChar = vbCr Then
            ' Enter in the result list behaves like clicking Get info.
            btnGetInfo.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' All fields but the file path and location the user chose are cleared first so that values
    ''' from a previous movie never mix with the new one.
    ''' </summary>
    Sub GetMovieInformation(ByVal IMDBid As String, ByVal Type As Integer)
        'Type 0 = Search, 1 = Result page

        'Clear all textfields but the file the user chose
        tbActors.Text = ""
        tbDirector.Text = ""
        tbGenre.Text = ""
        tbIMDB.Text = ""
        tbName.Text = ""
        tbNotes.Text = ""
        tbPlot.Text = ""
        tbRating.Text = ""
        tbYear.Text = ""
        tbDuration.Text = ""

        GroupAdd.ValuesSecondary.Heading = "Downloading information..."
        Application.DoEvents()

        Dim MovieInfo As String
        Dim Movie As New List(Of String)

        'GROUPADD       Downloads the movie info
        Movie = IMDB.GetMovieInformation(Type, IMDBid)

        'Input the downloaded info into the textboxes 
        cbMedia.Text = cbMedia.Items(0)
        tbName.Text = Movie(0)
        tbYear.Text = Movie(1)
        tbGenre.Text = Movie(2)
        tbPlot.Text = Movie(3)
        tbRating.Text = Movie(4)
        tbActors.Text = Movie(5)
        tbDirector.Text = Movie(6)
        tbIMDB.Text = Movie(7)
        tbDuration.Text = Movie(9)

        'GROUPEDITCOVER
        GroupEditCover.ValuesSecondary.Heading = "Downloading cover..."
        Application.DoEvents()

        'Download the cover 
        MovieInfo = IMDB.GetMovieCover(Movie(7), Movie(8))
        If MovieInfo = "NoCover" Then
            'Set text on group box and load placeholder cover image
            PictureBox1.Image = My.Resources.cover2
            NoCover = True
            GroupEditCover.ValuesSecondary.Heading = "This movie has no cover available"
        Else
            CoverPath = MovieInfo
            NoCover = False

            'Load the cover image to memory 
            Using fs As New System.IO.FileStream(Main.DataPath & CoverPath, IO.FileMode.Open, IO.FileAccess.Read)
                PictureBox1.Image = New Bitmap(System.Drawing.Image.FromStream(fs))

                fs.Close()
            End Using

            GroupEditCover.ValuesSecondary.Heading = "Change or remove this photo"
        End If

        'GROUPADD
        GroupAdd.ValuesSecondary.Heading = "Fill out information you want, and click 'Add' if you wish to add the Movie"
        btnAddMovie.Select()

    End Sub

    Public Sub LoadBrowserAndWait(ByVal URL As String)
        Dim client As New WebClient
        ' Blocking download; the caller waits until the whole page is in HTMLsource.
        HTMLsource = client.DownloadString(URL)
    End Sub

    Private Sub ButtonSpecHeaderGroup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup2.Click
        ' Removing the cover only sets NoCover; CoverPath stays as it was but is ignored when the
        ' movie is saved.
        PictureBox1.Image = My.Resources.cover2
        NoCover = True
    End Sub

    Private Sub btnFromIMDB_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromIMDB.Execute
        If tbIMDB.Text = "" Then
            MessageBox.Show("IMDB ID is blank", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbIMDB.Select()
        Else

            ' The same ID reuses the open cover window; a new ID shows the progress panel and
            ' closes the window first, and it is then shown again with the new ID and "Add" as its
            ' module.
            If ImdbManualCover.InIMDBID = tbIMDB.Text Then
                'Do nothing
            Else
                PanelProgress.Show()
                ImdbManualCover.Close()
            End If

            Application.DoEvents()
            ImdbManualCover.InModule = "Add"
            ImdbManualCover.InIMDBID = tbIMDB.Text
            ImdbManualCover.Show()
        End If
    End Sub

    Private Sub btnBrowse_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Execute
        ' After Reset, a cancelled dialog leaves FileName empty, so the FileExists check below
        ' skips the copy entirely.
        OpenFileDialog1.Reset()
        OpenFileDialog1.ShowDialog()
        ' With no cover yet, new covers are named from "\Cover\Unknown.jpg".
        If CoverPath = "" Then
            CoverPath = "\Cover\Unknown.jpg"
        End If

        Dim fs As System.IO.FileStream
        Dim NameIsFree As Boolean
        If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) Then
            'Load placeholder image to make it release any files 
            PictureBox1.Image = My.Resources.cover2
            Application.DoEvents()

            'Find a cover name that is not taken yet
            Do While Not NameIsFree
                If My.Computer.FileSystem.FileExists(Main.DataPath & CoverPath) Then
                    CoverPath = CoverPath.Replace(".jpg", "B.jpg")
                Else
                    NameIsFree = True
                End If
            Loop

            'Copy the image it self
            My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Main.DataPath & CoverPath, True)
            Application.DoEvents()

            'Set picturebox1 to show new cover
            fs = New System.IO.FileStream(Main.DataPath & CoverPath, IO.FileMode.Open, IO.FileAccess.Read)
            Using fs
                PictureBox1.Image = New Bitmap(System.Drawing.Image.FromStream(fs))
                fs.Close()
            End Using

            NoCover = False
        End If
    End Sub

    Private Sub btnAddMovie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click

        ' Unlike btnAddCloseMovie, the form stays open and is cleared so the next movie can be
        ' entered, with focus back in the search box.
        AddMoveToDatabase()

        tbName.Text = ""
        tbYear.Text = ""
        tbGenre.Text = ""
        tbPlot.Text = ""
        tbRating.Text = ""
        tbActors.Text = ""
        tbDirector.Text = ""
        tbIMDB.Text = ""
        tbFilepath.Text = ""
        tbDuration.Text = ""
        PictureBox1.Image = My.Resources.cover2
        CoverPath = ""
        cbMedia.Text = ""
        tbNotes.Text = ""
        tbLocation.Text = ""
        tbAddMovie.Text = ""
        tbAddMovie.Select()

    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the help section for this form with the system's default handler for the address.
        Process.Start("http://www.example-movies.example/mymovielibrary/help.php#Add a movie")
    End Sub
End Class
