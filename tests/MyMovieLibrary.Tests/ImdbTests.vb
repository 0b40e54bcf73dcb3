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
