''' <summary>The library database, read and written through the program's own forms and adapters.</summary>
<Collection("Ui")>
Public Class DatabaseTests
    <Fact>
    Public Sub MissingSettingIsStoredWithItsDefaultAndWritesSurviveARefill()
        Dim main = ShowMain()
        Run(Sub()
                ' A name with no row yet returns the default it was given and stores it, so the
                ' write that follows has a row to change.
                Assert.Equal("DVD;Disc", main.ReadFromSettingsDatabase("Media", "DVD;Disc"))
                main.WriteToSettingsDatabase("Media", "Tape")
                ' The refill reads from the database, so the next check shows that the write
                ' reached the file and not only the in-memory table.
                main.SettingsTableAdapter.Fill(main.LibraryDataSet.Settings)
                Assert.Equal("Tape", main.ReadFromSettingsDatabase("Media", "DVD;Disc"))
                ' A name that was never read has no row, so writing it stores nothing.
                main.WriteToSettingsDatabase("Unknown", "x")
                Assert.Equal("fallback", main.ReadFromSettingsDatabase("Unknown", "fallback"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddedMovieComesBackWithADatabaseIdAndItsFieldsInTheirColumns()
        Dim main = ShowMain()
        AddMovie("Heat", "1995", "Crime, Drama", "8,3")
        Run(Sub()
                Dim row = main.LibraryDataSet.Movies.Rows(0)
                ' The ID column is filled by the database, so a positive value shows the row was
                ' saved and read back.
                Assert.True(row(0) > 0)
                Assert.Equal({"Heat", "1995", "Crime, Drama", "A plot.", "8,3", "Ann Actor", "Dan Director", "tt0000001"},
                             Enumerable.Range(1, 8).Select(Function(i) CStr(row(i))).ToArray())
                Assert.Equal("DVD", row(11))
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdaterReadsTheSettingsTheProgramWrote()
        Dim main = ShowMain()
        Run(Sub()
                ' This read creates the BackupDir row, because a write to a name with no row
                ' stores nothing.
                main.ReadFromSettingsDatabase("BackupDir", "")
                main.WriteToSettingsDatabase("BackupDir", "/backups")
            End Sub)
        ' Setting is read after Run returns, from the stored database rather than from the form.
        Assert.Equal("/backups", Setting("BackupDir"))
        Assert.Equal("1250", Setting("DBversion"))
    End Sub
End Class
