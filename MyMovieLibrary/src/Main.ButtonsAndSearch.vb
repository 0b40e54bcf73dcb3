' Handles the main form's buttons, menus, keyboard shortcuts and the search panel for the movie
' library. Delete and play find the dataset row by the ID in grid cell 0, change it, and write it
' back through MoviesTableAdapter. Opening the search panel fills its combo boxes from the Movies
' table, and each change to a criterion runs Search, which shows or hides grid rows and updates
' SelectedRow and the detail pane. The form state SelectedRow, SelectedMoviePath, SelectedIMDBid
' and SearchPanelOn is shared with the rest of the form, so the buttons act on whatever row Search
' or the grid last chose. Holding Alt relabels the buttons with their shortcut letters, which the
' key handlers turn into clicks.
Partial Public Class Main

    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click
        AddMovie.Show()
    End Sub

    ''' <summary>
    ''' Removal asks twice: once for the record and, when a file path is stored and exists, again
    ''' for the file on disk. Declining the second prompt still removes the record.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim result As DialogResult
        result = MessageBox.Show("Are you sure you want to remove '" & dgMovieList.Rows(SelectedRow).Cells(1).Value & "' from the database?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim ID As Integer
            ' The row is found by matching ID against column 0 of each Movies row, because the
            ' grid index SelectedRow need not equal the table index once the grid is sorted.
            ID = dgMovieList.Rows(SelectedRow).Cells(0).Value
            Dim i As Integer = 0
            Dim RowIndex As Integer
            ' The loop does not stop at a hit, so RowIndex ends as the last table row whose column
            ' 0 equals ID.
            For i = 0 To Me.LibraryDataSet.Movies.Rows.Count - 1
                If Me.LibraryDataSet.Movies.Rows(i).Item(0) = ID Then
                    RowIndex = i
                End If
            Next
            Dim movieRow As LibraryDataSet.MoviesRow
            movieRow = CType(Me.LibraryDataSet.Movies.Rows(RowIndex), LibraryDataSet.MoviesRow)
            ' The file prompt is offered only when column 9 is not null and FileExists confirms
            ' the path.
            If Not Me.LibraryDataSet.Movies.Rows(RowIndex).IsNull(9) Then
                If My.Computer.FileSystem.FileExists(movieRow.Filepath) Then
                    Dim result1 As DialogResult
                    result1 = MessageBox.Show("Do you want to physically remove the file '" & movieRow.Filepath & "' from your harddrive?", "Remove the file?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    If result1 = Windows.Forms.DialogResult.Yes Then
                        My.Computer.FileSystem.DeleteFile(movieRow.Filepath)
                    End If
                End If
            End If
            ' Delete only marks the row as deleted. Update then sends that deletion to the
            ' database for this single row.
            movieRow.Delete()
            Me.MoviesTableAdapter.Update(movieRow)
        End If
    End Sub

    Private Sub btnEditMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditMovie.Click
        EditMovie.Show()
    End Sub

    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        AddFolder.Show()
    End Sub
    Private Sub btnPlayMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayMovie.Click
        ' The path is checked on disk before Process.Start, which opens the file with the program
        ' the shell associates with it.
        If My.Computer.FileSystem.FileExists(SelectedMoviePath) Then
            System.Diagnostics.Process.Start(SelectedMoviePath)
            'Add Times played...
            Dim ID As Integer
            ' The play count goes to the table row with the selected ID, found the same way as in
            ' btnDelete_Click.
            ID = dgMovieList.Rows(SelectedRow).Cells(0).Value
            Dim i As Integer = 0
            Dim RowIndex As Integer
            For i = 0 To Me.LibraryDataSet.Movies.Rows.Count - 1
                If Me.LibraryDataSet.Movies.Rows(i).Item(0) = ID Then
                    RowIndex = i
                End If
            Next
            Dim movieRow As LibraryDataSet.MoviesRow
            movieRow = CType(Me.LibraryDataSet.Movies.Rows(RowIndex), LibraryDataSet.MoviesRow)
            Dim timesPlayed As Integer
            ' A DBNull in column 16 starts the count at 1. Otherwise the stored TimesPlayed is
            ' incremented, so 4 becomes 5.
            If Me.LibraryDataSet.Movies.Rows(RowIndex).Item(16).Equals(DBNull.Value) Then
                timesPlayed = 1
            Else
                timesPlayed = movieRow.TimesPlayed + 1
            End If
            movieRow.TimesPlayed = timesPlayed
            ' Date drops the time of day, so LastPlayed holds today's local date at midnight.
            movieRow.LastPlayed = My.Computer.Clock.LocalTime.Date
            Me.MoviesTableAdapter.Update(movieRow)
        Else
            MessageBox.Show("The file '" & SelectedMoviePath & "' does not exist", "Cannot open file", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub btnIMDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIMDB.Click
        ' The title page address is built by appending SelectedIMDBid and opened with the default
        ' handler for web addresses.
        System.Diagnostics.Process.Start("http://www.imdb.com/title/" & SelectedIMDBid)
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Backup.Show()
    End Sub
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Restore.Show()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' With an empty Movies table the button does nothing, so the genre code below always has
        ' at least one row to work on.
        If Me.LibraryDataSet.Movies.Rows.Count > 0 Then
            If SearchPanelOn = False Then
                ' Opening shrinks the list by 96 pixels and moves it down 96 to make room for
                ' GroupSearch. The closing branch reverses exactly these amounts, so the two must
                ' stay equal.
                GroupListOfMovies.Height = GroupListOfMovies.Height - 96
                GroupListOfMovies.Location = New Point(GroupListOfMovies.Location.X, GroupListOfMovies.Location.Y + 96)
                GroupSearch.Show()
                SearchPanelOn = True

                btnSearch.SetFixedState(ComponentFactory.Krypton.Toolkit.PaletteState.Pressed)

                ' Column 3 can hold several comma-separated genres per movie. All rows are joined,
                ' split on commas and deduplicated, so "Drama, War" and "Drama" give ", Drama,
                ' War, Drama", then "Drama,War,Drama", then Drama and War.
                Dim genres As String = ""
                Dim i As Integer
                For i = 0 To Me.LibraryDataSet.Movies.Rows.Count - 1
                    genres = genres & ", " & Me.LibraryDataSet.Movies.Rows(i).Item(3)
                Next
                ' Remove(0, 2) strips the ", " placed before the first row's value.
                genres = genres.Remove(0, 2)
                genres = genres.Replace(", ", ",")
                Dim genreList As New List(Of String)
                genreList = genres.Split(",").ToList
                Dim genreList2 As New List(Of String)
                genreList2 = genreList.Distinct.ToList
                genreList2.Sort()
                For Each genre As String In genreList2
                    ' Empty entries, such as those left by a blank genre, are not offered as
                    ' choices.
                    If genre = "" Then
                    Else
                        cbSearchGenre1.Items.Add(genre)
                        cbSearchGenre2.Items.Add(genre)
                    End If
                Next
                ' Years come from column 2, skipping DBNull. They are sorted as strings, which
                ' matches numeric order for four-digit years.
                Dim years As New List(Of String)
                For i = 0 To Me.LibraryDataSet.Movies.Rows.Count - 1
                    If Not Me.LibraryDataSet.Movies.Rows(i).Item(2).Equals(DBNull.Value) Then
                        years.Add(Me.LibraryDataSet.Movies.Rows(i).Item(2))
                    End If
                Next
                Dim yearsList2 As New List(Of String)
                yearsList2 = years.Distinct.ToList
                yearsList2.Sort()
                For Each year As String In yearsList2
                    If year = "" Then
                    Else
                        cbSearchYearFrom.Items.Add(year)
                        cbSearchYearTo.Items.Add(year)
                    End If
                Next
                ' Media choices are a semicolon-separated setting named "Media", with a default
                ' used when the setting is absent.
                Dim media As String = ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk")
                cbSearchMedia.Items.AddRange(media.Split(";"))

                ' Focus goes to the name box so typing can start at once.
                tbSearchName.Select()
            Else
                GroupSearch.Hide()
                GroupListOfMovies.Height = GroupListOfMovies.Height + 96
                GroupListOfMovies.Location = New Point(GroupListOfMovies.Location.X, GroupListOfMovies.Location.Y - 96)
                SearchPanelOn = False

                btnSearch.SetFixedState(ComponentFactory.Krypton.Toolkit.PaletteState.Normal)

                ' Clearing on close lets the next opening refill the lists from the current table
                ' without duplicate entries.
                cbSearchGenre1.Items.Clear()
                cbSearchGenre2.Items.Clear()
                cbSearchYearFrom.Items.Clear()
                cbSearchYearTo.Items.Clear()
                cbSearchMedia.Items.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every grid row is tested against all criteria. An empty box passes, text boxes and genres do
    ''' a case-insensitive substring test, media needs case-insensitive equality, and the year range
    ''' is inclusive. A row stays visible only when all seven tests pass. Afterwards the first match
    ''' becomes the binding position, the selected row and the row shown in the detail pane.
    ''' </summary>
    Sub Search()
        'If all are true then true, if not false... and can be showed...
        Dim AnyMovieFound As Boolean = False
        Dim FirstVisibleMovie As Integer = 0
        ' A DataGridView refuses to hide the row that holds the current cell, so the current cell
        ' is cleared before any row can be made invisible. Mono also refuses to hide the row at the
        ' binding position, so that row is hidden after the position has moved to a shown one, or,
        ' when no movie matches, by a filter that no row passes, lifted again here.
        If MoviesBindingSource.Filter <> "" Then MoviesBindingSource.RemoveFilter()
        dgMovieList.CurrentCell = Nothing
        ' HideLater is the index of a non-matching row sitting at the binding position, or -1 when
        ' there is none.
        Dim HideLater As Integer = -1
        For j = 0 To dgMovieList.Rows.Count - 1
            ' Every row is unselected as it is visited, so only the first match ends up selected.
            dgMovieList.Rows(j).Selected = False
            Dim nameMatch, yearMatch, genre1Match, genre2Match, actorMatch, directorMatch, mediaMatch As Boolean
            nameMatch = False : yearMatch = False : genre1Match = False : genre2Match = False : actorMatch = False : directorMatch = False : mediaMatch = False
            'Check the name...
            If tbSearchName.Text = Nothing Then nameMatch = True Else If dgMovieList.Rows(j).Cells(1).Value.ToString.ToLower.Contains(tbSearchName.Text.ToLower) Then nameMatch = True
            'Check the year from-to...
            If cbSearchYearFrom.Text = Nothing And cbSearchYearTo.Text = Nothing Then
                yearMatch = True
            Else
                ' A movie with no year is outside every year range.
                Dim myear As Integer = If(IsNumeric(dgMovieList.Rows(j).Cells(2).Value), dgMovieList.Rows(j).Cells(2).Value, -1)
                Dim yearfrom As Integer = 0
                Dim yearto As Integer = 9999
                If IsNumeric(cbSearchYearFrom.Text) Then
                    yearfrom = CInt(cbSearchYearFrom.Text)
                End If
                If IsNumeric(cbSearchYearTo.Text) Then
                    yearto = CInt(cbSearchYearTo.Text)
                End If
                If myear >= yearfrom And myear <= yearto Then
                    yearMatch = True
                End If
            End If
            'Genre 1
            If cbSearchGenre1.Text = Nothing Then genre1Match = True Else If dgMovieList.Rows(j).Cells(3).Value.ToString.ToLower.Contains(cbSearchGenre1.Text.ToLower) Then genre1Match = True
            'Genre 2
            If cbSearchGenre2.Text = Nothing Then genre2Match = True Else If dgMovieList.Rows(j).Cells(3).Value.ToString.ToLower.Contains(cbSearchGenre2.Text.ToLower) Then genre2Match = True
            'Actor 
            If tbSearchActor.Text = Nothing Then actorMatch = True Else If dgMovieList.Rows(j).Cells(5).Value.ToString.ToLower.Contains(tbSearchActor.Text.ToLower) Then actorMatch = True
            'Director
            If tbSearchDirector.Text = Nothing Then directorMatch = True Else If dgMovieList.Rows(j).Cells(6).Value.ToString.ToLower.Contains(tbSearchDirector.Text.ToLower) Then directorMatch = True
            'Media
            If cbSearchMedia.Text = Nothing Then mediaMatch = True Else If dgMovieList.Rows(j).Cells(7).Value.ToString.ToLower = cbSearchMedia.Text.ToLower Then mediaMatch = True
            'Check if all is true...
            If nameMatch = True And yearMatch = True And genre1Match = True And genre2Match = True And actorMatch = True And directorMatch = True And mediaMatch = True Then
                ' A matching row is set visible again, since an earlier search may have hidden it.
                dgMovieList.Rows(j).Visible = True
                If AnyMovieFound = False Then
                    ' FirstVisibleMovie records the lowest grid index that matched, because the
                    ' loop runs upward from 0.
                    FirstVisibleMovie = j
                    AnyMovieFound = True
                End If
            Else
                ' A non-matching row at the binding position is deferred instead of hidden, for
                ' the reason given above.
                If MoviesBindingSource.Position = j Then HideLater = j Else dgMovieList.Rows(j).Visible = False
            End If
        Next
        If AnyMovieFound = True Then
            MoviesBindingSource.Position = FirstVisibleMovie
            If HideLater >= 0 Then dgMovieList.Rows(HideLater).Visible = False
            ' SelectedRow is updated so delete, play and edit act on the first match, not on a row
            ' that is now hidden.
            SelectedRow = FirstVisibleMovie
            dgMovieList.Rows(FirstVisibleMovie).Selected = True
            ' The detail pane is refreshed by movie ID from cell 0, not by grid index.
            Dim ID As Integer = dgMovieList.Rows(FirstVisibleMovie).Cells(0).Value
            ShowDetailedValues(ID)
        ElseIf HideLater >= 0 Then
            MoviesBindingSource.Filter = "false"
            ' With no movie listed, the buttons that act on the selected row wait for a match.
            btnEditMovie.Enabled = False
            btnDelete.Enabled = False
            btnPlayMovie.Enabled = False
        End If

    End Sub
    Private Sub tbSearchName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSearchName.TextChanged
        Search()
    End Sub

    Private Sub cbSearchYearFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSearchYearFrom.TextChanged
        ' The year searches run only for empty or four-character text, so a partly typed year such
        ' as "19" does not filter by year 19.
        If cbSearchYearFrom.Text.Length = 4 Or cbSearchYearFrom.Text.Length = 0 Then
            Search()
        End If
    End Sub
    Private Sub cbSearchYearTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSearchYearTo.TextChanged
        If cbSearchYearTo.Text.Length = 4 Or cbSearchYearTo.Text.Length = 0 Then
            Search()
        End If
    End Sub

    Private Sub cbSearchGenre1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSearchGenre1.TextChanged
        Search()
    End Sub

    Private Sub cbSearchGenre2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSearchGenre2.TextChanged
        Search()
    End Sub

    Private Sub tbSearchActor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSearchActor.TextChanged
        Search()
    End Sub

    Private Sub tbSearchDirector_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSearchDirector.TextChanged
        Search()
    End Sub

    Private Sub cbSearchMedia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSearchMedia.TextChanged
        Search()
    End Sub

    Private Sub ButtonSpecHeaderGroup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup2.Click
        ' Each assignment raises TextChanged and so runs Search. The final call makes sure one
        ' pass happens even when every box was already empty.
        tbSearchName.Text = ""
        cbSearchYearFrom.Text = ""
        cbSearchYearTo.Text = ""
        cbSearchGenre1.Text = ""
        cbSearchGenre2.Text = ""
        tbSearchActor.Text = ""
        tbSearchDirector.Text = ""
        cbSearchMedia.Text = ""
        Search()
    End Sub

    Private Sub ContextShowHide_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextShowHide.Opening
        ' The menu is rebuilt on every opening, so it follows the current columns and their
        ' visibility. Clearing first drops the items from the last opening.
        ContextShowHide.Items.Clear()
        Dim i As Integer

        For i = 0 To dgMovieList.Columns.Count - 1
            Dim cms As New ToolStripMenuItem
            cms.Text = dgMovieList.Columns(i).HeaderText
            ' Tag carries the column index that ContextMenuHandler_Click reads back.
            cms.Tag = i
            If dgMovieList.Columns(i).Visible = True Then
                cms.Checked = True
            Else
                cms.Checked = False
            End If
            AddHandler cms.Click, AddressOf ContextMenuHandler_Click
            ContextShowHide.Items.Add(cms)
        Next
    End Sub
    Private Sub ContextMenuHandler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender.tag is read late-bound and converted to the column index, whose visibility is
        ' then flipped.
        Dim col As Integer = sender.tag
        If dgMovieList.Columns(col).Visible = True Then
            dgMovieList.Columns(col).Visible = False
        Else
            dgMovieList.Columns(col).Visible = True
        End If
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        ' A fixed size is set every time before the Settings form is shown.
        Settings.Height = 523
        Settings.Width = 682
        Settings.Show()
    End Sub

    Public Sub ShowShortcuts()
        ' Each letter in parentheses matches a key handled in Main_KeyDown, so labels and keys
        ' must be changed together.
        btnAddMovie.Text = "Add (M)ovie"
        btnAddFolder.Text = "Add (F)older"
        btnSearch.Text = "(S)earch"
        btnPlayMovie.Text = "(P)lay Movie"
        btnIMDB.Text = "Go to (I)MDB"
        btnEditMovie.Text = "(E)dit Movie"
        btnDelete.Text = "(D)elete"
        btnSettings.Text = "Se(t)tings"
        btnBackup.Text = "(B)ackup"
        btnRestore.Text = "(R)estore"
    End Sub
    Public Sub HideShortcuts()
        ' These are the plain labels restored once the Alt shortcut has been used or released.
        btnAddMovie.Text = "Add Movie"
        btnAddFolder.Text = "Add Folder"
        btnSearch.Text = "Search"
        btnPlayMovie.Text = "Play Movie"
        btnIMDB.Text = "Go to IMDB"
        btnEditMovie.Text = "Edit Movie"
        btnDelete.Text = "Delete"
        btnSettings.Text = "Settings"
        btnBackup.Text = "Backup"
        btnRestore.Text = "Restore"
    End Sub
    
    Private Sub Main_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Pressing Alt alone only shows the shortcut labels. Alt with a listed letter clicks that
        ' button and restores the plain labels. SuppressKeyPress keeps the key from reaching the
        ' focused control.
        If e.Alt Then
            ShowShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.M Then
            btnAddMovie.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.F Then
            btnAddFolder.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.S Then
            btnSearch.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.P Then
            btnPlayMovie.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.I Then
            btnIMDB.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.E Then
            btnEditMovie.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.D Then
            btnDelete.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.T Then
            btnSettings.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.B Then
            btnBackup.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
        If e.Alt = True And e.KeyCode = Keys.R Then
            btnRestore.PerformClick()
            HideShortcuts()
            e.SuppressKeyPress = True
        End If

    End Sub
    Private Sub Main_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing a key while Alt is no longer held puts the plain labels back.
        If Not e.Alt Then
            HideShortcuts()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Unused covers are found by listing the files in DataPath\Cover and cutting each path down to
    ''' its "\Cover\..." tail. Any file whose tail exactly equals no movie's column 10 value is
    ''' deleted.
    ''' </summary>
    Private Sub DeleteUnusedCoverImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteUnusedCoverImagesToolStripMenuItem.Click
        Dim result As DialogResult
        result = MessageBox.Show("This will delete downloaded cover images, that is not currently in use. Do you want to continue?", "Delete cover images?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim imageCollection As New List(Of String)
            Dim imageCollection2 As New List(Of String)
            ' GetFiles here lists only the top level of the Cover folder, so files in subfolders
            ' are never considered.
            ' Separators are made backslashes, as Mono returns the file names after a "/".
            imageCollection.AddRange(My.Computer.FileSystem.GetFiles(DataPath & "\Cover").Select(Function(f) f.Replace("/", "\")))
            Dim image As String
            For Each image In imageCollection
                ' Example: "C:\Data\Cover\a.jpg" becomes "\Cover\a.jpg". DataPath is prefixed
                ' again when the file is deleted.
                imageCollection2.Add(image.Remove(0, image.LastIndexOf("\Cover\")))
            Next

            Dim MoviesCollection As New List(Of String)
            Dim i As Integer
            For i = 0 To Me.LibraryDataSet.Movies.Rows.Count - 1
                ' DBNull values in column 10 are skipped, so movies without a cover protect no
                ' file.
                If Not Me.LibraryDataSet.Movies.Rows(i).Item(10).Equals(DBNull.Value) Then
                    MoviesCollection.Add(Me.LibraryDataSet.Movies.Rows(i).Item(10))
                End If
            Next
            Dim success As Boolean
            Dim intDeleted As Integer = 0
            success = False
            For Each imagefound As String In imageCollection2
                ' success is reset for each file. The comparison is an exact, case-sensitive
                ' string match.
                success = False
                For Each imageAdded As String In MoviesCollection
                    If imagefound = imageAdded Then
                        success = True
                    End If
                Next
                If success = False Then
                    intDeleted = intDeleted + 1
                    My.Computer.FileSystem.DeleteFile(DataPath & imagefound)
                End If
            Next
            ' The count reports only the files deleted in this run.
            MessageBox.Show(intDeleted & " files removed", "Operation compleated", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub UpdateMovieInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMovieInformationToolStripMenuItem.Click
        UpdateMovies.Show()
    End Sub

    Private Sub ImportMoviesFromFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMoviesFromFilesToolStripMenuItem.Click
        Import.Show()
    End Sub

    Private Sub ExportMoviesToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMoviesToFileToolStripMenuItem.Click
        Export.Show()
    End Sub

    Private Sub dgMovieList_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgMovieList.Sorted
        ' Sorting reorders the grid rows, so Search runs again to restore visibility and selection
        ' while the search panel is open.
        If SearchPanelOn = True Then
            Search()
        End If
    End Sub

    Private Sub KryptonHeaderGroup2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonHeaderGroup2.DoubleClick
        ' Collapsing sets the header group from 244 to 22 pixels, and the list grows by the 222
        ' pixels freed. Expanding reverses both steps, so the numbers must stay in step.
        If KryptonHeaderGroup2.Collapsed = False Then
            KryptonHeaderGroup2.StateCommon.HeaderPrimary.Back.Image = My.Resources.uparrow1
            KryptonHeaderGroup2.Collapsed = True
            KryptonHeaderGroup2.Height = 22
            GroupListOfMovies.Height = GroupListOfMovies.Height + 222
        Else
            KryptonHeaderGroup2.StateCommon.HeaderPrimary.Back.Image = My.Resources.downarrow1
            KryptonHeaderGroup2.Collapsed = False
            KryptonHeaderGroup2.Height = 244
            GroupListOfMovies.Height = GroupListOfMovies.Height - 222
        End If
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        System.Diagnostics.Process.Start("http://vendor.example/mymovielibrary/help.php")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The manual cover form is shown without passing any movie, so it must work from the
        ' form's shared selection state.
        ImdbManualCover.Show()
    End Sub
End Class
