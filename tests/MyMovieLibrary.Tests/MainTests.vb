''' <summary>The start and the main window's jobs, through the program's own forms.</summary>
<Collection("Ui")>
Public Class MainTests
    ''' <summary>Full, half or empty, read from the colour of a star's left and right halves.</summary>
    Private Shared Function Star(ByVal box As PictureBox) As String
        Dim bmp = CType(box.Image, Bitmap)
        ' A red value above 220 marks a lit half; the left half is sampled at x=2 and the right at
        ' x=13, both at y=8.
        Dim left As Boolean = bmp.GetPixel(2, 8).R > 220, right As Boolean = bmp.GetPixel(13, 8).R > 220
        ' Both halves lit gives full and only the left lit gives half; anything else, including
        ' only the right lit, gives empty.
        Return If(left And right, "full", If(left, "half", "empty"))
    End Function

    <Fact>
    Public Sub FirstRunCreatesTheLibraryAndLaterRunsRestoreTheLayout()
        NewLibrary()
        ' Deleting the data folder makes the next start a first run.
        Run(Sub() IO.Directory.Delete(DataPath, True))
        Run(Sub() Forms.Startup.Show())
        ' The wait needs both conditions: Main visible and Startup closed.
        WaitFor(Function() Forms.Main.Visible And Application.OpenForms.OfType(Of Startup).Count = 0)
        Assert.True(IO.File.Exists(DataPath & "/Library.mdb"))
        Assert.True(IO.Directory.Exists(DataPath & "/Cover"))
        AddMovie("Alpha", "1990", "Drama", "5")
        AddMovie("Beta", "2000", "Drama", "6")
        Run(Sub()
                Dim main = Forms.Main
                main.Size = New Size(900, 640)
                ' The sort, the hidden column and the width change here, so the next start can
                ' show they were kept across Close.
                main.dgMovieList.Sort(main.dgMovieList.Columns(1), ComponentModel.ListSortDirection.Descending)
                main.dgMovieList.Columns(3).Visible = False
                main.dgMovieList.Columns(1).Width = 150
                main.Close()
            End Sub)
        Run(Sub() Forms.Startup.Show())
        WaitFor(Function() Forms.Main.Visible And Application.OpenForms.OfType(Of Startup).Count = 0)
        Run(Sub()
                Dim main = Forms.Main
                Assert.Equal(New Size(900, 640), main.Size)
                Assert.Equal(1, main.dgMovieList.SortedColumn.Index)
                Assert.Equal(SortOrder.Descending, main.dgMovieList.SortOrder)
                ' Sorting by name in descending order puts Beta before Alpha.
                Assert.Equal("Beta", main.dgMovieList.Rows(0).Cells(1).Value)
                Assert.False(main.dgMovieList.Columns(3).Visible)
                Assert.Equal(150, main.dgMovieList.Columns(1).Width)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingWithAutomaticBackupWritesABackupIntoBackupDir()
        Dim main = ShowMain()
        Dim folder As String = Home & "/autobackup"
        IO.Directory.CreateDirectory(folder)
        Run(Sub()
                ' On a new library these reads store AutoBackup=1 and the folder as defaults.
                main.ReadFromSettingsDatabase("AutoBackup", "1")
                main.ReadFromSettingsDatabase("BackupDir", folder)
                main.Close()
            End Sub)
        ' Closing writes exactly one archive whose name matches MyMovieLibraryBackup_*.mmlb.
        Assert.Single(IO.Directory.GetFiles(folder, "MyMovieLibraryBackup_*.mmlb"))
    End Sub

    <Fact>
    Public Sub DetailsShowTitleYearStarsAndFields()
        Dim main = ShowMain()
        AddMovie("Heat", "1995", "Crime, Drama", "7,5")
        Run(Sub()
                ' ShowDetailedValues takes the movie's ID from column 0.
                main.ShowDetailedValues(main.LibraryDataSet.Movies.Rows(0)(0))
                ' Name and year are joined as "Heat (1995)", and the rating gets "/10" added.
                Assert.Equal({"Heat (1995)", "7,5/10", "Crime, Drama", "Ann Actor", "Dan Director", "DVD"},
                             {main.lbName.Text, main.lbRating.Text, main.lbGenre.Text, main.lbActor.Text, main.lbDirector.Text, main.lbMedia.Text})
                Dim stars = {main.pbR1, main.pbR2, main.pbR3, main.pbR4, main.pbR5, main.pbR6, main.pbR7, main.pbR8, main.pbR9, main.pbR10}.Select(AddressOf Star).ToArray()
                ' A rating of 7,5 gives seven full stars, one half star for the ,5 and two empty
                ' stars.
                Assert.Equal({"full", "full", "full", "full", "full", "full", "full", "half", "empty", "empty"}, stars)
                Assert.True(main.btnIMDB.Enabled)
                Assert.False(main.btnPlayMovie.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditMovieSavesTheChangedFields()
        Dim main = ShowMain()
        ' The same blank image is saved as the current cover and as the file to browse for.
        Dim image As New Bitmap(20, 30)
        image.Save(DataPath & "/Cover/own.png")
        image.Save(Home & "/new.png")
        AddMovie("Heat", "1995", "Crime", "8", cover:="\Cover\own.png")
        Run(Sub()
                main.SelectedRow = 0
                Dim edit = Forms.EditMovie
                edit.Show()
                Assert.Equal("Heat", edit.tbName.Text)
                edit.tbName.Text = "Heat 2"
                edit.tbRating.Text = "6.5"
                ' A duration that is not a number is saved as 0.
                edit.tbDuration.Text = "two hours"
                ' A new cover browsed for is copied beside the old one, under a free name.
                edit.OpenFileDialog1.FileName = Home & "/new.png"
                Answers.Enqueue("Open")
                edit.btnBrowse.PerformExecute()
                edit.btnAddMovie.PerformClick()
                main.MoviesTableAdapter.Fill(main.LibraryDataSet.Movies)
                Dim row = main.LibraryDataSet.Movies.Rows(0)
                ' 6.5 is stored with a comma, and because own.png is taken the copy becomes
                ' ownB.png.
                Assert.Equal({"Heat 2", "6,5", "\Cover\ownB.png", "0"}, {row("Name"), row("Rating"), row("Cover"), CStr(row("Duration"))})
            End Sub)
        Assert.True(IO.File.Exists(DataPath & "/Cover/ownB.png"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheMovieFromTheLibrary()
        Dim main = ShowMain()
        AddMovie("Alpha", "1990", "Drama", "5")
        AddMovie("Beta", "2000", "Drama", "6")
        Run(Sub()
                main.SelectedRow = 0
                main.ShowDetailedValues(main.dgMovieList.Rows(0).Cells(0).Value)
                Answers.Enqueue("Yes")
                main.btnDelete.PerformClick()
                ' The refill shows that the delete reached the database.
                main.MoviesTableAdapter.Fill(main.LibraryDataSet.Movies)
                Assert.Equal({"Beta"}, main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub SearchPanelFiltersByNameAndByYearRange()
        Dim main = ShowMain()
        AddMovie("Alpha", "1990", "Drama", "5")
        AddMovie("Beta", "2000", "Comedy", "6")
        AddMovie("Alphaville", "2010", "Drama", "7")
        ' A movie with no year is hidden whenever a year bound is set.
        AddMovie("Undated", Nothing, "Drama", "7")
        Run(Sub()
                Dim visible = Function() main.dgMovieList.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(n) n).ToArray()
                main.btnSearch.PerformClick()
                Assert.True(main.GroupSearch.Visible)
                ' Each genre is offered once, in sorted order, although Drama belongs to three
                ' movies.
                Assert.Equal({"Comedy", "Drama"}, main.cbSearchGenre1.Items.Cast(Of String).ToArray())
                ' The name filter ignores case, so alpha matches both Alpha and Alphaville.
                main.tbSearchName.Text = "alpha"
                Assert.Equal({"Alpha", "Alphaville"}, visible())
                main.tbSearchName.Text = ""
                main.cbSearchYearFrom.Text = "1995"
                main.cbSearchYearTo.Text = "2005"
                Assert.Equal({"Beta"}, visible())
                main.cbSearchYearTo.Text = ""
                ' With only From set, 1995 and later pass, and Undated stays hidden.
                Assert.Equal({"Alphaville", "Beta"}, visible())
                ' A search that matches nothing lists no movie, and the arrow keys find none;
                ' Clear all brings them all back.
                main.tbSearchName.Text = "zzz"
                Assert.Empty(visible())
                Assert.False(main.btnDelete.Enabled)
                ' With no visible row, the Down key must change nothing rather than fail.
                Raise(main.dgMovieList, "OnKeyDown", New KeyEventArgs(Keys.Down))
                ' This header button clears every filter, then the first row is selected and its
                ' details are shown.
                main.ButtonSpecHeaderGroup2.PerformClick(main)
                Assert.Equal({"Alpha", "Alphaville", "Beta", "Undated"}, visible())
                Assert.True(main.dgMovieList.Rows(0).Selected)
                Assert.Equal("Alpha (1990)", main.lbName.Text)
                ' Once the only listed movie is deleted, a key in the list leaves the others hidden.
                main.tbSearchName.Text = "beta"
                Answers.Enqueue("Yes")
                main.btnDelete.PerformClick()
                ' With no visible row left, a key press does not bring the hidden movies back.
                Raise(main.dgMovieList, "OnKeyDown", New KeyEventArgs(Keys.A))
                Assert.Empty(visible())
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSaveStoresTheSettings()
        Dim main = ShowMain()
        Run(Sub()
                Dim settings = Forms.Settings
                settings.Show()
                settings.cbAutoBackup.Checked = True
                settings.tbBackupFolder.Text = "/tmp/backups"
                settings.btnSkin2.PerformClick()
                ' Removing media ahead of the default keeps the same default.
                settings.lbSettingsMenu.SelectedIndex = 2
                settings.lbMedia.SelectedIndex = 0
                Answers.Enqueue("Yes")
                settings.KryptonButton8.PerformClick()
                settings.btnAddMovie.PerformClick()
                ' After the first medium is removed the list is BlueRay;Harddisk, and btnSkin2
                ' stores Skin as 1.
                Assert.Equal({"1", "/tmp/backups", "1", "BlueRay;Harddisk"}, {main.ReadFromSettingsDatabase("AutoBackup", "0"), main.ReadFromSettingsDatabase("BackupDir", ""), main.ReadFromSettingsDatabase("Skin", "0"), main.ReadFromSettingsDatabase("Media", "")})
                Forms.Settings.Show()
                Assert.Equal("Harddisk", Forms.Settings.lbMedia.SelectedItem)
                Forms.Settings.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub BackupThenRestoreGivesBackTheLibrary()
        Dim main = ShowMain()
        Dim folder As String = Home & "/backups" & Guid.NewGuid().ToString("N")
        IO.Directory.CreateDirectory(folder)
        ' Restore must put back the cover file's content, so that file has to be in the archive.
        IO.File.WriteAllText(DataPath & "/Cover/a.jpg", "cover")
        AddMovie("Kept", "1990", "Drama", "5", cover:="\Cover\a.jpg")
        Run(Sub()
                main.ReadFromSettingsDatabase("BackupDir", folder)
                Forms.Backup.Show()
                Forms.Backup.tbDescription.Text = "Before the change"
                Forms.Backup.btnBackup.PerformClick()
            End Sub)
        ' Single fails if the backup wrote no archive or more than one.
        Dim archive As String = IO.Directory.GetFiles(folder, "*.mmlb").Single()
        AddMovie("Later", "2000", "Drama", "5")
        ' The movie added and the cover deleted after the backup give the restore something to
        ' undo.
        IO.File.Delete(DataPath & "/Cover/a.jpg")
        Run(Sub()
                Dim restore = Forms.Restore
                restore.Show()
                Assert.Equal({IO.Path.GetFileName(archive)}, restore.lbBackups.Items.Cast(Of String).ToArray())
                Assert.Contains("Description: Before the change", restore.tbInfo.Text)
                Answers.Enqueue("Yes")
                restore.btnRestore.PerformClick()
                ' Restore replaces the whole library, so Later is gone.
                Assert.Equal({"Kept"}, main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))).ToArray())
            End Sub)
        Assert.Equal("cover", IO.File.ReadAllText(DataPath & "/Cover/a.jpg"))
    End Sub

    <Fact>
    Public Sub ExportThenImportAddsTheMovies()
        Dim main = ShowMain()
        AddMovie("Alpha", "1990", "Drama", "5")
        AddMovie("Beta", "2000", "Comedy", "6")
        Dim file As String = Home & "/movies.xml"
        Run(Sub()
                Forms.Export.Show()
                Forms.Export.tbFile.Text = file
                Forms.Export.btnExport.PerformClick()
                Forms.Import.Show()
                Forms.Import.tbFile.Text = file
                Forms.Import.btnImport.PerformClick()
                ' Import adds rows and merges nothing, so each movie now appears twice.
                Assert.Equal({"Alpha", "Alpha", "Beta", "Beta"}, main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))).OrderBy(Function(n) n).ToArray())
                ' The imported copies get new IDs, four different IDs in all.
                Assert.Equal(4, main.LibraryDataSet.Movies.Rows.Cast(Of DataRow).Select(Function(r) r("ID")).Distinct().Count())
                ' A file of another kind gives a message, not a crash.
                IO.File.WriteAllText(Home & "/other.txt", "not movies")
                Forms.Import.Show()
                Forms.Import.tbFile.Text = Home & "/other.txt"
                Forms.Import.btnImport.PerformClick()
                Assert.Contains("Cannot import file", Messages)
                ' The failed import adds no row.
                Assert.Equal(4, main.LibraryDataSet.Movies.Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteUnusedCoverImagesRemovesOnlyUnreferencedFiles()
        Dim main = ShowMain()
        IO.File.WriteAllText(DataPath & "/Cover/used.jpg", "x")
        IO.File.WriteAllText(DataPath & "/Cover/unused.jpg", "x")
        AddMovie("Alpha", "1990", "Drama", "5", cover:="\Cover\used.jpg")
        Run(Sub()
                Answers.Enqueue("Yes")
                ' A cover counts as used when a movie's Cover path names it, so only unused.jpg is
                ' deleted.
                main.DeleteUnusedCoverImagesToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Equal({"used.jpg"}, IO.Directory.GetFiles(DataPath & "/Cover").Select(AddressOf IO.Path.GetFileName).ToArray())
    End Sub

    <Fact>
    Public Sub AltLetterClicksItsButton()
        Dim main = ShowMain()
        Run(Sub()
                ' Alt+B opens the Backup form, and the button's text stays unchanged.
                Raise(main, "OnKeyDown", New KeyEventArgs(Keys.Alt Or Keys.B))
                Assert.True(Forms.Backup.Visible)
                Assert.Equal("Backup", main.btnBackup.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShowHideColumnsMenuHidesAColumn()
        Dim main = ShowMain()
        Run(Sub()
                main.ContextShowHide.Show(main.dgMovieList, New Point(0, 0))
                ' Menu items are matched to columns by header text, and the item for a visible
                ' column is ticked.
                Dim item = main.ContextShowHide.Items.Cast(Of ToolStripMenuItem).First(Function(i) i.Text = main.dgMovieList.Columns(3).HeaderText)
                Assert.True(item.Checked)
                item.PerformClick()
                main.ContextShowHide.Close()
                Assert.False(main.dgMovieList.Columns(3).Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheDetailsHeaderCollapsesIt()
        Dim main = ShowMain()
        Run(Sub()
                Dim height As Integer = main.GroupListOfMovies.Height
                Raise(main.KryptonHeaderGroup2, "OnDoubleClick", EventArgs.Empty)
                Assert.True(main.KryptonHeaderGroup2.Collapsed)
                ' Collapsing the details header gives its space to the movie list, and a second
                ' double-click expands it again.
                Assert.Equal(height + 222, main.GroupListOfMovies.Height)
                Raise(main.KryptonHeaderGroup2, "OnDoubleClick", EventArgs.Empty)
                Assert.False(main.KryptonHeaderGroup2.Collapsed)
            End Sub)
    End Sub
End Class
