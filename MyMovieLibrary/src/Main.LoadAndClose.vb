' Opens the Access library database, restores the saved window and movie-grid layout at startup,
' and saves that layout again when the form closes. ConnectToDB points the three table adapters at
' Library.mdb in the user's application-data folder and fills the dataset. Main_Load parses the
' "Layout" setting as a semicolon-separated string that Main_FormClosing writes in the same field
' order: width, height, X, Y, sort column index, sort order, collapsed flag, then one
' "visible-width" entry per grid column. Closing can also launch an automatic backup.
Imports Ionic.Zip
Imports MRG.Controls.UI
Partial Public Class Main

    Sub ConnectToDB()
        ' The DBconnected flag makes repeat calls do nothing, so the dataset is filled only once.
        If DBconnected = False Then
            'get datapath, depending on operating system
            DataPath = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\MyMovieLibrary"

            Dim connectString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DataPath + "\Library.mdb"

            MoviesTableAdapter.Connection.ConnectionString = connectString
            SettingsTableAdapter.Connection.ConnectionString = connectString
            FilenameConversionTableAdapter.Connection.ConnectionString = connectString

            SettingsTableAdapter.Fill(LibraryDataSet.Settings)
            FilenameConversionTableAdapter.Fill(LibraryDataSet.FilenameConversion)
            MoviesTableAdapter.Fill(LibraryDataSet.Movies)

            DBconnected = True
        End If
    End Sub
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'connect to db, set skin
        ConnectToDB()
        ChangeSkin(ReadFromSettingsDatabase("Skin", "0"))

        'sort; get layout settings
        Dim strings As New List(Of String)
        Dim booleans As New List(Of Boolean)
        Dim integers As New List(Of Integer)
        Dim settings As String = ReadFromSettingsDatabase("Layout", "0")
        ' "0" is the default value passed when reading the setting, so it also covers a missing
        ' entry; in that case the grid is only sorted ascending on its first column.
        If settings = "0" Then ' old settings, which should dissapear
            dgMovieList.Sort(dgMovieList.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Else ' current settings added in version 1020
            ' Fields are read by position. For example, "800;600;10;20;2;Ascending;0;1-120;0-80"
            ' gives an 800x600 window at (10,20), sorted ascending on column 2, with details
            ' expanded, column 0 visible at width 120, and column 1 hidden at width 80.
            strings.AddRange(settings.Split(";"c))

            Me.Width = CInt(strings(0))
            Me.Height = CInt(strings(1))
            Dim X As Integer = CInt(strings(2))
            Dim Y As Integer = CInt(strings(3))
            Me.Location = New Point(X, Y)

            'sort options
            If strings(5) = "Ascending" Then
                dgMovieList.Sort(dgMovieList.Columns(CInt(strings(4))), System.ComponentModel.ListSortDirection.Ascending)
            Else
                dgMovieList.Sort(dgMovieList.Columns(CInt(strings(4))), System.ComponentModel.ListSortDirection.Descending)
            End If


            'colapse details
            If strings(6) = "1" Then
                KryptonHeaderGroup2.StateCommon.HeaderPrimary.Back.Image = My.Resources.uparrow1

                ' Collapsing shrinks the details header to 22 pixels and adds 222 pixels to the
                ' movie list's height.
                KryptonHeaderGroup2.Collapsed = True
                KryptonHeaderGroup2.Height = 22
                GroupListOfMovies.Height = GroupListOfMovies.Height + 222
            End If

            'datagrid layout
            For i = 7 To strings.Count - 1
                If CDbl(strings(i).Substring(0, 1)) = 1 Then
                    booleans.Add(True)
                Else
                    booleans.Add(False)
                End If
                integers.Add(CInt(strings(i).Substring(2)))
            Next
            ' There must be a saved entry for every grid column, because booleans and integers are
            ' indexed by column position.
            For i = 0 To dgMovieList.Columns.Count - 1
                dgMovieList.Columns(i).Visible = booleans(i)
                dgMovieList.Columns(i).Width = integers(i)
            Next

        End If

        'show details of first row
        If dgMovieList.Rows.Count > 0 Then
            ' The row of the first selected cell is used. DoEvents lets pending UI messages run,
            ' and then the value in that row's first cell is passed on as the movie id.
            SelectedRow = dgMovieList.SelectedCells(0).RowIndex
            dgMovieList.Rows(SelectedRow).Selected = True
            Application.DoEvents()
            Dim id As Integer = dgMovieList.Rows(SelectedRow).Cells(0).Value
            ShowDetailedValues(id)
        End If

        'put value of global setting in registry for the installer
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", ReadFromSettingsDatabase("DBversion", "0"))

        DecimalSeparator = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    End Sub

    Private Sub Main_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        ' Layout and backup handling are skipped when ExitFast is set, on the fast exit to the updater.
        If ExitFast = False Then
            'set layout settings
            If ResetLayout = False Then
                ' This builds the same field order that Main_Load parses.
                Dim layoutstring As String = Me.Size.Width.ToString & ";" & Me.Size.Height.ToString & ";" & Me.Location.X.ToString & ";" & Me.Location.Y.ToString & ";" & dgMovieList.SortedColumn.Index.ToString & ";" & dgMovieList.SortOrder.ToString
                'hide details
                If KryptonHeaderGroup2.Collapsed = True Then
                    layoutstring = layoutstring & ";1"
                Else
                    layoutstring = layoutstring & ";0"
                End If


                'writing datagrid layout from form to strings
                For i = 0 To dgMovieList.Columns.Count - 1
                    If dgMovieList.Columns(i).Visible = True Then
                        layoutstring = layoutstring & ";" & "1"
                    Else
                        layoutstring = layoutstring & ";" & "0"
                    End If
                    ' Each column adds an entry such as ";1-120" or ";0-80".
                    layoutstring = layoutstring & "-" & dgMovieList.Columns(i).Width
                Next
                WriteToSettingsDatabase("Layout", layoutstring)
            End If

            If ReadFromSettingsDatabase("AutoBackup", "0") = "1" Then
                ' AutoBackupNow is set before Backup is shown.
                AutoBackupNow = True
                Backup.Show()
            End If
        End If
    End Sub


End Class
