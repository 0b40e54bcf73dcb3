''' <summary>
''' Runs the whole update of the movie library program: the form's Load handler prepares the temp
''' folder, shows progress, stops any running copy of the main program and starts BackgroundWorker1,
''' which does the work off the UI thread. DoWork reads the latest build number from the web, reads
''' the backup folder and database version from the Settings table, then downloads and unpacks the
''' update zip into a build-numbered temp folder. If the package carries newer database query
''' scripts, it first zips a backup of the data and then runs the scripts in version order. It
''' copies the new program files only when the installed build is older. The shared fields carry the
''' paths, the build number and the UpdateFailed flag that RunWorkerCompleted uses to choose between
''' relaunching the program and offering the log, and every step is appended to UpdateLog.txt in
''' TempDir through WriteDebugLog.
''' </summary>
Public Class UpdateForm
    ''' <summary>
    ''' Filled in DoWork from downloaded text, which VB converts to Integer; it names the zip and
    ''' extraction folder and is compared with the build part of file versions.
    ''' </summary>
    Public LatestBuild As Integer
    ''' <summary>
    ''' Holds the downloaded zip, the extracted Update&lt;build&gt; folder and UpdateLog.txt.
    ''' </summary>
    Public TempDir As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\MyMovieLibrary"
    Public ProgramDir As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Folder holding Library.mdb and the Cover directory, both used for the backup and the
    ''' database scripts.
    ''' </summary>
    Public DataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MyMovieLibrary"
    ''' <summary>
    ''' Declared without a type, so it is an Object; it starts True and RunWorkerCompleted reads it
    ''' to pick the success or failure path.
    ''' </summary>
    Public UpdateFailed = True
    Private Sub UpdateForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' WriteDebugLog appends to a file inside TempDir and does not create the folder, so it
        ' must exist before the first log line.
        If Not My.Computer.FileSystem.DirectoryExists(TempDir) Then
            My.Computer.FileSystem.CreateDirectory(TempDir)
        End If

        WriteDebugLog("-------------------------------------------------------------")
        WriteDebugLog("Starting new update..")

        LoadingCircle1.Active = True
        lbStatus.Text = "Downloading update. Please wait..."
        ' Load runs before the form is visible, so Show plus DoEvents paints the status text
        ' before the process scan and worker start.
        Me.Show()
        Application.DoEvents()



        ' Any process named like the main program is killed so that its executable and database
        ' are not in use while they are overwritten and altered.
        For Each pr As Process In Process.GetProcesses()
            If pr.ProcessName = "My Movie Library" Then
                WriteDebugLog("The program is running - killing it..")
                pr.Kill()
            End If
        Next

        ' Everything after this runs on a worker thread; label changes from there go through
        ' Me.Invoke.
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'this function is for moving renaming update.exe at runtime
        WriteDebugLog("TempDir: " & TempDir)
        WriteDebugLog("ProgramDir: " & ProgramDir)
        WriteDebugLog("DataPath: " & DataPath)

        ' When running as Update2.exe, that copy replaces Update.exe; when running under any other
        ' name, a leftover Update2.exe is removed.
        If Application.ExecutablePath.Contains("Update2.exe") Then
            If My.Computer.FileSystem.FileExists(ProgramDir & "\Update.exe") Then
                WriteDebugLog("Update.exe is old - replacing it..")
                My.Computer.FileSystem.DeleteFile(ProgramDir & "\Update.exe")
                My.Computer.FileSystem.CopyFile(ProgramDir & "\Update2.exe", ProgramDir & "\Update.exe")
            End If
        ElseIf My.Computer.FileSystem.FileExists(ProgramDir & "\Update2.exe") Then
            WriteDebugLog("Update2.exe exsists - deleting it..")
            My.Computer.FileSystem.DeleteFile(ProgramDir & "\Update2.exe")
        End If


        'Delete queries that may have been left
        Dim ProgramDirFiles As New List(Of String)
        ' DatabaseQuery files are only used from the extracted update folder, so any found in
        ' ProgramDir are deleted.
        ProgramDirFiles.AddRange(My.Computer.FileSystem.GetFiles(ProgramDir))
        For Each fl As String In ProgramDirFiles
            If My.Computer.FileSystem.GetName(fl).StartsWith("DatabaseQuery") Then
                WriteDebugLog("Deleting '" & fl & "'...")
                My.Computer.FileSystem.DeleteFile(fl)
            End If
        Next


        'get latest build
        Dim wclient2 As New System.Net.WebClient
        ' The downloaded text is converted to Integer on assignment, so text that is not a whole
        ' number throws here.
        LatestBuild = wclient2.DownloadString("http://downloads.example/mymovielibrary/latestbuild.txt")

        Dim BackupDir As String = ""
        Dim CurrentDBversion As Integer = 0
        WriteDebugLog("Connecting to database '" & DataPath & "\Library.mdb' to get backupdir and database version...")
        Dim settingsneeded As New List(Of String)
        Dim settingsneededValue As New List(Of String)
        Try
            ' Reads every Settings row by column position: column 1 is the setting name and column
            ' 2 its value.
            Using dbConn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
                dbConn.Open()
                Dim mycommand As New OleDb.OleDbCommand("SELECT * from Settings", dbConn)
                Dim dr As OleDb.OleDbDataReader
                dr = mycommand.ExecuteReader
                Do While dr.Read
                    settingsneeded.Add(dr(1))
                    settingsneededValue.Add(dr(2))
                Loop
                dbConn.Close()
            End Using
        Catch ex As OleDb.OleDbException
            WriteDebugLog("Failed to get settings from database: " & ex.Message & vbCrLf & ex.StackTrace)
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
            UpdateFailed = True
            BackgroundWorker1.CancelAsync()
        End Try
        Dim countr As Integer = 0
        ' settingsneeded and settingsneededValue are parallel lists and countr keeps them aligned;
        ' if a name appears twice, the later row wins.
        For Each Linje2 As String In settingsneeded
            If Linje2 = "BackupDir" Then BackupDir = settingsneededValue(countr)
            If Linje2 = "DBversion" Then CurrentDBversion = settingsneededValue(countr)
            countr += 1
        Next
        ' A blank or missing backup folder falls back to My Documents.
        If BackupDir = "" Then
            BackupDir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ElseIf Not My.Computer.FileSystem.DirectoryExists(BackupDir) Then
            BackupDir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        ' The trailing backslash is stripped because a "\" and file name are appended later, so
        ' "D:\Backups\" becomes "D:\Backups".
        If BackupDir.EndsWith("\") Then BackupDir = BackupDir.Substring(0, BackupDir.Length - 1)
        WriteDebugLog("BackupDir: " & BackupDir)
        WriteDebugLog("DBversion: " & CurrentDBversion)

        'get current build
        Dim ProgramVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(ProgramDir & "\My Movie Library.exe")
        Dim version As String = ProgramVersionInfo.FileVersion
        ' The build is the four characters from index 4 of FileVersion; for "1.0.1234.0" that is
        ' "1234", converted to 1234. A version string shorter than eight characters throws.
        Dim CurrentVersion As Integer = version.Substring(4, 4)
        WriteDebugLog("CurrentVersion: " & CurrentVersion)
        WriteDebugLog("LatestBuild: " & LatestBuild)

        'Download update
        If My.Computer.FileSystem.FileExists(TempDir & "\Update" & LatestBuild & ".zip") Then
            My.Computer.FileSystem.DeleteFile(TempDir & "\Update" & LatestBuild & ".zip")
            WriteDebugLog(TempDir & "\Update" & LatestBuild & ".zip already exsisted. It's now deleted")
        End If

        If Not My.Computer.FileSystem.DirectoryExists(TempDir) Then
            My.Computer.FileSystem.CreateDirectory(TempDir)
            WriteDebugLog("TempDir created")
        End If

        WriteDebugLog("Downloading Update" & LatestBuild & ".zip...")
        Try
            ' Download exceptions are swallowed; success is judged only by the file existing, with
            ' one retry.
            My.Computer.Network.DownloadFile("http://downloads.example/mymovielibrary/Update" & LatestBuild & ".zip", TempDir & "\Update" & LatestBuild & ".zip")
        Catch ex As Exception

        End Try
        If My.Computer.FileSystem.FileExists(TempDir & "\Update" & LatestBuild & ".zip") Then
            WriteDebugLog("Download successful")
        Else
            WriteDebugLog("Download failed. Retrying...")
            Try
                My.Computer.Network.DownloadFile("http://downloads.example/mymovielibrary/Update" & LatestBuild & ".zip", TempDir & "\Update" & LatestBuild & ".zip")
            Catch ex As Exception

            End Try
            If My.Computer.FileSystem.FileExists(TempDir & "\Update" & LatestBuild & ".zip") Then
                WriteDebugLog("Download successful")
            Else
                WriteDebugLog("Download failed again. Aborting...")
                UpdateFailed = True
                BackgroundWorker1.CancelAsync()

            End If
        End If



        'clean temp folder
        If My.Computer.FileSystem.DirectoryExists(TempDir & "\Update" & LatestBuild) Then
            ' The extraction folder is recreated empty so that files left from an earlier run are
            ' not listed or copied.
            My.Computer.FileSystem.DeleteDirectory(TempDir & "\Update" & LatestBuild, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        My.Computer.FileSystem.CreateDirectory(TempDir & "\Update" & LatestBuild)

        WriteDebugLog("Extracting the content of '" & TempDir & "\Update" & LatestBuild & ".zip" & "' to folder '" & TempDir & "\Update" & LatestBuild & "'")
        ' Every entry is extracted into the build folder with DotNetZip, overwriting silently.
        Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(TempDir & "\Update" & LatestBuild & ".zip")
            Dim ze As Ionic.Zip.ZipEntry
            For Each ze In zip
                ze.Extract(TempDir & "\Update" & LatestBuild, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
            Next
        End Using

        'get updatefiles:
        Dim UpdateFiles As New List(Of String)
        ' GetFiles lists only top-level files, so files inside subfolders of the zip are not in
        ' UpdateFiles and are never copied.
        UpdateFiles.AddRange(My.Computer.FileSystem.GetFiles(TempDir & "\Update" & LatestBuild))
        If UpdateFiles.Count > 0 Then
            WriteDebugLog(UpdateFiles.Count & " files was extracted:")
        Else
            WriteDebugLog("No files was extracted. Aborting...")
            UpdateFailed = True
            BackgroundWorker1.CancelAsync()
        End If
        For Each Linje As String In UpdateFiles
            If Linje.EndsWith("My Movie Library.exe") Then
                Dim info As FileVersionInfo = FileVersionInfo.GetVersionInfo(Linje)
                Dim infoFV As String = info.FileVersion
                infoFV = infoFV.Substring(4, 4)
                WriteDebugLog(Linje & " (Build: " & infoFV & ")")
            Else
                WriteDebugLog(Linje)
            End If
        Next

        'check for dbupdate
        Dim NewDBversion As New List(Of Integer)
        Dim FileName As String = ""
        ' Query file names carry the version in the four characters after the 13-character prefix
        ' "DatabaseQuery"; "DatabaseQuery1012.txt" yields 1012. Sorting ascending makes the
        ' scripts run in version order.
        For Each fil As String In UpdateFiles
            FileName = My.Computer.FileSystem.GetName(fil)
            If FileName.StartsWith("DatabaseQuery") Then
                NewDBversion.Add(FileName.Substring(13, 4))
            End If
        Next
        NewDBversion.Sort()

        Dim DatabaseRequiresUpdate As Boolean = False
        Dim NewDbVersionAdded As New List(Of Integer)
        Dim DatabaseFileText As New List(Of String)
        ' Only versions above the current one are queued, together with their text. Example:
        ' current 1011 and files 1010, 1012 and 1013 queue 1012 then 1013.
        For Each Linje As Integer In NewDBversion
            If CurrentDBversion < Linje Then
                DatabaseRequiresUpdate = True
                NewDbVersionAdded.Add(Linje)
                DatabaseFileText.Add(My.Computer.FileSystem.ReadAllText(TempDir & "\Update" & LatestBuild & "\DatabaseQuery" & Linje & ".txt"))
                My.Computer.FileSystem.DeleteFile(TempDir & "\Update" & LatestBuild & "\DatabaseQuery" & Linje & ".txt")
            End If
        Next
        If DatabaseRequiresUpdate Then
            ' Builds a comma-separated list for the log only.
            Dim list1 As String = ""
            For Each Linje As Integer In NewDbVersionAdded
                list1 = list1 & Linje & ", "
            Next
            WriteDebugLog("Database version is " & CurrentDBversion & ", which means the following database update queries will execute: " & list1)
        Else
            WriteDebugLog("Database version is " & CurrentDBversion & ", which is the latest version. No update required")
        End If

        If DatabaseRequiresUpdate Then
            'Take backup
            Me.Invoke(Sub() lbStatus.Text = "Creating backup. Please wait...")

            ' Hour and minute are zero-padded, so 9:05 becomes "09.05", while month and day are
            ' not padded; the backup becomes
            ' MyMovieLibraryBackup_BeforeUpdate_<year>.<month>.<day>_<HH>.<MM>.mmlb.
            Dim BackupHour As String = My.Computer.Clock.LocalTime.Hour
            Dim BackupMinute As String = My.Computer.Clock.LocalTime.Minute
            If BackupHour < 10 Then BackupHour = "0" & BackupHour
            If BackupMinute < 10 Then BackupMinute = "0" & BackupMinute
            Dim FullReplaceDate As String = My.Computer.Clock.LocalTime.Date.Year & "." & My.Computer.Clock.LocalTime.Date.Month & "." & My.Computer.Clock.LocalTime.Date.Day & "_" & BackupHour & "." & BackupMinute
            BackupDir = BackupDir & "\MyMovieLibraryBackup_BeforeUpdate_" & FullReplaceDate & ".mmlb"
            WriteDebugLog("Creating backup: '" & BackupDir & "'...")
            ' backup.nfo is written next to the database, zipped with it and deleted afterwards.
            My.Computer.FileSystem.WriteAllText(DataPath & "\backup.nfo", "Database version: " & CurrentDBversion & vbCrLf & "Date and time: " & My.Computer.Clock.LocalTime.Date & " - " & BackupHour & ":" & BackupMinute & vbCrLf & "Description: Backup on update" & vbCrLf & "User: " & My.User.Name, False)

            ' The archive holds Library.mdb and backup.nfo at its root and the Cover folder under
            ' Cover.
            Using myzip As New Ionic.Zip.ZipFile
                myzip.AddFile(DataPath & "\Library.mdb", "")
                myzip.AddFile(DataPath & "\backup.nfo", "")
                myzip.AddDirectory(DataPath & "\Cover", "\Cover")
                myzip.Save(BackupDir)
            End Using

            My.Computer.FileSystem.DeleteFile(DataPath & "\backup.nfo")

            ' Success of the backup is judged by the archive file existing at its path.
            If My.Computer.FileSystem.FileExists(BackupDir) Then
                WriteDebugLog("Backup created successfully")
            Else
                WriteDebugLog("Backup failed. Aborting...")
                UpdateFailed = True
                BackgroundWorker1.CancelAsync()
            End If

            'Execute db update queries
            Me.Invoke(Sub() lbStatus.Text = "Updating the database. Please wait...")
            ' NewDbVersionAdded(i) and DatabaseFileText(i) are parallel and ascending. Each script
            ' is split on "#" into statements and empty pieces are skipped. Each statement runs on
            ' its own connection.
            For i = 0 To NewDbVersionAdded.Count - 1
                WriteDebugLog("Updating database from " & CurrentDBversion & " to " & NewDbVersionAdded(i) & "...")

                Dim DatabaseFileTextSplitByLine As New List(Of String)
                DatabaseFileTextSplitByLine.AddRange(DatabaseFileText(i).Split("#"))
                Try
                    For Each dirty As String In DatabaseFileTextSplitByLine
                        'for hvide query
                        If Not dirty = "" Then
                            Using dbConn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
                                dbConn.Open()
                                Dim mycommand As New OleDb.OleDbCommand(dirty, dbConn)
                                Dim isn As Integer = mycommand.ExecuteNonQuery()
                                dbConn.Close()
                            End Using
                        End If
                    Next
                    ' The version advances only after every statement of this script succeeded, so
                    ' the next log line reports the right starting version.
                    CurrentDBversion = NewDbVersionAdded(i)
                    WriteDebugLog("Database updated to " & CurrentDBversion)
                Catch ex As OleDb.OleDbException
                    WriteDebugLog("Failed to update database from" & CurrentDBversion & " to " & NewDbVersionAdded(i) & ": " & ex.Message & vbCrLf & ex.StackTrace)
                    MsgBox(ex.Message & vbCrLf & ex.StackTrace)
                    UpdateFailed = True
                    BackgroundWorker1.CancelAsync()
                End Try
            Next
        End If

        ' Program files are copied only when the installed build is below LatestBuild.
        If CurrentVersion < LatestBuild Then
            WriteDebugLog("Program file version is " & CurrentVersion & ". Updating to " & LatestBuild)
            'check if buildnr in update dir is correct:
            For Each Linje As String In UpdateFiles
                ' The extracted executable's build string is compared with LatestBuild through VB
                ' conversion.
                If Linje.EndsWith("My Movie Library.exe") Then
                    Dim info As FileVersionInfo = FileVersionInfo.GetVersionInfo(Linje)
                    Dim infoFV As String = info.FileVersion
                    infoFV = infoFV.Substring(4, 4)
                    If infoFV = LatestBuild Then
                        WriteDebugLog("Buildnr in extracted folder is ok")
                    Else
                        WriteDebugLog("Buildnr in extracted folder is NOT correct. Aborting...")
                        UpdateFailed = True
                        BackgroundWorker1.CancelAsync()
                    End If
                End If
            Next

            'update files
            FileName = ""
            ' Copies each extracted file over ProgramDir except query scripts and the file named
            ' like the running updater executable.
            For Each fil As String In UpdateFiles
                FileName = My.Computer.FileSystem.GetName(fil)
                If (Not FileName.StartsWith("DatabaseQuery")) And (Not FileName = My.Computer.FileSystem.GetName(Application.ExecutablePath)) Then
                    WriteDebugLog("Copying '" & fil & "' to '" & ProgramDir & "\" & My.Computer.FileSystem.GetName(fil) & "'...")
                    My.Computer.FileSystem.CopyFile(fil, ProgramDir & "\" & My.Computer.FileSystem.GetName(fil), True)
                End If
            Next

            'check if buildnr in program file is correct:
            Dim ProgramVersionInfo3 As FileVersionInfo = FileVersionInfo.GetVersionInfo(ProgramDir & "\My Movie Library.exe")
            Dim version3 As String = ProgramVersionInfo3.FileVersion
            version3 = version3.Substring(4, 4)
            If version3 = LatestBuild Then
                WriteDebugLog("Buildnr in ProgramDir is ok")
            Else
                WriteDebugLog("Buildnr in ProgramDir is NOT correct. Aborting...")
                UpdateFailed = True
                BackgroundWorker1.CancelAsync()
            End If
        Else
            WriteDebugLog("Program file version is " & CurrentVersion & ". That's the latest version")
        End If
        UpdateFailed = False
        WriteDebugLog("Update compleated!")
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends. Success waits two seconds and then starts the
    ''' program; failure offers to open the log in its default application. Both paths close the
    ''' form.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        LoadingCircle1.Active = False
        If UpdateFailed = False Then
            lbStatus.Text = "Update successfully completed!"
            Application.DoEvents()
            Threading.Thread.Sleep(2000)
            Process.Start(IO.Path.Combine(ProgramDir, "My Movie Library.exe"))
            Me.Close()
        Else
            lbStatus.Text = "Update failed!"
            Application.DoEvents()
            Threading.Thread.Sleep(2000)
            Dim MsgBoxEvaluate As DialogResult = MessageBox.Show("Do you want to open the update log? You can e-mail this file to 'mymovielibrary@support.example' for assistance", "Update failed!", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
            If MsgBoxEvaluate = Windows.Forms.DialogResult.Yes Then
                Process.Start(TempDir & "\UpdateLog.txt")
            End If
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Appends one line, prefixed with the local time, to UpdateLog.txt, creating the file if it is
    ''' missing.
    ''' </summary>
    Sub WriteDebugLog(ByVal OutputText As String)
        My.Computer.FileSystem.WriteAllText(TempDir & "\UpdateLog.txt", My.Computer.Clock.LocalTime & "     " & OutputText & vbCrLf, True)
    End Sub

End Class
