' Splash form that shows the version, makes sure a per-user library database exists, and decides
' whether to run a database update or check for a newer build. On load it copies an empty template
' database on first run, or compares the stored database version with the application version. A
' timer tick hides the form and starts a background worker that either runs the database update
' or, when the AutoUpdate registry value is 1, fetches the latest build number and offers to
' update. RunUpdate launches an updater executable and exits. When the worker finishes, the form
' closes and relaunches the application if Restart was set.
Imports Microsoft.VisualBasic.CallType
Imports System.IO

Public Class Startup
    Public RunUpdateNow As Boolean = False
    Public Restart As Boolean = False

    Public Version As String


    Private Sub Startup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Version = My.Application.Info.Version.ToString
        ' Needs a version string of at least 8 characters: "1.0.1234.5" gives "1.0.1234".
        KryptonLabel1.Text = "Version: " + Version.Substring(0, 8)
        Me.Show()
        ' Lets the splash paint before the file and registry work blocks the UI thread.
        Application.DoEvents()
        Dim location As String
        Dim ready As Boolean
        location = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\MyMovieLibrary"

        ready = False
        If Not My.Computer.FileSystem.FileExists(location + "\Library.mdb") Then
            ' First run: the new copy needs no update check, so Main is shown right away and the
            ' worker, with RunUpdateNow still False, only does the AutoUpdate check.
            My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath + "\EmptyLibrary.mdb", location + "\Library.mdb")
            My.Computer.FileSystem.CreateDirectory(location + "\Cover")
            ready = False
            Main.Show()
            Timer1.Start()
        Else
            ready = True
        End If

        If ready Then
            ' A missing value yields "0", so any real version counts as newer. Substring(4, 4) of
            ' "1.0.1234.5" is "1234", which VB converts to a number for the comparison.
            Dim db As Integer = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", "0")
            If db < Version.Substring(4, 4) Then

                ' Main is not shown here; the worker either updates or sets Restart.
                RunUpdateNow = True

                Timer1.Start()
            Else
                Main.Show()
                Timer1.Start()
            End If

        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Hide()
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        If RunUpdateNow = True Then
            ' The settings database value is copied into the registry so the next start compares
            ' against it.
            Dim db As Integer = Main.ReadFromSettingsDatabase("DBversion", "0")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", db)
            If db < Version.Substring(4, 4) Then
                MessageBox.Show("Your database is in an older version that the program files. The update process will now start.", "Update required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                RunUpdate()
            Else
                ' The database is already current, so the completion handler relaunches the
                ' executable, because Main was never shown on this path.
                Restart = True

            End If

        ElseIf My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "1") = 1 Then
            Dim current As Integer
            ' If the download fails, current stays 0 and the prompt is skipped.
            Try
                current = IMDB.LoadBrowserAndWait("http://updates.example/mymovielibrary/latestbuild.txt")
            Catch
            Finally
            End Try

            If current > My.Application.Info.Version.Build Then
                Dim result = MessageBox.Show("A new version of My Movie Library is avalible, do you want to update now?", "Update?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    RunUpdate()
                End If

            End If

        End If

    End Sub


    Private Sub BackgroundWorker1_done(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.Close()
        If Restart Then
            System.Diagnostics.Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "My Movie Library.exe"))
        End If
    End Sub

    Sub RunUpdate()
        Dim info As FileVersionInfo
        Dim versionText As String
        Dim count As Integer

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\Update.exe") Then

            info = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath + "\Update.exe")
            versionText = info.FileVersion
            ' The first character of the file version is converted to an integer; count stays 0
            ' when the file is absent.
            count = versionText.Substring(0, 1)
        End If
        Dim count2 As Integer
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\Update2.exe") Then
            info = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath + "\Update2.exe")
            versionText = info.FileVersion
            count2 = versionText.Substring(0, 1)
        End If
        ' Update.exe is tried before Update2.exe, and only a major version of 3 is launched.
        If count = 3 Then
            Main.ExitFast = True
            System.Diagnostics.Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "Update.exe"))

            Application.Exit()
        ElseIf count2 = 3 Then
            Main.ExitFast = True
            System.Diagnostics.Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "Update2.exe"))

            Application.Exit()
        Else
            MessageBox.Show("Update.exe is corrupt or missing, please reinstall the program", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()

        End If
    End Sub
End Class
