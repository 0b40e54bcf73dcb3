Imports Ionic.Zip
''' <summary>
''' Writes the library to a backup archive in the BackupDir folder: a zip named
''' MyMovieLibraryBackup_year.month.day_hour.minute.mmlb holding Library.mdb, backup.nfo and the
''' Cover folder, the same format the updater writes before it updates the database.
''' </summary>
Public Class Backup
    Private Sub Backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        GroupBackup.StateCommon.Back.Color1 = Main.SkinInactive1Color
        lbFolder.Text = "Folder: " & BackupFolder()
        ' On shutdown the backup is written at once with an automatic description.
        If Main.AutoBackupNow = True Then
            tbDescription.Text = "Automatic backup on shutdown"
            WriteBackup()
            Me.Close()
        End If
    End Sub

    ''' <summary>The BackupDir setting, or My Documents when it is empty or missing.</summary>
    Public Shared Function BackupFolder() As String
        Dim folder As String = Main.ReadFromSettingsDatabase("BackupDir", "")
        If folder = "" OrElse Not My.Computer.FileSystem.DirectoryExists(folder) Then folder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If folder.EndsWith("\") Then folder = folder.Substring(0, folder.Length - 1)
        Return folder
    End Function

    Public Function WriteBackup() As String
        Dim stamp As Date = My.Computer.Clock.LocalTime
        Dim time As String = stamp.ToString("HH") & "." & stamp.ToString("mm")
        Dim file As String = BackupFolder() & "\MyMovieLibraryBackup_" & stamp.Year & "." & stamp.Month & "." & stamp.Day & "_" & time & ".mmlb"
        Dim nfo As String = "Database version: " & Main.ReadFromSettingsDatabase("DBversion", "0") & vbCrLf & "Date and time: " & stamp.Date & " - " & time.Replace(".", ":") & vbCrLf & "Description: " & tbDescription.Text & vbCrLf & "User: " & My.User.Name
        Using zip As New ZipFile
            zip.AddEntry("Library.mdb", My.Computer.FileSystem.ReadAllBytes(Main.DataPath & "\Library.mdb"))
            zip.AddEntry("backup.nfo", nfo)
            zip.AddDirectoryByName("Cover")
            For Each cover As String In My.Computer.FileSystem.GetFiles(Main.DataPath & "\Cover")
                zip.AddEntry("Cover/" & IO.Path.GetFileName(cover), My.Computer.FileSystem.ReadAllBytes(cover))
            Next
            zip.Save(file)
        End Using
        Return file
    End Function

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Dim file As String = WriteBackup()
        MessageBox.Show("The backup was saved to '" & file & "'", "Backup completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
