Imports Ionic.Zip

''' <summary>
''' The update check and the update path: releases are Update&lt;N&gt;.zip files in the web
''' stand-in's releases folder, made here from the current build and a DatabaseQuery file.
''' </summary>
<Collection("Ui")>
Public Class UpdateTests
    ''' <summary>
    ''' Its first statement sets DBversion to 1251, the value the updater tests read back from
    ''' Settings once an update has run.
    ''' </summary>
    Private Const Query As String = "UPDATE Settings SET SettingsValue = '1251' WHERE SettingsVariable = 'DBversion'#CREATE TABLE Actors (ID INTEGER PRIMARY KEY, Name TEXT)"

    Private Shared Sub Release(ByVal build As Integer, Optional ByVal broken As Boolean = False)
        For Each old In IO.Directory.GetFiles(Releases)
            IO.File.Delete(old)
        Next
        If broken Then
            IO.File.WriteAllText(Releases & "/Update" & build & ".zip", "not a zip")
            Exit Sub
        End If
        Using zip As New ZipFile()
            zip.AddFile("My Movie Library.exe", "")
            zip.AddEntry("DatabaseQuery1251.txt", Query)
            zip.Save(Releases & "/Update" & build & ".zip")
        End Using
    End Sub

    ''' <summary>
    ''' pgrep -f matches the full command line and exits 0 only when some process matches, so this
    ''' is true once the updater has started the program again.
    ''' </summary>
    Private Shared Function ProgramRestarted() As Boolean
        Dim pgrep = Process.Start("pgrep", "-f ""net48/My Movie Library.exe""")
        pgrep.WaitForExit()
        Return pgrep.ExitCode = 0
    End Function

    Private Shared Sub StopRestartedPrograms()
        Process.Start("pkill", "-f ""net48/My Movie Library.exe""").WaitForExit()
    End Sub

    <Fact>
    Public Sub CheckForUpdateOffersOnlyANewerBuild()
        ' NewLibrary left DBversion at 1250, so a 1250 release counts as current and only 1251 is
        ' offered as newer.
        ShowMain()
        Run(Sub()
                Dim settings = Forms.Settings
                settings.Show()
                settings.lbSettingsMenu.SelectedIndex = 3
                Release(1250)
                settings.btnCheck.PerformClick()
                Assert.EndsWith("You already have the latest version.", settings.lbUpdate.Text)
                Assert.False(settings.btnUpdateNow.Enabled)
                Release(1251)
                settings.btnCheck.PerformClick()
                Assert.EndsWith("Update available. Press 'Update now' to install the update.", settings.lbUpdate.Text)
                Assert.True(settings.btnUpdateNow.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub StartupOffersANewerBuild()
        ' NewLibrary sets AutoUpdate to 0, so it is set to 1 here to make startup check for the
        ' 1251 release; the queued "No" declines it so startup goes on to Main.
        NewLibrary()
        Release(1251)
        Run(Sub()
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "1")
                Answers.Enqueue("No")
                Forms.Startup.Show()
            End Sub)
        ' Startup must have closed as well, so the assertion on Messages runs after the whole
        ' startup path.
        WaitFor(Function() Forms.Main.Visible And Application.OpenForms.OfType(Of Startup).Count = 0)
        Assert.Equal({"Update?"}, Messages)
    End Sub

    <Fact>
    Public Sub UpdaterBacksUpAndUpdatesTheDatabaseThenRestartsTheProgram()
        Dim main = ShowMain()
        Dim backups As String = Home & "/updatebackups"
        IO.Directory.CreateDirectory(backups)
        ' Points the backup folder at a known directory so the backup zip can be found below.
        Run(Sub() main.ReadFromSettingsDatabase("BackupDir", backups))
        Release(1250)
        Dim updater As My_Movie_Library_Updater.UpdateForm = Nothing
        ' The worker's status lines reach the form through its own thread.
        Control.CheckForIllegalCrossThreadCalls = True
        Run(Sub()
                updater = New My_Movie_Library_Updater.UpdateForm()
                updater.Show()
            End Sub)
        WaitFor(Function() updater.IsDisposed, 60)
        ' Reset at once so later tests on the shared UI thread run without the cross-thread check.
        Control.CheckForIllegalCrossThreadCalls = False
        WaitFor(Function() ProgramRestarted(), 30)
        StopRestartedPrograms()
        Assert.Empty(Messages)
        Assert.Equal("1251", Setting("DBversion"))
        ' Single fails unless exactly one pre-update backup was written.
        Using zip = ZipFile.Read(IO.Directory.GetFiles(backups, "MyMovieLibraryBackup_BeforeUpdate_*.mmlb").Single())
            Assert.True(zip.ContainsEntry("Library.mdb") And zip.ContainsEntry("backup.nfo"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdaterReportsABrokenReleaseAsFailed()
        ShowMain()
        ' The unreadable zip makes the update fail; "No" answers the failure box, and DBversion
        ' must stay at 1250.
        Release(1250, broken:=True)
        Dim updater As My_Movie_Library_Updater.UpdateForm = Nothing
        Run(Sub()
                Answers.Enqueue("No")
                updater = New My_Movie_Library_Updater.UpdateForm()
                updater.Show()
            End Sub)
        WaitFor(Function() updater.IsDisposed, 60)
        Assert.Equal({"Update failed!"}, Messages)
        Assert.Equal("1250", Setting("DBversion"))
    End Sub

    <Fact>
    Public Sub OldDatabaseAtStartupRunsTheUpdaterEndToEnd()
        NewLibrary()
        Release(1250)
        ' DBversion is lowered in both the registry and the Settings table, and Main is closed, so
        ' Startup finds an old database; its "Update required" box gets the first button, as
        ' nothing is queued.
        Run(Sub()
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", "1249")
                Forms.Main.WriteToSettingsDatabase("DBversion", "1249")
                Forms.Main.Close()
                Forms.Startup.Show()
            End Sub)
        ' The 1250 release's query takes the database to 1251, which proves the updater ran its
        ' query.
        WaitFor(Function() Setting("DBversion") = "1251", 90)
        Assert.Equal({"Update required"}, Messages)
        ' The updater then starts the program again.
        WaitFor(Function() ProgramRestarted(), 30)
        StopRestartedPrograms()
    End Sub
End Class
