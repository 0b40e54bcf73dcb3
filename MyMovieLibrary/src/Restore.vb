Imports Ionic.Zip
''' <summary>
''' Lists the backup archives in the BackupDir folder with their backup.nfo text, and puts the
''' chosen one's Library.mdb and Cover files back into the data folder.
''' </summary>
Public Class Restore
    ''' <summary>
    ''' Holds the full path of each listed archive at the same index as its file name in lbBackups,
    ''' so one SelectedIndex picks both.
    ''' </summary>
    Public BackupFiles As New List(Of String)

    Private Sub Restore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        GroupRestore.StateCommon.Back.Color1 = Main.SkinInactive1Color
        tbInfo.StateCommon.Back.Color1 = Main.SkinInactive2Color
        ' Only .mmlb files at the top level of the backup folder are listed; each add moves the
        ' selection, so the last file found is the one selected and described when the form opens.
        For Each file As String In My.Computer.FileSystem.GetFiles(Backup.BackupFolder(), FileIO.SearchOption.SearchTopLevelOnly, "*.mmlb")
            AddBackup(file)
        Next
    End Sub

    Sub AddBackup(ByVal file As String)
        BackupFiles.Add(file)
        lbBackups.Items.Add(IO.Path.GetFileName(file))
        ' Setting SelectedIndex raises SelectedIndexChanged, which reads the new entry's
        ' backup.nfo and decides whether Restore can be used.
        lbBackups.SelectedIndex = lbBackups.Items.Count - 1
    End Sub

    Private Sub lbBackups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbBackups.SelectedIndexChanged
        ' Info and button are cleared first, so an empty selection or an invalid archive leaves
        ' Restore disabled.
        tbInfo.Text = ""
        btnRestore.Enabled = False
        If lbBackups.SelectedIndex < 0 Then Exit Sub
        ' An archive without backup.nfo, or a file that is no zip, can't be restored.
        Try
            Using zip As ZipFile = ZipFile.Read(BackupFiles(lbBackups.SelectedIndex))
                If zip.ContainsEntry("backup.nfo") And zip.ContainsEntry("Library.mdb") Then
                    Using reader As New IO.StreamReader(zip("backup.nfo").OpenReader())
                        tbInfo.Text = reader.ReadToEnd()
                    End Using
                    btnRestore.Enabled = True
                End If
            End Using
        Catch ex As ZipException
        End Try
        ' The button state doubles as the result of the check above, so this message also covers a
        ' file that failed to open as a zip.
        If btnRestore.Enabled = False Then tbInfo.Text = "This is not a My Movie Library backup."
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' A browsed file is added whatever its extension; it is checked like any other when its
        ' selection fires.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then AddBackup(OpenFileDialog1.FileName)
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Dim result As DialogResult = MessageBox.Show("This will replace your library with the backup '" & lbBackups.SelectedItem & "'. Continue?", "Restore?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Using zip As ZipFile = ZipFile.Read(BackupFiles(lbBackups.SelectedIndex))
                For Each entry As ZipEntry In zip
                    ' Only Library.mdb and the files under Cover/ are written back; backup.nfo and
                    ' folder entries stay in the archive.
                    If entry.FileName = "Library.mdb" Or (entry.FileName.StartsWith("Cover/") And Not entry.IsDirectory) Then
                        ' Zip names use forward slashes, so "Cover/12.jpg" becomes
                        ' DataPath\Cover\12.jpg; File.Create overwrites a file already there.
                        Using target As IO.Stream = IO.File.Create(Main.DataPath & "\" & entry.FileName.Replace("/", "\"))
                            entry.Extract(target)
                        End Using
                    End If
                Next
            End Using
            'Reload the restored library in the main window
            Main.SettingsTableAdapter.Fill(Main.LibraryDataSet.Settings)
            Main.FilenameConversionTableAdapter.Fill(Main.LibraryDataSet.FilenameConversion)
            Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
            MessageBox.Show("The library was restored.", "Restore completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
