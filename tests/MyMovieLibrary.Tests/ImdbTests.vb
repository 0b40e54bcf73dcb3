''' <summary>The jobs that look movies up on IMDb, through the web stand-in.</summary>
<Collection("Ui")>
Public Class ImdbTests
    <Fact>
    Public Sub AddMovieListsSeveralMatchesThenGetsInfoAndCoverAndSaves()
        Dim main = ShowMain()
        Run(Sub()
                Dim add = Forms.AddMovie
                add.Show()
                add.tbAddMovie.Text = "harbor"
                add.btnSearch.PerformClick()
                Assert.Equal({"The Silent Harbor (1999)", "Harbor Lights (2004)"}, add.lbResults.Items.Cast(Of String).ToArray())
                add.lbResults.SelectedIndex = 0
                add.btnGetInfo.PerformClick()
                Assert.Equal({"The Silent Harbor", "1999", "Drama, Mystery", "7.5", "Ada Lindqvist", "tt0100001", "118"},
                             {add.tbName.Text, add.tbYear.Text, add.tbGenre.Text, add.tbRating.Text, add.tbDirector.Text, add.tbIMDB.Text, add.tbDuration.Text})
                Assert.Equal("Oren Vale, Mira Castell, Tobias Fenn", add.tbActors.Text)
                Assert.StartsWith("A lighthouse keeper", add.tbPlot.Text)
                Assert.True(IO.File.Exists(DataPath & "/Cover/tt0100001.jpg"))
                add.btnAddCloseMovie.PerformClick()
                Dim row = main.LibraryDataSet.Movies.Rows(0)
                Assert.Equal({"The Silent Harbor", "7,5", "\Cover\tt0100001.jpg"}, {row("Name"), row("Rating"), row("Cover")})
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
                Assert.Equal(0, add.lbResults.Items.Count)
                Assert.Equal({"Copper Sky", "2016", "Sana Mireles"}, {add.tbName.Text, add.tbYear.Text, add.tbDirector.Text})
                add.tbAddMovie.Text = ""
                add.btnSearch.PerformClick()
                Assert.Equal({"Add movie field cannot be blank"}, Messages)
                add.Close()
            End Sub)
    End Sub
End Class

<Collection("Ui")>
Public Class AddFolderTests
    Private Shared Function RowOf(ByVal add As AddFolder, ByVal file As String) As DataGridViewRow
        Return add.dgFilelist.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = file)
    End Function

    <Fact>
    Public Sub FolderIsSearchedOnImdbFixedByManualSearchAndAdded()
        Dim main = ShowMain()
        Dim folder As String = Home & "/movies" & Guid.NewGuid().ToString("N")
        IO.Directory.CreateDirectory(folder)
        For Each file In {"The.Silent.Harbor.1999.avi", "Copper.Sky.avi", "Lights.On.Harbor.Road.avi", "notes.txt"}
            IO.File.WriteAllText(folder & "/" & file, "")
        Next
        Run(Sub()
                main.ReadFromSettingsDatabase("MovieFolders", folder)
                Dim add = Forms.AddFolder
                add.Show()
                Assert.Equal(3, add.dgFilelist.Rows.Count)
                Assert.Equal("The Silent Harbor 1999", RowOf(add, "The.Silent.Harbor.1999.avi").Cells(2).Value)
                add.btnSearch.PerformClick()
                Assert.Equal({"The Silent Harbor (1999)", "tt0100001"}, {RowOf(add, "The.Silent.Harbor.1999.avi").Cells(3).Value, RowOf(add, "The.Silent.Harbor.1999.avi").Cells(5).Value})
                Dim missing = RowOf(add, "Lights.On.Harbor.Road.avi")
                Assert.Equal("Movie not found!", missing.Cells(3).Value)
                Assert.False(add.btnGetInfo.Enabled)
                Raise(add.dgFilelist, "OnCellClick", New DataGridViewCellEventArgs(4, missing.Index))
                Dim manual = Forms.AddFolderManualSearch
                Assert.Equal("Lights On Harbor Road", manual.tbSearch.Text)
                manual.tbSearch.Text = "harbor"
                manual.btnSearch.PerformClick()
                Assert.Equal({"The Silent Harbor (1999)", "Harbor Lights (2004)"}, manual.lbResults.Items.Cast(Of String).ToArray())
                manual.lbResults.SelectedIndex = 1
                manual.btnOK.PerformClick()
                Assert.Equal({"Harbor Lights (2004)", "tt0100002"}, {missing.Cells(3).Value, missing.Cells(5).Value})
                Assert.True(add.btnGetInfo.Enabled)
                add.btnGetInfo.PerformClick()
                Assert.Equal({"Copper Sky", "Harbor Lights", "The Silent Harbor"}, main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))).OrderBy(Function(n) n).ToArray())
                Assert.Equal({"Download completed!"}, Messages)
            End Sub)
        Assert.True(IO.File.Exists(DataPath & "/Cover/tt0100005.jpg"))
    End Sub

    <Fact>
    Public Sub FilenameConversionSavedInSettingsRefinesNames()
        Dim main = ShowMain()
        Dim folder As String = Home & "/movies" & Guid.NewGuid().ToString("N")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(folder & "/Copper.Sky.DVDRip.avi", "")
        Run(Sub()
                Dim settings = Forms.Settings
                settings.Show()
                ' Added to the table behind the grid, as a row typed into the grid is.
                settings.LibraryDataSet.FilenameConversion.Rows.Add(Nothing, "DVDRip", "")
                settings.btnAddMovie.PerformClick()
                main.ReadFromSettingsDatabase("MovieFolders", folder)
                Forms.AddFolder.Show()
                Assert.Equal("Copper Sky ", Forms.AddFolder.dgFilelist.Rows(0).Cells(2).Value)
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
        Run(Sub()
                Dim update = Forms.UpdateMovies
                update.Show()
                update.dgFieldsToUpdate.Rows(2).Cells(0).Value = False
                Answers.Enqueue("Yes")
                update.btnGetInfo.PerformClick()
                Dim rows = main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("IMDB ID")))
                Assert.Equal({"Midnight Express Line", "2011", "None", "8,1", "Rhea Calloway", "104", "\Cover\tt0100003.jpg"},
                             {rows("tt0100003")("Name"), rows("tt0100003")("Release Year"), rows("tt0100003")("Genre"), rows("tt0100003")("Rating"), rows("tt0100003")("Director"), CStr(rows("tt0100003")("Duration")), rows("tt0100003")("Cover")})
                Assert.Equal("No id", rows("")("Name"))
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
                Assert.Equal(3, chooser.FlowCovers.Controls.Count)
                Assert.False(add.PanelProgress.Visible)
                Raise(chooser.FlowCovers.Controls(2), "OnClick", EventArgs.Empty)
                Assert.Equal({"\Cover\tt0100004.jpg", "False"}, {add.CoverPath, CStr(add.NoCover)})
                Assert.False(chooser.Visible)
                add.Close()
                main.SelectedRow = 0
                Dim edit = Forms.EditMovie
                edit.Show()
                edit.btnFromIMDB.PerformExecute()
                Raise(Forms.ImdbManualCover.FlowCovers.Controls(0), "OnClick", EventArgs.Empty)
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
                Assert.True(IsDBNull(main.LibraryDataSet.Movies.Rows(0)("TimesPlayed")))
            End Sub)
    End Sub
End Class
