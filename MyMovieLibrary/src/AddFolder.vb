''' <summary>
''' Scans the movie folders saved in settings, lists their video files in a grid, looks each checked
''' file up on IMDb and adds the chosen ones as rows of the shared Movies table. On load, the file
''' extensions, the exclusion list, the filename replacement pairs and the paths already in the
''' library are read into the public lists, and then GetMoviesInFolder fills the grid. In the grid,
''' column 0 is the check box, column 2 the refined name, column 3 the status or found title, column
''' 5 the IMDb id and column 6 the full path. btnSearch_Click calls SearchForMovies for each checked
''' row, reading the page that LoadBrowserAndWait leaves in HTMLsource. btnGetInfo_Click then passes
''' columns 5, 3 and 6 to GetMovieInformation, which saves one Movies row per movie. The folder list
''' and the exclusion list are stored as ";"-joined settings strings.
''' </summary>
Public Class AddFolder
    ''' <summary>
    ''' Extensions are tested with EndsWith, which is case-sensitive: with ".avi" in the list,
    ''' "FILM.AVI" is not picked up.
    ''' </summary>
    Public FileFormats As New List(Of String)
    ''' <summary>
    ''' Parallel to FileNameConvAfter: entry n here is replaced by entry n there, in list order, so
    ''' both lists must keep the same length and order.
    ''' </summary>
    Public FileNameConvBefore As New List(Of String)
    Public FileNameConvAfter As New List(Of String)
    ''' <summary>
    ''' Full paths that are hidden from the grid; an empty setting splits into a single "" entry,
    ''' which never equals a real path.
    ''' </summary>
    Public MoviesToExclude As New List(Of String)
    ''' <summary>
    ''' Holds the last downloaded page; SearchForMovies cuts it down in place while parsing.
    ''' </summary>
    Public HTMLsource As String
    ''' <summary>
    ''' Grid row whose manual-search cell was clicked, set before AddFolderManualSearch is shown.
    ''' </summary>
    Public ManualRowNumber As Integer
    ''' <summary>
    ''' Media name given to every added movie, chosen at load by its position in the Media setting.
    ''' </summary>
    Public DeafaltMedia As String
    ''' <summary>
    ''' Set per movie by GetMovieInformation; when no cover is found it keeps the previous movie's
    ''' path, and NoCover tells the row to store "" instead.
    ''' </summary>
    Public CoverPath As String
    Public NoCover As Boolean
    ''' <summary>
    ''' Paths from column 9 of every Movies row that has one; grid rows with these paths are marked
    ''' as already in the library.
    ''' </summary>
    Public FilesInLibrary As New List(Of String)
    ''' <summary>
    ''' The lists must be filled before GetMoviesInFolder runs, because it reads all of them.
    ''' </summary>
    Private Sub AddFolder_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.BackColor = Main.SkinBackColor
        dgFilelist.StateCommon.Background.Color1 = Main.SkinInactive1Color
        GroupAddFolder.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Dim FoldersString As String
        Dim FileFormatsString As String
        Dim i As Integer
        Dim MoviesToExcludeString As String
        Dim AllMedia As New List(Of String)
        AllMedia.AddRange(CStr(Main.ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk")).Split(";"))
        ' With the defaults, setting "2" picks index 2 of "DVD;BlueRay;Harddisk", which is
        ' "Harddisk".
        DeafaltMedia = AllMedia(Main.ReadFromSettingsDatabase("DeafaltMedia", "2"))
        ' This built-in pair sits at index 0 and runs before any user pair, so "The.Matrix"
        ' becomes "The Matrix".
        FileNameConvBefore.Add(".") : FileNameConvAfter.Add(" ")
        FileFormatsString = Main.ReadFromSettingsDatabase("FileFormats", ".avi;.mkv;.divx;.wmv;.mov")
        FileFormats.AddRange(FileFormatsString.Split(";"))
        MoviesToExcludeString = ""
        MoviesToExcludeString = Main.ReadFromSettingsDatabase("MoviesToExclude", "")
        MoviesToExclude.AddRange(MoviesToExcludeString.Split(";"))
        ' Columns 1 and 2 are the search and replace text; a null becomes "" so that both lists
        ' stay the same length, and an empty search text is skipped later.
        For i = 0 To Main.LibraryDataSet.FilenameConversion.Rows.Count - 1
            If Not Main.LibraryDataSet.FilenameConversion.Rows(i)(1).Equals(DBNull.Value) Then
                FileNameConvBefore.Add(Main.LibraryDataSet.FilenameConversion.Rows(i)(1))
            Else
                FileNameConvBefore.Add("")
            End If
            If Not Main.LibraryDataSet.FilenameConversion.Rows(i)(2).Equals(DBNull.Value) Then
                FileNameConvAfter.Add(Main.LibraryDataSet.FilenameConversion.Rows(i)(2))
            Else
                FileNameConvAfter.Add("")
            End If
        Next
        For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
            If Not Main.LibraryDataSet.Movies.Rows(i)(9).Equals(DBNull.Value) Then
                FilesInLibrary.Add(Main.LibraryDataSet.Movies.Rows(i)(9))
            End If
        Next

        FoldersString = ""
        FoldersString = Main.ReadFromSettingsDatabase("MovieFolders", "")
        ' An empty setting adds nothing; otherwise each ";"-separated entry becomes one list item,
        ' with any " (including subfolders)" suffix kept.
        If Not FoldersString = "" Then lbFolderlist.Items.AddRange(FoldersString.Split(";"))

        GetMoviesInFolder()
        ' Sorting on the status column groups rows by their status text.
        dgFilelist.Sort(dgFilelist.Columns(3), System.ComponentModel.ListSortDirection.Ascending)

    End Sub
    ''' <summary>
    ''' Joins the items with ";" and no trailing separator, e.g. "C:\A" and "D:\B (including
    ''' subfolders)" give "C:\A;D:\B (including subfolders)"; the suffix is saved so the recursive
    ''' flag comes back on reload.
    ''' </summary>
    Public Sub SaveFoldersToDatabase()
        Dim FoldersString As String
        Dim i As Integer
        FoldersString = ""
        For Each Folder In lbFolderlist.Items
            FoldersString = FoldersString & Folder
            i = i + 1
            If Not i = lbFolderlist.Items.Count Then FoldersString = FoldersString & ";"
        Next
        WriteToSettingsDatabase("MovieFolders", FoldersString)
    End Sub
    ''' <summary>
    ''' Only existing Settings rows whose column 1 equals the name are changed, so a setting with no
    ''' row is not written; each match is saved and the whole table is refilled at once.
    ''' </summary>
    Public Sub WriteToSettingsDatabase(ByVal SettingsVariable As String, ByVal SettingsValue As String)
        Dim i As Integer
        For i = 0 To Main.LibraryDataSet.Settings.Rows.Count - 1
            If Main.LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                With CType(Main.LibraryDataSet.Settings.Rows(i), LibraryDataSet.SettingsRow)
                    .SettingsValue = SettingsValue
                    Main.SettingsTableAdapter.Update(CType(Main.LibraryDataSet.Settings.Rows(i), DataRow))
                    Main.SettingsTableAdapter.Fill(Main.LibraryDataSet.Settings)
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs on load and after each folder add or remove; it only appends files whose path is not
    ''' already in column 6, so calling it again adds no duplicates and keeps the rows already
    ''' present.
    ''' </summary>
    Public Sub GetMoviesInFolder()
        Dim j As Integer
        For Each Folder In lbFolderlist.Items
            Dim FolderPath As String = Folder
            Dim IncludingSubfolders As Boolean = False
            ' The suffix marks a recursive scan and is removed to get the real directory path.
            If FolderPath.ToString.Contains(" (including subfolders)") Then
                IncludingSubfolders = True
                FolderPath = FolderPath.ToString.Replace(" (including subfolders)", "")
            End If
            If My.Computer.FileSystem.DirectoryExists(FolderPath) Then
                Dim AllFiles As New List(Of String)
                Dim AllFilesAfterFormat As List(Of String)
                If IncludingSubfolders = True Then
                    ' Top-level files are read first, then each subfolder on its own, so an error
                    ' in one subfolder skips only the files below it.
                    For Each file As String In My.Computer.FileSystem.GetFiles(FolderPath)
                        AllFiles.Add(file)
                    Next
                    For Each dir As String In My.Computer.FileSystem.GetDirectories(FolderPath)
                        Try
                            For Each file As String In My.Computer.FileSystem.GetFiles(dir, FileIO.SearchOption.SearchAllSubDirectories)
                                AllFiles.Add(file)
                            Next
                        Catch ex As Exception
                        End Try
                    Next
                Else
                    ' Without the suffix, only the folder's own files are read.
                    AllFiles = My.Computer.FileSystem.GetFiles(FolderPath).ToList
                End If
                AllFilesAfterFormat = New List(Of String)
                ' A file is added once for each extension it matches, so overlapping extensions
                ' can list it twice.
                For Each file0 In AllFiles
                    For Each format As String In FileFormats
                        If file0.EndsWith(format) Then AllFilesAfterFormat.Add(file0)
                    Next
                Next
                ' Both arrays are filled from index 1 up to FileNo and have one spare slot,
                ' because index 0 is never used.
                Dim Filenames(AllFilesAfterFormat.Count) As String
                Dim FilesPaths(AllFilesAfterFormat.Count) As String
                Dim FileNo As Integer = 0
                For Each File2 In AllFilesAfterFormat
                    Dim FileExists As Boolean = False
                    ' Each candidate is compared with the path cell of every existing grid row.
                    For j = 0 To dgFilelist.Rows.Count - 1
                        If dgFilelist.Rows(j).Cells(6).Value = File2 Then FileExists = True
                    Next
                    If FileExists = False Then
                        FileNo += 1
                        FilesPaths(FileNo) = File2
                        Filenames(FileNo) = My.Computer.FileSystem.GetName(File2)
                    End If
                Next
                ' Keeps the count of new files, because FileNo is reused below as a fill index.
                Dim NewFilesCount As Integer = FileNo
                If AllFilesAfterFormat.Count > 0 Then
                    ' An empty slot 1 means every matching file in this folder was already in the
                    ' grid, so nothing is added.
                    If Filenames(1) = Nothing Then
                    Else
                        ' The replacement lists are copied into arrays starting at index 1, so
                        ' that index l in the loop below lines up with pair l.
                        Dim SearchForStrings(FileNameConvBefore.Count) As String
                        Dim ReplaceWithStrings(FileNameConvBefore.Count) As String
                        Dim SearchFor As String
                        Dim ReplaceWith As String
                        Dim k As Integer
                        Dim l As Integer
                        FileNo = 0
                        For Each SearchFor In FileNameConvBefore
                            FileNo += 1
                            SearchForStrings(FileNo) = SearchFor
                        Next
                        FileNo = 0
                        For Each ReplaceWith In FileNameConvAfter
                            FileNo += 1
                            ReplaceWithStrings(FileNo) = ReplaceWith
                        Next
                        Dim RefinedFilenames(AllFilesAfterFormat.Count) As String
                        For k = 1 To NewFilesCount
                            ' The text from the last "." onward is cut first, then every pair is
                            ' applied in order, each one to the result of the last:
                            ' "The.Matrix.1999.avi" becomes "The.Matrix.1999" and then "The Matrix
                            ' 1999".
                            RefinedFilenames(k) = Filenames(k).Remove(Filenames(k).LastIndexOf("."))
                            For l = 1 To FileNameConvBefore.Count
                                If SearchForStrings(l) <> "" Then RefinedFilenames(k) = RefinedFilenames(k).Replace(SearchForStrings(l), ReplaceWithStrings(l))
                            Next
                        Next
                        For k = 1 To NewFilesCount
                            ' Column 2 holds the editable name that btnSearch_Click sends as the
                            ' search keyword; column 5 stays empty until a search fills in the
                            ' IMDb id.
                            dgFilelist.Rows.Add(New Object() {True, Filenames(k), RefinedFilenames(k), "Click Search", "Search IMDB manually...", "", FilesPaths(k)})
                        Next
                        ' Every grid row is checked again, not only the new ones; a library match
                        ' skips the exclusion test, and either match unchecks the row and sets its
                        ' status text.
                        For k = 0 To dgFilelist.Rows.Count - 1
                            Dim FileExistsInLibrary As Boolean = False
                            Dim FileExcluded As Boolean = False
                            For Each FileInLibrary In FilesInLibrary
                                If dgFilelist.Rows(k).Cells(6).Value = FileInLibrary Then
                                    FileExistsInLibrary = True
                                End If
                            Next
                            If Not FileExistsInLibrary = True Then
                                For Each FileToExclude In MoviesToExclude
                                    If dgFilelist.Rows(k).Cells(6).Value = FileToExclude Then
                                        FileExcluded = True
                                    End If
                                Next
                            End If
                            If FileExistsInLibrary = True Then
                                dgFilelist.Rows(k).Cells(0).Value = False
                                dgFilelist.Rows(k).Cells(3).Value = "File exists in library"
                                dgFilelist.Rows(k).Cells(3).Style.BackColor = Color.DarkBlue
                                dgFilelist.Rows(k).Cells(3).Style.ForeColor = Color.White
                            End If
                            If FileExcluded = True Then
                                dgFilelist.Rows(k).Cells(0).Value = False
                                dgFilelist.Rows(k).Cells(3).Value = "File excluded"
                                dgFilelist.Rows(k).Cells(3).Style.BackColor = Color.DarkBlue
                                dgFilelist.Rows(k).Cells(3).Style.ForeColor = Color.White
                            End If
                        Next
                        ' Search is enabled once any row exists, including rows that were only
                        ' marked as in the library or excluded.
                        If dgFilelist.Rows.Count > 0 Then
                            btnSearch.Enabled = True
                            GroupMovieList.ValuesSecondary.Heading = "You can edit the 'Refined filename'. Click 'Search' to search for the selected movies on IMDB."
                        End If
                    End If
                End If
            Else
                ' A missing folder shows one message each time a scan runs, and the loop goes on
                ' to the next folder.
                MessageBox.Show("Folder '" & FolderPath & "' does not exist.", "Invalid folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Next
        dgFilelist.Sort(dgFilelist.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' The dialog result is not checked: only an existing SelectedPath counts, and the duplicate
    ''' check stops the same path from being added twice.
    ''' </summary>
    Private Sub btnAddFolder_Click(sender As Object, e As System.EventArgs) Handles btnAddFolder.Click
        FolderBrowserDialog1.ShowDialog()
        Dim ObjectAlreadyExists As Boolean
        If My.Computer.FileSystem.DirectoryExists(FolderBrowserDialog1.SelectedPath) Then
            For Each FolderItem In lbFolderlist.Items
                ' The suffix is ignored in this comparison, so a folder cannot be listed both with
                ' and without subfolders; the reassignment only changes the loop copy.
                FolderItem = FolderItem.ToString.Replace(" (including subfolders)", "")
                If FolderBrowserDialog1.SelectedPath = FolderItem Then ObjectAlreadyExists = True
            Next
            If Not ObjectAlreadyExists = True Then
                Dim IncludeSubFolders As DialogResult = MessageBox.Show("Do you want to include subfolders?", "Include subfolders?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If IncludeSubFolders = Windows.Forms.DialogResult.Yes Then
                    lbFolderlist.Items.Add(FolderBrowserDialog1.SelectedPath & " (including subfolders)")
                Else
                    lbFolderlist.Items.Add(FolderBrowserDialog1.SelectedPath)
                End If
                ' The folder list is saved before the rescan, so the new folder is stored even if
                ' the scan fails.
                SaveFoldersToDatabase()
                GetMoviesInFolder()
            End If
        End If
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As System.EventArgs) Handles btnSearch.Click
        ' Moving focus away from the grid and back ends any cell edit in progress, so a
        ' just-toggled check box or edited name is in the values read below.
        lbFolderlist.Select() : dgFilelist.Select()
        ' Rows are removed from the bottom up so that the indexes of rows not yet visited do not
        ' shift.
        For i = dgFilelist.Rows.Count - 1 To 0 Step -1
            If dgFilelist.Rows(i).Cells(0).Value = False And dgFilelist.Rows(i).IsNewRow = False Then
                dgFilelist.Rows.RemoveAt(i)
            End If
        Next
        Dim NoOfMovies As Integer
        Dim j As Integer
        For j = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(j).Cells(0).Value = True Then
                NoOfMovies += 1 : dgFilelist.Rows(j).Cells(3).Value = "Pending.."
            End If
        Next
        PanelButtons.Hide() : ProgressBar1.Show()
        ' The maximum is the number of checked rows, and SearchForMovies adds exactly 1 per call,
        ' whether or not a match is found.
        ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = NoOfMovies : ProgressBar1.Value = 0
        System.Windows.Forms.Application.DoEvents()
        Dim k As Integer
        For k = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(k).Cells(0).Value = True Then
                ' The refined name is the keyword, and the row index tells SearchForMovies where
                ' to write the title and id.
                SearchForMovies(dgFilelist.Rows(k).Cells(2).Value, k)
            End If
        Next
        Dim l As Integer
        Dim NotFoundCount As Integer
        For l = 0 To dgFilelist.Rows.Count - 1
            ' Not-found rows are counted by the exact status text that SearchForMovies writes.
            If dgFilelist.Rows(l).Cells(3).Value = "Movie not found!" Then
                NotFoundCount += 1
            End If
        Next
        ' Get info is enabled only when no row is left with the not-found status.
        If NotFoundCount > 0 Then
            GroupMovieList.ValuesSecondary.Heading = NotFoundCount & " movies was not found on IMDB. Click the button to the right of a movie to do a manual search, or remove them"
            btnGetInfo.Enabled = False
        Else
            GroupMovieList.ValuesSecondary.Heading = "All movies was found on IMDB. Click the button to the right of a movie if you wish to do a manual search. Then click 'Get info'."
            btnGetInfo.Enabled = True
        End If
        PanelButtons.Show() : ProgressBar1.Hide()
    End Sub
    ''' <summary>
    ''' The downloaded page is treated in one of two ways: a search results page, identified by its
    ''' "IMDb Search" title, or a page for a single title.
    ''' </summary>
    Public Sub SearchForMovies(ByVal Keyword As String, ByVal i As Integer)
        GroupMovieList.ValuesSecondary.Heading = "Searching for '" & Keyword & "' on IMDB..."
        System.Windows.Forms.Application.DoEvents()
        Dim ResultArray(1) As String
        Dim IMDBResultList As New List(Of String)
        ' The keyword is URL-encoded, with spaces as "+".
        LoadBrowserAndWait("http://www.imdb.com/find?s=all&q=" & Uri.EscapeDataString(Keyword).Replace("%20", "+"))
        If HTMLsource.Contains("<title>IMDb Search</title>") Then
            If HTMLsource.Contains("<a href=""/title/tt") Then
                ' Everything before the first title link is cut, so the IndexOf("</a>") below
                ' finds the end of that same link.
                HTMLsource = HTMLsource.Remove(0, HTMLsource.IndexOf("<a href=""/title/tt"))
                ' The start is 0 after the cut, and the length runs to the end of "</a>" plus 7
                ' more characters.
                Dim TextBetween As String = HTMLsource.Substring(HTMLsource.IndexOf("<a href=""/title/tt"), HTMLsource.IndexOf("</a>") + 11)
                ' '<a href="/title/' is 16 characters long, so the next 9 are "tt" plus seven
                ' digits, e.g. "tt0133093".
                dgFilelist.Rows(i).Cells(5).Value = TextBetween.Substring(16, 9)
                ' The status becomes the link text after the first ">", with "</a>" removed and
                ' the entity and character replacements below applied.
                dgFilelist.Rows(i).Cells(3).Value = TextBetween.Substring(TextBetween.IndexOf(">") + 1)
                dgFilelist.Rows(i).Cells(3).Value = dgFilelist.Rows(i).Cells(3).Value.Replace("</a>", "")
                dgFilelist.Rows(i).Cells(3).Value = dgFilelist.Rows(i).Cells(3).Value.Replace("&#x22;", "")
                dgFilelist.Rows(i).Cells(3).Value = dgFilelist.Rows(i).Cells(3).Value.Replace("&#xE9;", "é")
                dgFilelist.Rows(i).Cells(3).Value = dgFilelist.Rows(i).Cells(3).Value.Replace("&#x27;", "'")
                dgFilelist.Rows(i).Cells(3).Value = dgFilelist.Rows(i).Cells(3).Value.Replace("/", ")")
            Else
                dgFilelist.Rows(i).Cells(3).Value = "Movie not found!"
                dgFilelist.Rows(i).Cells(3).Style.BackColor = Color.DarkRed
                dgFilelist.Rows(i).Cells(3).Style.ForeColor = Color.White
            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            System.Windows.Forms.Application.DoEvents()
        Else
            ' '<meta name="title" content="' is 28 characters long; the text taken runs from there
            ' up to the next '">'.
            Dim str As String = HTMLsource.Substring(HTMLsource.IndexOf("<meta name=""title"" content=""") + 28, (HTMLsource.IndexOf(""">", (HTMLsource.IndexOf("<meta name=""title"" content=""")))) - (HTMLsource.IndexOf("<meta name=""title"" content=""")) - 28)
            str = str.Replace("/I", "")
            ' For "The Matrix (1999/I)", removing "/I" gives "The Matrix (1999)", which is 17
            ' characters long; the first 10 characters give the name, and the 4 starting at index
            ' 12 give the year, so the result is "The Matrix (1999)".
            dgFilelist.Rows(i).Cells(3).Value = str.Substring(0, str.Length - 7) & " (" & str.Substring(str.Length - 5, 4) & ")"
            ' The canonical link prefix up to "/title/" is 54 characters long, so the next 9
            ' characters are the IMDb id.
            dgFilelist.Rows(i).Cells(5).Value = HTMLsource.Substring(HTMLsource.IndexOf("<link rel=""canonical"" href=""http://www.imdb.com/title/") + 54, 9)
            ProgressBar1.Value = ProgressBar1.Value + 1
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Reads a fixed-position list from IMDB.GetMovieInformation: 0 name, 1 year, 2 genre, 3 plot,
    ''' 4 rating, 5 actors, 6 director and 9 duration, while 7 and 8 go to IMDB.GetMovieCover.
    ''' </summary>
    Public Sub GetMovieInformation(ByVal IMDBid As String, ByVal MovieName As String, ByVal Filepath As String, ByVal Media As String)
        GroupMovieList.ValuesSecondary.Heading = "Downloading information about '" & MovieName & "'..."
        System.Windows.Forms.Application.DoEvents()
        Dim ReturnList As New List(Of String)
        ReturnList = IMDB.GetMovieInformation(0, IMDBid)
        Dim Name As String = ReturnList(0)
        Dim Genre As String
        Dim Plot As String
        Dim Release_Year As String = ReturnList(1)
        Genre = ReturnList(2)
        Plot = ReturnList(3)
        Dim Rating As String = ReturnList(4)
        Dim Actors As String = ReturnList(5)
        Dim Director As String = ReturnList(6)
        Dim Duration As String = ReturnList(9)
        System.Windows.Forms.Application.DoEvents()
        Dim NewCover As String = IMDB.GetMovieCover(ReturnList(7), ReturnList(8))
        ' The string "NoCover" means no cover is available; any other value is kept as the cover
        ' path.
        If NewCover = "NoCover" Then
            NoCover = True
        Else
            NoCover = False
            CoverPath = NewCover
        End If
        System.Windows.Forms.Application.DoEvents()
        Dim MoviesLibraryRow As LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.NewMoviesRow
        MoviesLibraryRow.Name = Name
        MoviesLibraryRow.Release_Year = Release_Year
        MoviesLibraryRow.Genre = Genre
        MoviesLibraryRow.Plot = Plot
        ' "8.7" is stored as "8,7".
        MoviesLibraryRow.Rating = Rating.Replace(".", ",")
        MoviesLibraryRow.Actors = Actors
        MoviesLibraryRow.Director = Director
        MoviesLibraryRow.IMDB_ID = IMDBid
        MoviesLibraryRow.Filepath = Filepath
        If NoCover = True Then
            MoviesLibraryRow.Cover = ""
        Else
            MoviesLibraryRow.Cover = CoverPath
        End If
        MoviesLibraryRow.Media = Media

        MoviesLibraryRow.Notes = ""
        MoviesLibraryRow.Location = Filepath
        ' Duration is set only when it parses as a number; otherwise that field is left unset on
        ' the new row.
        If IsNumeric(Duration) Then MoviesLibraryRow.Duration = Duration
        ' Stores today's date with the time removed.
        MoviesLibraryRow.Added = My.Computer.Clock.LocalTime.Date
        MoviesLibraryRow.TimesPlayed = 0
        ' The row is added to the table, saved with Update, and then the whole Movies table is
        ' reloaded with Fill after each movie.
        Main.LibraryDataSet.Movies.Rows.Add(MoviesLibraryRow)
        Main.MoviesTableAdapter.Update(MoviesLibraryRow)
        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
        ' Each movie adds 2 to the bar, whose maximum btnGetInfo_Click sets to three times the
        ' number of rows.
        ProgressBar1.Value = ProgressBar1.Value + 2
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Sub dgFilelist_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFilelist.CellClick
        ' Column 4 is the "Search IMDB manually..." cell; the row index is stored before the
        ' manual search form is shown.
        If e.ColumnIndex = 4 Then
            ManualRowNumber = e.RowIndex
            AddFolderManualSearch.Show()
        End If
    End Sub
    Private Sub btnGetInfo_Click(sender As Object, e As System.EventArgs) Handles btnGetInfo.Click
        PanelButtons.Hide() : ProgressBar1.Show()
        ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = dgFilelist.Rows.Count * 3 : ProgressBar1.Value = 0
        System.Windows.Forms.Application.DoEvents()
        ' The heading is saved here and restored after the loop, because GetMovieInformation
        ' overwrites it for each movie.
        Dim TextOnButton As String = GroupMovieList.ValuesSecondary.Heading
        Dim NoOfMoviesAdded As Integer = 0
        For i = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(i).Cells(0).Value = True Then
                ' Passes the id from column 5, the title from column 3, the path from column 6 and
                ' the default media for every checked row.
                GetMovieInformation(dgFilelist.Rows(i).Cells(5).Value, dgFilelist.Rows(i).Cells(3).Value, dgFilelist.Rows(i).Cells(6).Value, DeafaltMedia)
                NoOfMoviesAdded += 1
            End If
        Next
        GroupMovieList.ValuesSecondary.Heading = TextOnButton
        PanelButtons.Show() : ProgressBar1.Hide()
        MessageBox.Show("All " & NoOfMoviesAdded & " movies was successfully added to the library.", "Download completed!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' After the message, the form closes.
        Me.Close()
    End Sub
    Private Sub btnCheckAll_Click(sender As Object, e As System.EventArgs) Handles btnCheckAll.Click
        For i = 0 To dgFilelist.Rows.Count - 1
            dgFilelist.Rows(i).Cells(0).Value = True
        Next
    End Sub
    Private Sub btnUncheckAll_Click(sender As Object, e As System.EventArgs) Handles btnUncheckAll.Click
        For i = 0 To dgFilelist.Rows.Count - 1
            dgFilelist.Rows(i).Cells(0).Value = False
        Next
    End Sub
    ''' <summary>
    ''' The count is shown before the confirmation; when the user confirms, the removed paths are
    ''' added to the stored exclusion list so later scans mark them as excluded.
    ''' </summary>
    Private Sub btnRemoveChecked_Click(sender As Object, e As System.EventArgs) Handles btnRemoveChecked.Execute
        lbFolderlist.Select() : dgFilelist.Select()
        Dim checkedCount As Integer
        For i = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(i).Cells(0).Value = True And dgFilelist.Rows(i).IsNewRow = False Then
                checkedCount = checkedCount + 1
            End If
        Next
        ' The count is taken before the user answers, so it matches the rows that will be removed.
        Dim DoRemove As DialogResult = MessageBox.Show("Are you sure you want to remove the " & checkedCount & " checked movies?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If DoRemove = DialogResult.Yes Then
            Dim MoviesToExcludeString As String = ""
            For i = dgFilelist.Rows.Count - 1 To 0 Step -1
                If dgFilelist.Rows(i).Cells(0).Value = True And dgFilelist.Rows(i).IsNewRow = False Then
                    ' Each path is prefixed with ";", and the paths go after the stored list below,
                    ' less a leading ";": stored "C" gives "C;B;A", and nothing stored "B;A".
                    MoviesToExcludeString = MoviesToExcludeString & ";" & dgFilelist.Rows(i).Cells(6).Value
                    dgFilelist.Rows.RemoveAt(i)
                End If
            Next
            If Not MoviesToExcludeString = "" Then Main.WriteToSettingsDatabase("MoviesToExclude", (Main.ReadFromSettingsDatabase("MoviesToExclude", "") & MoviesToExcludeString).TrimStart(";"c))
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as removing checked rows, but for unchecked ones, which are also added to
    ''' the exclusion list.
    ''' </summary>
    Private Sub btnRemoveUnchecked_Click(sender As Object, e As System.EventArgs) Handles btnRemoveUnchecked.Execute
        lbFolderlist.Select() : dgFilelist.Select()
        Dim checkedCount As Integer
        For i = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(i).Cells(0).Value = False And dgFilelist.Rows(i).IsNewRow = False Then
                checkedCount = checkedCount + 1
            End If
        Next
        Dim DoRemove As DialogResult = MessageBox.Show("Are you sure you want to remove the " & checkedCount & " unchecked movies?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If DoRemove = DialogResult.Yes Then
            Dim MoviesToExcludeString As String = ""
            For i = dgFilelist.Rows.Count - 1 To 0 Step -1
                If dgFilelist.Rows(i).Cells(0).Value = False And dgFilelist.Rows(i).IsNewRow = False Then
                    MoviesToExcludeString = MoviesToExcludeString & ";" & dgFilelist.Rows(i).Cells(6).Value
                    dgFilelist.Rows.RemoveAt(i)
                End If
            Next
            If Not MoviesToExcludeString = "" Then Main.WriteToSettingsDatabase("MoviesToExclude", (Main.ReadFromSettingsDatabase("MoviesToExclude", "") & MoviesToExcludeString).TrimStart(";"c))
        End If
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Every selected folder is removed from the bottom up, then the list is saved and the folders
    ''' are scanned again.
    ''' </summary>
    Private Sub btnRemoveFolder_Click(sender As Object, e As System.EventArgs) Handles btnRemoveFolder.Click
        Dim DoRemove As Boolean
        Dim RemoveListDialogResult As DialogResult = MessageBox.Show("Are you sure you want to remove the selected folder?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If RemoveListDialogResult = Windows.Forms.DialogResult.Yes Then DoRemove = True
        If DoRemove Then
            For i = lbFolderlist.Items.Count - 1 To 0 Step -1
                If lbFolderlist.GetSelected(i) = True Then
                    lbFolderlist.Items.RemoveAt(i)
                End If
            Next
            SaveFoldersToDatabase()
            GetMoviesInFolder()
        End If
    End Sub
    ''' <summary>
    ''' Downloads the page synchronously with WebClient, stores it in HTMLsource for SearchForMovies
    ''' to parse, and also returns it; a network error is raised to the caller.
    ''' </summary>
    Public Function LoadBrowserAndWait(ByVal URL As String)
        Dim Client As New System.Net.WebClient
        HTMLsource = Client.DownloadString(URL)
        Return HTMLsource
    End Function

    Private Sub ButtonSpecAny1_Click(sender As Object, e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the help page with the system's default handler.
        System.Diagnostics.Process.Start("http://tordavia.example/mymovielibrary/help.php#Add a folder containing movie files")
    End Sub
End Class
