''' <summary>
''' A settings window that loads stored options into its controls, lets the user edit them, and
''' writes them back when the save button is pressed. Options live as name/value rows in the main
''' window's Settings table, read through ReadFromSettingsDatabase and stored through
''' WriteToSettingsDatabase. Lists are kept as one semicolon-joined string per option. AddType is
''' shared between the two add buttons and the OK button of the add panel. DeafaltMedia is changed
''' only by the set-default and remove-media handlers and is not read back from the list on save.
''' The auto-update flag is kept in the current user's registry key rather than in the database.
''' </summary>
Public Class Settings
    Public Skin As String
    Public BackupDir As String
    Public AutoBackup As String
    Public FileFormats As String
    Public Media As String
    Public DeafaltMedia As String
    Public DoubbleclickAction As String
    Public AddType As String 'FileFormats or Media

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index fires lbSettingsMenu_SelectedIndexChanged, which shows Panel0 and
        ' hides the other panels.
        lbSettingsMenu.SelectedIndex = 0 'set to basic settings

        'The top margin
        Panel0.Location = New Point(178, 1)
        ' All five panels share one position, so the menu handler's show and hide calls make them
        ' swap in place.
        Panel1.Location = New Point(178, 1)
        Panel2.Location = New Point(178, 1)
        Panel3.Location = New Point(178, 1)
        Panel4.Location = New Point(178, 1)

        'Set design based on main form
        Me.BackColor = Main.SkinBackColor
        PanelAdd.StateCommon.Color1 = Main.SkinInactive1Color
        dgFilename.RowsDefaultCellStyle.SelectionBackColor = Main.SkinSelectionColor

        'enable changes in filename convert (must do this manualy, if not, it writes it wrong)
        Dim connectString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Main.DataPath & "\Library.mdb"
        ' The adapter must point at Library.mdb in Main.DataPath before Fill runs, or the grid is
        ' loaded and saved against another connection.
        FilenameConversionTableAdapter.Connection.ConnectionString = connectString
        Me.FilenameConversionTableAdapter.Fill(Me.LibraryDataSet.FilenameConversion)

        'Read settings
        Skin = ReadFromSettingsDatabase("Skin", "0")
        ' A name missing from the table is added with the default given here, so the first run
        ' stores all seven defaults.
        BackupDir = ReadFromSettingsDatabase("BackupDir", My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        AutoBackup = ReadFromSettingsDatabase("AutoBackup", "0")
        FileFormats = ReadFromSettingsDatabase("FileFormats", ".avi;.mkv;.divx;.wmv;.mov")
        Media = ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk")
        DeafaltMedia = ReadFromSettingsDatabase("DeafaltMedia", "2")
        DoubbleclickAction = ReadFromSettingsDatabase("DoubbleclickAction", "Play Movie")

        'Set settings
        SkinCheckSet.CheckButtons.Item(Skin).PerformClick()
        tbBackupFolder.Text = BackupDir
        If AutoBackup = "1" Then cbAutoBackup.Checked = True
        ' Split on ";" turns the stored string back into one list entry per format, e.g.
        ' ".avi;.mkv" gives ".avi" and ".mkv".
        lbFileFormats.Items.AddRange(FileFormats.Split(";"))
        lbMedia.Items.AddRange(Media.Split(";"))
        ' The stored string becomes the selected index, so the default "2" selects the third
        ' media, "Harddisk" in the default list.
        lbMedia.SelectedIndex = DeafaltMedia
        cbDoubbleclick.Text = DoubbleclickAction

        'Set about
        Dim version = My.Application.Info.Version.ToString
        ' Only the first eight characters of the version string are shown, e.g. "1.12.345.6789"
        ' shows as "1.12.345".
        lbAbout.Text = "My Movie Library " & version.Substring(0, 8) & vbNewLine & "Created by Telvorix Software" & vbNewLine & "Web: mobasoftware.example/MyMovieLibrary" & vbNewLine & "Contact: contact@mobasoftware.example"
        wbAbout.Navigate(My.Application.Info.DirectoryPath & "\license.html")

        'Set update
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "1") = 1 Then cbAutoUpdate.Checked = True
        lbUpdate.Text = "Current version: " & version.Substring(0, 8) & vbNewLine & "Click 'Check for update'"
    End Sub

    'Save settings
    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click
        'gather all the settings from the GUI
        For i = 0 To SkinCheckSet.CheckButtons.Count - 1
            ' Skin ends as the index of the last checked button in the set.
            If SkinCheckSet.CheckButtons.Item(i).Checked = True Then Skin = i
        Next
        BackupDir = tbBackupFolder.Text
        ' The numbers 1 and 0 are converted to the strings "1" and "0", which Settings_Load
        ' compares against.
        If cbAutoBackup.Checked = True Then AutoBackup = 1 Else AutoBackup = 0
        FileFormats = ""
        For Each row In lbFileFormats.Items
            FileFormats = FileFormats & row & ";"
        Next
        ' The trailing separator is dropped, e.g. ".avi;.mkv;" becomes ".avi;.mkv"; an empty list
        ' leaves "" and skips the Remove.
        If FileFormats.Length > 0 Then FileFormats = FileFormats.Remove(FileFormats.Length - 1, 1)
        Media = ""
        For Each row In lbMedia.Items
            Media = Media & row & ";"
        Next
        If Media.Length > 0 Then Media = Media.Remove(Media.Length - 1, 1)
        DoubbleclickAction = cbDoubbleclick.Text

        'Write all the settings to database
        WriteToSettingsDatabase("Skin", Skin)
        WriteToSettingsDatabase("BackupDir", BackupDir)
        WriteToSettingsDatabase("AutoBackup", AutoBackup)
        WriteToSettingsDatabase("FileFormats", FileFormats)
        WriteToSettingsDatabase("Media", Media)
        ' DeafaltMedia is written as the handlers left it, not from lbMedia's current selection.
        WriteToSettingsDatabase("DeafaltMedia", DeafaltMedia)
        WriteToSettingsDatabase("DoubbleclickAction", DoubbleclickAction)

        'Write the filename conversions as typed into the grid, less its empty rows, and hand them to
        'the main window
        dgFilename.EndEdit()
        ' Both EndEdit calls commit a cell still being typed in, so the filter below and the
        ' Update see it.
        FilenameConversionBindingSource.EndEdit()
        ' The filter matches rows whose Before and After are both null or empty; Delete marks them
        ' so Update removes them from the database.
        For Each row In Me.LibraryDataSet.FilenameConversion.Select("ISNULL([Before], '') = '' AND ISNULL([After], '') = ''")
            row.Delete()
        Next
        FilenameConversionTableAdapter.Update(Me.LibraryDataSet.FilenameConversion)
        ' Main keeps its own copy of the table, so it is refilled to see the saved conversions.
        Main.FilenameConversionTableAdapter.Fill(Main.LibraryDataSet.FilenameConversion)

        'The update setting
        If cbAutoUpdate.Checked = True Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "1") Else My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "0")

        'Set skin
        Main.ChangeSkin(Skin)

        'Close settings window
        Me.Close()
    End Sub

    'Read
    Public Function ReadFromSettingsDatabase(ByVal SettingsVariable As String, ByVal DeafaltValue As String)
        ' The return type is left undeclared, so the function returns an Object holding the stored
        ' value or the default string.
        Dim value As Object = ""
        Dim dbControl As Boolean = False
        ' Every row is scanned with no early exit, so when a name appears twice the last row's
        ' value wins. Column 1 holds the name and column 2 the value.
        For i = 0 To Main.LibraryDataSet.Settings.Rows.Count - 1 'Search the database
            If Main.LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                dbControl = True
                value = Main.LibraryDataSet.Settings.Rows(i).Item(2)
            End If
        Next
        If dbControl = False Then 'Add to database if not found
            value = DeafaltValue
            Dim settingsRow As LibraryDataSet.SettingsRow = Main.LibraryDataSet.Settings.NewSettingsRow
            settingsRow.SettingsVariable = SettingsVariable
            settingsRow.SettingsValue = DeafaltValue
            Main.LibraryDataSet.Settings.Rows.Add(settingsRow)
            ' Only the new row is sent to the database; Fill then reloads the table from it.
            Main.SettingsTableAdapter.Update(settingsRow)
            Main.SettingsTableAdapter.Fill(Main.LibraryDataSet.Settings)
        End If
        Return value
    End Function

    'Write
    Public Sub WriteToSettingsDatabase(ByVal SettingsVariable As String, ByVal SettingsValue As String)
        ' Every row with a matching name is updated. A name with no row is not added, so nothing
        ' is written for it.
        For i = 0 To Main.LibraryDataSet.Settings.Rows.Count - 1 'Search the database
            If Main.LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                Dim row As LibraryDataSet.SettingsRow = Main.LibraryDataSet.Settings.Rows(i)
                row.SettingsValue = SettingsValue
                ' Each change is saved at once and the table is reloaded from the database.
                Main.SettingsTableAdapter.Update(row)
                Main.SettingsTableAdapter.Fill(Main.LibraryDataSet.Settings)
            End If
        Next
    End Sub

    'Browse for backup folder
    Private Sub btnBrowseFilepath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFilepath.Click
        ' The dialog opens on the current folder only when that folder exists.
        If My.Computer.FileSystem.DirectoryExists(tbBackupFolder.Text) Then FolderBrowserDialog1.SelectedPath = tbBackupFolder.Text
        FolderBrowserDialog1.ShowDialog()
        ' The box takes whatever path the dialog holds when it closes, whichever button closed it.
        tbBackupFolder.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    'Add fileformat
    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        ' AddType tells the shared OK button which list receives the typed text.
        AddType = "FileFormats"
        lbAddLabel.Text = "Enter fileformat, and press OK."
        PanelAdd.Show()
    End Sub

    'Add media
    Private Sub KryptonButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton9.Click
        AddType = "Media"
        lbAddLabel.Text = "Enter media, and press OK."
        PanelAdd.Show()
    End Sub

    'OK
    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        If AddType = "FileFormats" Then 'Check if fileformat starts with . - Add if not
            ' A missing leading dot is added, e.g. "mp4" becomes ".mp4".
            If (tbAddSinge.Text.StartsWith(".") = False) Then tbAddSinge.Text = "." & tbAddSinge.Text
            ' No check is made for duplicates; the same format can be listed twice.
            lbFileFormats.Items.Add(tbAddSinge.Text)
        End If
        If AddType = "Media" Then lbMedia.Items.Add(tbAddSinge.Text)
        ' Hiding the panel and clearing the box leaves it empty for the next add, as Cancel does.
        PanelAdd.Hide()
        tbAddSinge.Text = ""
    End Sub

    'Cancel
    Private Sub KryptonButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton7.Click
        PanelAdd.Hide()
        tbAddSinge.Text = ""
    End Sub

    'Remove fileformat
    Private Sub KryptonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to remove the selected fileformat?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (result = DialogResult.Yes) Then
            ' The loop runs from the end because RemoveAt shifts later items down; going forward
            ' would skip the item after each removed one.
            For i = lbFileFormats.Items.Count - 1 To 0 Step -1
                If lbFileFormats.GetSelected(i) = True Then
                    lbFileFormats.Items.RemoveAt(i)
                End If
            Next
        End If
    End Sub

    'Remove media
    Private Sub KryptonButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton8.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to remove the selected media?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (result = DialogResult.Yes) Then
            ' Runs backwards for the same reason as the fileformat list. The default index follows
            ' its media past removed entries; a removed default passes to the next entry, or to the
            ' first when it was the last.
            For i = lbMedia.Items.Count - 1 To 0 Step -1
                If lbMedia.GetSelected(i) = True Then
                    lbMedia.Items.RemoveAt(i)
                    ' Example: with media A, B, C and default 2 (C), removing A drops the default
                    ' to 1, which is still C.
                    If i < DeafaltMedia Then DeafaltMedia -= 1
                End If
            Next
            If DeafaltMedia >= lbMedia.Items.Count Then DeafaltMedia = 0
        End If
    End Sub

    'Add filename convert
    Private Sub KryptonButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton5.Click
        'First we clear all the selections (The user might have selected a cell and forget it)
        dgFilename.ClearSelection()
        ' Scrolling to the last row brings the grid's blank entry row into view.
        dgFilename.FirstDisplayedCell = dgFilename.Rows(dgFilename.RowCount - 1).Cells(0)

        'A new row wil be addded at the bottom - so we need to mark it for select
        dgFilename.Rows(dgFilename.RowCount - 1).Cells(0).Selected = True
    End Sub

    'Remove filename convert
    Private Sub KryptonButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton4.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to remove the selected convertion?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (result = DialogResult.Yes) Then
            For i = dgFilename.Rows.Count - 1 To 0 Step -1
                ' Only the row of the first selected cell is removed, through the binding source
                ' so the table row is removed with it.
                If dgFilename.SelectedCells(0).RowIndex = i Then FilenameConversionBindingSource.RemoveAt(i)
            Next
        End If
    End Sub

    'Set media as deafult
    Private Sub KryptonButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton6.Click
        Dim result As DialogResult = MessageBox.Show("Do you want to make '" & lbMedia.SelectedItem & "' the deafalt media for new files?", "Set as default?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only the index is kept here; it is saved with the other settings when the save button is
        ' pressed.
        If (result = DialogResult.Yes) Then DeafaltMedia = lbMedia.SelectedIndex
    End Sub

    'Reset layout
    Private Sub btnResetLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetLayout.Click
        Dim result As DialogResult = MessageBox.Show("This will reset the main windows location and size. The colums wil also be reset to default. You're data will NOT be affected. Continue?", "Reset Layout?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (result = DialogResult.Yes) Then
            ' The stored "0" and the ResetLayout flag are what the main window acts on, which is
            ' why a restart is asked for.
            WriteToSettingsDatabase("Layout", "0")
            Main.ResetLayout = True
            MessageBox.Show("Restart the program for the changes to take effect.", "Layout is reset", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    'Cancel
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub KryptonLabel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles KryptonLabel3.Paint

    End Sub

    ''' <summary>
    ''' Each menu index from 0 to 4 shows its own panel and hides the other four; any other index
    ''' changes nothing.
    ''' </summary>
    Private Sub lbSettingsMenu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSettingsMenu.SelectedIndexChanged
        'Design and Layout
        If lbSettingsMenu.SelectedIndex = 0 Then
            Panel0.Show()
            Panel1.Hide()
            Panel2.Hide()
            Panel3.Hide()
            Panel4.Hide()
        End If

        'Backup and restore
        If lbSettingsMenu.SelectedIndex = 1 Then
            Panel0.Hide()
            Panel1.Show()
            Panel2.Hide()
            Panel3.Hide()
            Panel4.Hide()
        End If

        'Other
        If lbSettingsMenu.SelectedIndex = 2 Then
            Panel0.Hide()
            Panel1.Hide()
            Panel2.Show()
            Panel3.Hide()
            Panel4.Hide()
        End If

        'Update
        If lbSettingsMenu.SelectedIndex = 3 Then
            Panel0.Hide()
            Panel1.Hide()
            Panel2.Hide()
            Panel3.Show()
            Panel4.Hide()
        End If

        'About
        If lbSettingsMenu.SelectedIndex = 4 Then
            Panel0.Hide()
            Panel1.Hide()
            Panel2.Hide()
            Panel3.Hide()
            Panel4.Show()
        End If
    End Sub

    'Check for update
    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        Dim version = My.Application.Info.Version.ToString
        lbUpdate.Text = "Current version: " & version.Substring(0, 8) & vbNewLine & "Cheking for update..."
        ' DoEvents lets the label repaint with the checking message before the download blocks the
        ' window.
        Application.DoEvents()
        Dim updateCheck As Integer
        Try
            ' If the download throws, the check says so and stops.
            updateCheck = IMDB.LoadBrowserAndWait("http://mobasoftware.example/mymovielibrary/latestbuild.txt")
        Catch
            lbUpdate.Text = "Current version: " & version.Substring(0, 8) & vbNewLine & "Could not check for update."
            Exit Sub
        Finally

        End Try

        ' The downloaded number is compared with the Build part of the running version, e.g. a
        ' build of 30 against a returned 31 enables 'Update now'.
        If updateCheck > My.Application.Info.Version.Build Then
            lbUpdate.Text = "Current version: " & version.Substring(0, 8) & vbNewLine & "Update available. Press 'Update now' to install the update."
            btnUpdateNow.Enabled = True
        Else
            lbUpdate.Text = "Current version: " & version.Substring(0, 8) & vbNewLine & "You already have the latest version."
            btnUpdateNow.Enabled = False
        End If
    End Sub

    'Run the update
    Private Sub btnUpdateNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateNow.Click
        ' Installing is handed to Startup.RunUpdate; this window does nothing else.
        Startup.RunUpdate()
    End Sub

    'Display all movies normally in add folder
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim result As DialogResult = MessageBox.Show("This will reset the list of hidden movies, so that they will reappear in the Add folder window. Continue?", "Reset list?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (result = DialogResult.Yes) Then
            ' Storing an empty string clears the list of hidden movies, so they show in the Add
            ' folder window again.
            WriteToSettingsDatabase("MoviesToExclude", "")
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the donation page in the default browser.
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=YOUR_PAYPAL_BUTTON_ID&lc=NO&item_name=Telvorix%20Software&currency_code=USD&bn=PP%2dDonationsBF%3abtn_donateCC_LG%2egif%3aNonHosted")
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the help section for this window in the default browser.
        System.Diagnostics.Process.Start("http://mobasoftware.example/mymovielibrary/help.php#Settings")
    End Sub
End Class
