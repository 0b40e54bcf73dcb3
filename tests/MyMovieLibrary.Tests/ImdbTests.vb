''' <summary>The jobs that look movies up on IMDb, through the web stand-in.</summary>
<Collection("Ui")>
Public Class ImdbTests
    <Fact>
    Public Sub AddMovieListsSeveralMatchesThenGetsInfoAndCoverAndSaves()
        Dim main = ShowMain()
        ' The file name without its folder and extension becomes the search text.
        Dim file As String = Home & "/harbor.avi"
        IO.File.WriteAllText(file, "")
        Run(Sub()
                Dim add = Forms.AddMovie
                add.Show()
                ' The file browsed for names the search and stays the movie's file.
                add.OpenFileDialog1.FileName = file
                Answers.Enqueue("Open")
                add.btnBrowseFilepath.PerformClick()
                Assert.Equal("harbor", add.tbAddMovie.Text)
                add.btnSearch.PerformClick()
                ' With two matches the results are listed for a choice; with one match the fields
                ' fill at once, as the next test shows.
                Assert.Equal({"The Silent Harbor (1999)", "Harbor Lights (2004)"}, add.lbResults.Items.Cast(Of String).ToArray())
                add.lbResults.SelectedIndex = 0
                add.btnGetInfo.PerformClick()
                ' The rating box shows a dot (7.5), while the saved row holds the same value with
                ' a comma (7,5).
                Assert.Equal({"The Silent Harbor", "1999", "Drama, Mystery", "7.5", "Ada Lindqvist", "tt0100001", "118"},
                             {add.tbName.Text, add.tbYear.Text, add.tbGenre.Text, add.tbRating.Text, add.tbDirector.Text, add.tbIMDB.Text, add.tbDuration.Text})
                Assert.Equal("Oren Vale, Mira Castell, Tobias Fenn", add.tbActors.Text)
                Assert.StartsWith("A lighthouse keeper", add.tbPlot.Text)
                ' Get info also downloads the cover and names it by the IMDb ID in the data
                ' folder's Cover directory.
                Assert.True(IO.File.Exists(DataPath & "/Cover/tt0100001.jpg"))
                add.btnAddCloseMovie.PerformClick()
                Dim row = main.LibraryDataSet.Movies.Rows(0)
                ' Cover is stored relative to the data folder, and the browsed file fills both
                ' Filepath and Location.
                Assert.Equal({"The Silent Harbor", "7,5", "\Cover\tt0100001.jpg", file, file}, {row("Name"), row("Rating"), row("Cover"), row("Filepath"), row("Location")})
            End Sub)
    End Sub

    <Fact>
    Public Sub AddMovieWithOneMatchFillsTheFieldsAtOnce()
        ShowMain()
        Run(Sub()
                Dim add = Forms.AddMovie
                add.Show()
                add.tbAddMovie.Text = "copper sky"
                add.btnSearch.PerformClick()
                ' A single match leaves the results list empty and fills the fields directly.
                Assert.Equal(0, add.lbResults.Items.Count)
                Assert.Equal({"Copper Sky", "2016", "Sana Mireles"}, {add.tbName.Text, add.tbYear.Text, add.tbDirector.Text})
                add.tbAddMovie.Text = ""
                add.btnSearch.PerformClick()
                ' An empty query gives only this message.
                Assert.Equal({"Add movie field cannot be blank"}, Messages)
                add.Close()
            End Sub)
    End Sub
End Class

<Collection("Ui")>
Public Class AddFolderTests
    Private Shared Function RowOf(ByVal add As AddFolder, ByVal file As String) As DataGridViewRow
        ' Column 1 holds the bare file name; First throws when no row has that name, so a wrong
        ' name fails the test here.
        Return add.dgFilelist.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = file)
    End Function

    <Fact>
    Public Sub FolderIsSearchedOnImdbFixedByManualSearchAndAdded()
        Dim main = ShowMain()
        Run(Sub()
                Dim add = ShowAddFolder(main, "The.Silent.Harbor.1999.avi", "Copper.Sky.avi", "Lights.On.Harbor.Road.avi", "notes.txt")
                ' Only the three .avi files are listed, and notes.txt is left out.
                Assert.Equal(3, add.dgFilelist.Rows.Count)
                ' Column 2 is the search name, with dots turned into spaces:
                ' The.Silent.Harbor.1999.avi gives The Silent Harbor 1999.
                Assert.Equal("The Silent Harbor 1999", RowOf(add, "The.Silent.Harbor.1999.avi").Cells(2).Value)
                add.btnSearch.PerformClick()
                ' After the search, column 3 holds the matched title and column 5 holds its IMDb
                ' ID.
                Assert.Equal({"The Silent Harbor (1999)", "tt0100001"}, {RowOf(add, "The.Silent.Harbor.1999.avi").Cells(3).Value, RowOf(add, "The.Silent.Harbor.1999.avi").Cells(5).Value})
                Dim missing = RowOf(add, "Lights.On.Harbor.Road.avi")
                Assert.Equal("Movie not found!", missing.Cells(3).Value)
                ' Get info stays disabled while a listed row has no match.
                Assert.False(add.btnGetInfo.Enabled)
                ' A click on column 4 of the unmatched row opens the manual search, filled with
                ' that row's cleaned name.
                Raise(add.dgFilelist, "OnCellClick", New DataGridViewCellEventArgs(4, missing.Index))
                Dim manual = Forms.AddFolderManualSearch
                Assert.Equal("Lights On Harbor Road", manual.tbSearch.Text)
                manual.tbSearch.Text = "harbor"
                manual.btnSearch.PerformClick()
                Assert.Equal({"The Silent Harbor (1999)", "Harbor Lights (2004)"}, manual.lbResults.Items.Cast(Of String).ToArray())
                manual.lbResults.SelectedIndex = 1
                manual.btnOK.PerformClick()
                ' OK writes the chosen result, index 1 here, into the row that was clicked.
                Assert.Equal({"Harbor Lights (2004)", "tt0100002"}, {missing.Cells(3).Value, missing.Cells(5).Value})
                Assert.True(add.btnGetInfo.Enabled)
                add.btnGetInfo.PerformClick()
                ' All three movies are added, including Copper Sky, which was matched by the
                ' folder search; the names are sorted before the check.
                Assert.Equal({"Copper Sky", "Harbor Lights", "The Silent Harbor"}, main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))).OrderBy(Function(n) n).ToArray())
                Assert.Equal({"Download completed!"}, Messages)
            End Sub)
        Assert.True(IO.File.Exists(DataPath & "/Cover/tt0100005.jpg"))
    End Sub

    ''' <summary>Opens Add Folder on a new folder holding the files, the library's movie folder.</summary>
    Private Shared Function ShowAddFolder(ByVal main As Main, ByVal ParamArray files As String()) As AddFolder
        Dim folder As String = Home & "/movies" & Guid.NewGuid().ToString("N")
        IO.Directory.CreateDirectory(folder)
        For Each file In files
            IO.File.WriteAllText(folder & "/" & file, "")
        Next
        ' The read stores the folder only when the library has no MovieFolders row yet, so a
        ' second call on the same library would keep the first folder.
        main.ReadFromSettingsDatabase("MovieFolders", folder)
        Forms.AddFolder.Show()
        Return Forms.AddFolder
    End Function

    Private Shared Function Conversions(ByVal main As Main) As String()
        ' The refill makes the result show what reached the database, not rows that were only
        ' edited in the grid.
        main.FilenameConversionTableAdapter.Fill(main.LibraryDataSet.FilenameConversion)
        ' Each row becomes before|after from columns 1 and 2, and a null column adds nothing, so a
        ' row with no before text reads |x.
        Return main.LibraryDataSet.FilenameConversion.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1) & "|" & r(2))).ToArray()
    End Function

    <Fact>
    Public Sub NewFilesAreTickedAndRemovedOnesStayExcluded()
        Dim main = ShowMain()
        Run(Sub()
                Dim add = ShowAddFolder(main, "a.avi", "b.avi", "c.avi")
                Assert.All(add.dgFilelist.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(CObj(True), r.Cells(0).FormattedValue))
                RowOf(add, "b.avi").Cells(0).Value = False
                Answers.Enqueue("Yes")
                ' Remove unchecked drops b.avi, the only unticked row.
                add.btnRemoveUnchecked.PerformExecute()
                Assert.Equal({"a.avi", "c.avi"}, add.dgFilelist.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(n) n).ToArray())
                ' A later removal keeps the files removed before, and they come back excluded.
                RowOf(add, "a.avi").Cells(0).Value = False
                Answers.Enqueue("Yes")
                ' Remove checked then drops c.avi and leaves a.avi, and b.avi, removed earlier,
                ' must stay excluded as well.
                add.btnRemoveChecked.PerformExecute()
                add.Close()
                Forms.AddFolder.Show()
                Dim excluded = Forms.AddFolder.dgFilelist.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells(3).Value) = "File excluded")
                Assert.Equal({"b.avi", "c.avi"}, excluded.Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(n) n).ToArray())
                Forms.AddFolder.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ConversionTypedIntoSettingsIsSavedOnceAndRefinesNames()
        Dim main = ShowMain()
        Run(Sub()
                Dim settings = Forms.Settings
                settings.Show()
                ' Index 2 is the page that holds the filename conversion grid and the media list.
                settings.lbSettingsMenu.SelectedIndex = 2
                settings.KryptonButton5.PerformClick()
                Dim grid = settings.dgFilename
                grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(0)
                grid.BeginEdit(True)
                grid.EditingControl.Text = "DVDRip"
                settings.btnAddMovie.PerformClick()
                ' Opened and saved again untouched, it adds no row.
                Forms.Settings.Show()
                Forms.Settings.lbSettingsMenu.SelectedIndex = 2
                Forms.Settings.btnAddMovie.PerformClick()
                ' DVDRip is stored once with an empty replacement, although Settings was saved
                ' twice.
                Assert.Equal({"DVDRip|"}, Conversions(main))
                Dim add = ShowAddFolder(main, "Copper.Sky.2016.DVDRip.avi")
                ' DVDRip is cut out of the name and the space before it stays, so
                ' Copper.Sky.2016.DVDRip.avi gives "Copper Sky 2016 ".
                Assert.Equal("Copper Sky 2016 ", add.dgFilelist.Rows(0).Cells(2).Value)
                add.btnSearch.PerformClick()
                Assert.Equal("Copper Sky (2016)", add.dgFilelist.Rows(0).Cells(3).Value)
                add.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ConversionRemovedInSettingsIsDeletedAndAnEmptyBeforeChangesNothing()
        Dim main = ShowMain()
        Run(Sub()
                main.LibraryDataSet.FilenameConversion.Rows.Add(Nothing, "Sky", "Lake")
                main.LibraryDataSet.FilenameConversion.Rows.Add(Nothing, DBNull.Value, "x")
                ' Both rows reach the database before Settings opens, so the grid loads them from
                ' there.
                main.FilenameConversionTableAdapter.Update(main.LibraryDataSet.FilenameConversion)
                Dim settings = Forms.Settings
                settings.Show()
                settings.lbSettingsMenu.SelectedIndex = 2
                settings.dgFilename.CurrentCell = settings.dgFilename.Rows(0).Cells(0)
                Answers.Enqueue("Yes")
                ' This deletes the selected first row, Sky to Lake, after a confirmation.
                settings.KryptonButton4.PerformClick()
                settings.btnAddMovie.PerformClick()
                ' Only the row with no before text survives the save.
                Assert.Equal({"|x"}, Conversions(main))
                Dim add = ShowAddFolder(main, "Copper.Sky.avi")
                ' Sky is no longer replaced, and the row with no before text leaves the name
                ' unchanged.
                Assert.Equal("Copper Sky", add.dgFilelist.Rows(0).Cells(2).Value)
                add.Close()
            End Sub)
    End Sub
End Class

<Collection("Ui")>
Public Class CoverAndUpdateTests
    <Fact>
    Public Sub UpdateMovieInformationRewritesTheCheckedFieldsFromImdb()
        Dim main = ShowMain()
        AddMovie("Wrong name", "1900", "None", "1", imdb:="tt0100003")
        AddMovie("No id", "1900", "None", "1", imdb:="")
        AddMovie("Not on IMDb", "1900", "None", "1", imdb:="tt0999999")
        Run(Sub()
                Dim update = Forms.UpdateMovies
                update.Show()
                Assert.All(update.dgListOfMovies.Rows.Cast(Of DataGridViewRow).Concat(update.dgFieldsToUpdate.Rows.Cast(Of DataGridViewRow)), Sub(r) Assert.Equal(CObj(True), r.Cells(0).FormattedValue))
                ' Field row 2 is Genre; with it unticked the genre stays None while the other
                ' fields change.
                update.dgFieldsToUpdate.Rows(2).Cells(0).Value = False
                Answers.Enqueue("Yes")
                ' The last movie's page is missing: the movies before it are saved, and the window is
                ' usable again.
                Assert.ThrowsAny(Of Net.WebException)(Sub() update.btnGetInfo.PerformClick())
                ' The buttons are enabled again and the progress panel is hidden even when the
                ' update stops on an error.
                Assert.True(update.btnCancel.Enabled And update.btnGetInfo.Enabled And Not update.PanelProgress.Visible)
                Dim rows = main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("IMDB ID")))
                Assert.Equal({"Midnight Express Line", "2011", "None", "8,1", "Rhea Calloway", "104", "\Cover\tt0100003.jpg"},
                             {rows("tt0100003")("Name"), rows("tt0100003")("Release Year"), rows("tt0100003")("Genre"), rows("tt0100003")("Rating"), rows("tt0100003")("Director"), CStr(rows("tt0100003")("Duration")), rows("tt0100003")("Cover")})
                ' The movie with no IMDb ID keeps its name.
                Assert.Equal("No id", rows("")("Name"))
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateAndSaveNewValuesChangeOnlyTheTickedMovieAndField()
        Dim main = ShowMain()
        AddMovie("Wrong name", "1900", "None", "1", imdb:="tt0100003")
        AddMovie("Other", "1900", "None", "1", imdb:="tt0100004")
        Run(Sub()
                Dim update = Forms.UpdateMovies
                update.Show()
                ' These two header buttons untick every movie and every field, so the next lines
                ' tick just one of each.
                update.ButtonSpecHeaderGroup2.PerformClick(update)
                update.ButtonSpecHeaderGroup4.PerformClick(update)
                update.dgListOfMovies.Rows(0).Cells(0).Value = True
                ' Field row 4 is Rating.
                update.dgFieldsToUpdate.Rows(4).Cells(0).Value = True
                Answers.Enqueue("Yes")
                update.btnGetInfo.PerformClick()
                ' Get info has already written the rating 8,1; Save then writes only the now
                ' ticked Genre, using the value typed into column 2.
                update.dgFieldsToUpdate.Rows(4).Cells(0).Value = False
                update.dgFieldsToUpdate.Rows(2).Cells(0).Value = True
                update.dgFieldsToUpdate.Rows(2).Cells(2).Value = "Noir"
                Answers.Enqueue("Yes")
                update.btnSave.PerformClick()
                Dim movies = main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("Name"), r("Genre"), r("Rating"), r("Cover"))).ToArray()
                ' Cover stays empty because its field was never ticked, and Other is unchanged.
                Assert.Equal({"Wrong name|Noir|8,1|", "Other|None|1|"}, movies)
            End Sub)
    End Sub

    <Fact>
    Public Sub CoverFromImdbBecomesTheCoverOfAddAndEdit()
        Dim main = ShowMain()
        AddMovie("Copper Sky", "2016", "Sci-Fi", "6", imdb:="tt0100005")
        Run(Sub()
                Dim add = Forms.AddMovie
                add.Show()
                add.tbIMDB.Text = "tt0100004"
                add.btnFromIMDB.PerformExecute()
                Dim chooser = Forms.ImdbManualCover
                ' Three covers are offered, and the progress panel is already hidden when the
                ' chooser shows.
                Assert.Equal(3, chooser.FlowCovers.Controls.Count)
                Assert.False(add.PanelProgress.Visible)
                Raise(chooser.FlowCovers.Controls(2), "OnClick", EventArgs.Empty)
                ' A clicked cover is stored under the movie's IMDb ID and clears NoCover.
                Assert.Equal({"\Cover\tt0100004.jpg", "False"}, {add.CoverPath, CStr(add.NoCover)})
                Assert.False(chooser.Visible)
                add.Close()
                ' Edit works on the movie at SelectedRow, and index 0 is Copper Sky with
                ' tt0100005.
                main.SelectedRow = 0
                Dim edit = Forms.EditMovie
                edit.Show()
                edit.btnFromIMDB.PerformExecute()
                Raise(Forms.ImdbManualCover.FlowCovers.Controls(0), "OnClick", EventArgs.Empty)
                ' The chosen cover is named by the edited movie's own ID, and Save writes that
                ' path to the row.
                Assert.Equal("\Cover\tt0100005.jpg", edit.CoverPath)
                edit.btnAddMovie.PerformClick()
                Assert.Equal("\Cover\tt0100005.jpg", main.LibraryDataSet.Movies.Rows(0)("Cover"))
            End Sub)
        Assert.True(IO.File.Exists(DataPath & "/Cover/tt0100004.jpg"))
    End Sub

    <Fact>
    Public Sub PlayWithAMissingFileGivesItsMessage()
        Dim main = ShowMain()
        AddMovie("Alpha", "1990", "Drama", "5", filepath:=Home & "/no such film.avi")
        Run(Sub()
                main.ShowDetailedValues(main.LibraryDataSet.Movies.Rows(0)(0))
                main.btnPlayMovie.PerformClick()
                Assert.Equal({"Cannot open file"}, Messages)
                ' A failed play leaves TimesPlayed unset.
                Assert.True(IsDBNull(main.LibraryDataSet.Movies.Rows(0)("TimesPlayed")))
            End Sub)
    End Sub
End Class
