' Applies one of three Krypton palettes with matching form colors, stores name/value settings in
' the Settings table, and handles click, double-click and arrow-key selection in the movie grid.
' Settings are found by scanning the in-memory Settings rows, matching the name in column 1 and
' reading the value from column 2. A missing setting is created with the supplied default when it
' is first read, but writing a missing name does nothing. The grid handlers share the SelectedRow
' field: CellClick and KeyDown set it, and CellDoubleClick reselects that row before running the
' action stored under "DoubbleclickAction".
Partial Public Class Main

    ''' <summary>
    ''' Each branch sets the palette and the five Skin*Color fields. A SkinNumber outside 0–2 leaves
    ''' them unchanged, but the block below still reapplies the current colors to the controls.
    ''' </summary>
    Public Sub ChangeSkin(ByVal SkinNumber As Integer)
        If SkinNumber = 0 Then
            Me.KryptonManager1.GlobalPaletteMode = Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
            SkinBackColor = Color.FromArgb(187, 206, 230)
            SkinActiveColor = Color.FromArgb(153, 180, 209)
            SkinInactive1Color = Color.FromArgb(215, 228, 242)
            SkinInactive2Color = Color.FromArgb(191, 205, 219)
            SkinSelectionColor = Color.FromArgb(218, 231, 245)
        End If
        If SkinNumber = 1 Then
            Me.KryptonManager1.GlobalPaletteMode = Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
            SkinBackColor = Color.FromArgb(227, 230, 232)
            SkinActiveColor = Color.FromArgb(171, 171, 171)
            SkinInactive1Color = Color.FromArgb(242, 243, 245)
            SkinInactive2Color = Color.FromArgb(207, 212, 218)
            SkinSelectionColor = Color.FromArgb(224, 227, 230)
        End If
        If SkinNumber = 2 Then
            Me.KryptonManager1.GlobalPaletteMode = Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
            SkinBackColor = Color.FromArgb(252, 252, 252)
            SkinActiveColor = Color.FromArgb(171, 171, 171)
            SkinInactive1Color = Color.FromArgb(255, 255, 255)
            SkinInactive2Color = Color.FromArgb(240, 240, 240)
            SkinSelectionColor = Color.FromArgb(153, 204, 255)
        End If
        ' Applying the colors after the branches puts one color set on every themed control,
        ' whichever skin was chosen.
        Me.BackColor = SkinBackColor
        Me.dgMovieList.StateCommon.Background.Color1 = SkinInactive1Color
        Me.KryptonHeaderGroup2.StateCommon.Back.Color1 = SkinInactive1Color
        Me.GroupSearch.StateCommon.Back.Color1 = SkinInactive1Color
        Me.PictureBox1.BackColor = SkinActiveColor
        Me.KryptonPanel1.StateCommon.Color1 = SkinActiveColor
        Me.tbPlot.StateCommon.Back.Color1 = SkinInactive2Color
        Me.tbNotes.StateCommon.Back.Color1 = SkinInactive2Color
        Me.dgMovieList.RowsDefaultCellStyle.SelectionBackColor = SkinSelectionColor
    End Sub

    ''' <summary>
    ''' Every row whose name matches is updated and saved, and the table is reloaded after each
    ''' save. If no row matches, nothing is stored, because only ReadFromSettingsDatabase creates
    ''' rows.
    ''' </summary>
    Public Sub WriteToSettingsDatabase(ByVal SettingsVariable As String, ByVal SettingsValue As String)
        ConnectToDB()
        Dim row As LibraryDataSet.SettingsRow
        For i = 0 To Me.LibraryDataSet.Settings.Rows.Count - 1
            If Me.LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                row = Me.LibraryDataSet.Settings.Rows(i)
                row.SettingsValue = SettingsValue
                SettingsTableAdapter.Update(row)
                SettingsTableAdapter.Fill(Me.LibraryDataSet.Settings)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the value of the last matching row. If no row matches, a row holding DeafaltValue is
    ''' added, saved and reloaded, and DeafaltValue is returned, so later reads find the stored row.
    ''' There is no As clause, so the result is an Object.
    ''' </summary>
    Public Function ReadFromSettingsDatabase(ByVal SettingsVariable As String, ByVal DeafaltValue As String)
        ConnectToDB()
        ' This empty string is replaced on both paths: by a matched row's value or by the default.
        Dim value As Object = ""
        Dim FoundVariable = False
        For i = 0 To Me.LibraryDataSet.Settings.Rows.Count - 1
            If Me.LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                FoundVariable = True
                value = Me.LibraryDataSet.Settings.Rows(i).Item(2)
            End If
        Next
        If FoundVariable = False Then
            value = DeafaltValue
            Dim row As LibraryDataSet.SettingsRow = Me.LibraryDataSet.Settings.NewSettingsRow
            row.SettingsVariable = SettingsVariable
            row.SettingsValue = DeafaltValue
            Me.LibraryDataSet.Settings.Rows.Add(row)
            SettingsTableAdapter.Update(row)
            SettingsTableAdapter.Fill(Me.LibraryDataSet.Settings)
        End If
        Return value
    End Function

    Private Sub dgMovieList_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMovieList.CellClick
        ' An empty Movies table skips the handler, so no row index or movie ID is read from an
        ' empty grid.
        If Me.LibraryDataSet.Movies.Rows.Count > 0 Then
            SelectedRow = Me.dgMovieList.SelectedCells(0).RowIndex
            Me.dgMovieList.Rows(SelectedRow).Selected = True
            ' Pending window messages, such as repainting the new selection, are processed before
            ' the detail panel is loaded.
            Application.DoEvents()
            ' Column 0 holds the movie ID, which ShowDetailedValues uses to load the details.
            Dim MovieIDInt As Integer = Me.dgMovieList.Rows(SelectedRow).Cells(0).Value
            ShowDetailedValues(MovieIDInt)
        End If
    End Sub

    ''' <summary>
    ''' Acts on SelectedRow from the last click or key press, not on the cell that was
    ''' double-clicked. An action text matching none of the three options does nothing.
    ''' </summary>
    Private Sub dgMovieList_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMovieList.CellDoubleClick
        Me.dgMovieList.Rows(SelectedRow).Selected = True
        Application.DoEvents()
        ' The first double-click with no stored setting saves "Play Movie" as the default.
        Dim Action As String = ReadFromSettingsDatabase("DoubbleclickAction", "Play Movie")
        If Action = "Play Movie" Then
            Me.btnPlayMovie.PerformClick()
        End If
        If Action = "Go to IMDB" Then
            Me.btnIMDB.PerformClick()
        End If
        If Action = "Edit Movie" Then
            Me.btnEditMovie.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Arrow keys move to the next visible row in that direction, skipping rows hidden by
    ''' filtering. For any other key, or with no cell selected, SelectedRow keeps its last value and
    ''' is reselected if it is in range.
    ''' </summary>
    Private Sub dgMovieList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgMovieList.KeyDown
        Dim MovieIDInt As Integer
        Dim UpDown As String = ""
        If e.KeyCode = Keys.Down And Me.dgMovieList.SelectedCells.Count > 0 Then
            ' Example: with row 4 selected, Down gives 5. If rows 5 and 6 are hidden, the loop
            ' below moves on to 7.
            SelectedRow = Me.dgMovieList.SelectedCells(0).RowIndex + 1
            UpDown = "Down"
        End If
        If e.KeyCode = Keys.Up And Me.dgMovieList.SelectedCells.Count > 0 Then
            SelectedRow = Me.dgMovieList.SelectedCells(0).RowIndex - 1
            UpDown = "Up"
        End If
        ' The scan stops at a visible row, when no arrow key was pressed, or when the index leaves
        ' the grid. Moving past the first or last row therefore selects nothing.
        Dim ScanForVisibleRow = False
        Do Until ScanForVisibleRow = True
            If SelectedRow >= 0 And SelectedRow < dgMovieList.Rows.Count Then
                If Me.dgMovieList.Rows(SelectedRow).Visible = False And Not UpDown = "" Then
                    If UpDown = "Down" Then
                        SelectedRow = SelectedRow + 1
                    End If
                    If UpDown = "Up" Then
                        SelectedRow = SelectedRow - 1
                    End If
                Else
                    ScanForVisibleRow = True
                End If
            Else
                ScanForVisibleRow = True
            End If
        Loop
        ' An out-of-range index leaves the current selection and details as they were.
        If SelectedRow >= 0 And SelectedRow < dgMovieList.Rows.Count Then
            Me.dgMovieList.Rows(SelectedRow).Selected = True
            MovieIDInt = Me.dgMovieList.Rows(SelectedRow).Cells(0).Value
            ShowDetailedValues(MovieIDInt)
        End If
    End Sub

End Class
