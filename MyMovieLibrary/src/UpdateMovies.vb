''' <summary>
''' Lets the user tick movies and fields, then overwrite those fields in Main's Movies table, either
''' with data fetched through the IMDB class or with values typed into the field grid. Load fills
''' two grids from the table: one row per movie, and one row per column from column 1 onward. Both
''' update handlers follow the same path. They count the ticked movies to size the progress bar and
''' disable the controls. For each ticked movie they find the dataset row whose column 0 matches the
''' grid's key, write the ticked fields, then call the adapter's Update followed by Fill. A Finally
''' block re-enables the controls afterwards.
''' </summary>
Public Class UpdateMovies
    Private Sub UpdateMovies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Colours come from Main's skin settings, so the form matches the rest of the program.
        Me.BackColor = Main.SkinBackColor
        Me.dgListOfMovies.StateCommon.Background.Color1 = Main.SkinInactive1Color
        Me.GroupMoviesToUpdate.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.GroupWhatToChange.StateCommon.Back.Color1 = Main.SkinInactive1Color

        ' Cell 1 keeps the movie's column 0 value; both update handlers match it against the
        ' dataset to find the row to change.
        For count = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
            ' The tick cell starts as a Boolean, so it is drawn ticked.
            ' The name cell shows column 1 with column 2 in brackets.
            Me.dgListOfMovies.Rows.Add(New Object() {True, Main.LibraryDataSet.Movies.Rows(count).Item(0), Main.LibraryDataSet.Movies.Rows(count).Item(1) & " (" & Main.LibraryDataSet.Movies.Rows(count).Item(2) & ")"})
        Next
        ' Starting at 1 skips column 0, so field row n stands for dataset column n+1; for example,
        ' row 0 is column 1, row 9 is column 10 and row 13 is column 14. The third cell starts
        ' empty and is the value the Save handler writes.
        For count = 1 To Main.LibraryDataSet.Movies.Columns.Count - 1
            Me.dgFieldsToUpdate.Rows.Add(New Object() {True, Main.LibraryDataSet.Movies.Columns(count).ColumnName, "", "1"})
        Next
    End Sub

    ''' <summary>
    ''' Ticks every movie.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup1.Click
        For rows = 0 To Me.dgListOfMovies.Rows.Count - 1
            Me.dgListOfMovies.Rows(rows).Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Unticks every movie.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup2.Click
        For rows = 0 To Me.dgListOfMovies.Rows.Count - 1
            Me.dgListOfMovies.Rows(rows).Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Ticks every field.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup3.Click
        For rows = 0 To Me.dgFieldsToUpdate.Rows.Count - 1
            Me.dgFieldsToUpdate.Rows(rows).Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Unticks every field.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup4.Click
        For rows = 0 To Me.dgFieldsToUpdate.Rows.Count - 1
            Me.dgFieldsToUpdate.Rows(rows).Cells(0).Value = False
        Next
    End Sub

    Private Sub btnGetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetInfo.Click
        Dim result As DialogResult = MessageBox.Show("This will update all selected fields for all selected movies from IMDB. Only movies with IMDB ID will be updated. The exsisting values will be overwritten. Do you want to continue?", "Update from IMDB?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim countMovies As Integer = 0
            ' Ticked movies without an ID in column 8 are still counted here, so the bar may not
            ' reach this maximum inside the loop.
            For countRows = 0 To Me.dgListOfMovies.Rows.Count - 1
                ' A tick cell holds a Boolean, from Load or from a click.
                If Me.dgListOfMovies.Rows(countRows).Cells(0).Value = True Then
                    countMovies = countMovies + 1
                End If
            Next
            ' Controls stay disabled while the loop calls Application.DoEvents, so a click cannot
            ' start a second run mid-update.
            Me.GroupMoviesToUpdate.Enabled = False
            Me.GroupWhatToChange.Enabled = False
            Me.btnCancel.Enabled = False
            Me.btnGetInfo.Enabled = False
            Me.btnSave.Enabled = False

            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Maximum = countMovies
            Me.ProgressBar1.Value = 0
            Me.PanelProgress.Show()

            Dim info As New List(Of String)
            Dim urlId As String = ""
            Dim index As String = ""
            Try
                For countRows = 0 To Me.dgListOfMovies.Rows.Count - 1
                    If Me.dgListOfMovies.Rows(countRows).Cells(0).Value = True Then
                        Me.lbStatus.Text = "Updating '" & Me.dgListOfMovies.Rows(countRows).Cells(2).Value & "'. Please wait..."
                        ' Lets the label repaint before the slow fetch starts.
                        Application.DoEvents()
                        urlId = ""
                        index = ""
                        ' Linear scan over the whole table; if several rows share the key, the
                        ' last one wins. If none matches, urlId stays empty and the movie is
                        ' skipped.
                        For countValue = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                            If Main.LibraryDataSet.Movies.Rows(countValue).Item(0) = Me.dgListOfMovies.Rows(countRows).Cells(1).Value Then
                                urlId = Main.LibraryDataSet.Movies.Rows(countValue).Item(8)
                                index = countValue
                            End If
                        Next
                        ' Only movies with a non-empty column 8 are fetched; skipped movies do not
                        ' advance the bar.
                        If urlId <> "" Then
                            info.Clear()
                            ' The returned list is read by position: entries 0–6 go to columns
                            ' 1–7, entries 7 and 8 go to the cover lookup, and entry 9 goes to
                            ' column 14.
                            info = IMDB.GetMovieInformation(0, urlId)
                            ' Swaps the decimal point for a comma, so "7.5" becomes "7,5".
                            info(4) = info(4).Replace(".", ",")
                            ' An empty entry 9 becomes 0, so column 14 is never given an empty
                            ' string.
                            If info(9) = "" Then
                                info(9) = 0
                            End If
                            Dim row As LibraryDataSet.MoviesRow
                            row = CType(Main.LibraryDataSet.Movies.Rows(index), LibraryDataSet.MoviesRow)
                            ' Field row count maps to column count+1, so ticking field row 2
                            ' writes info(2) into column 3.
                            For count = 0 To 6
                                If Me.dgFieldsToUpdate.Rows(count).Cells(0).Value = True Then
                                    row(count + 1) = info(count)
                                End If
                            Next
                            ' Field row 13 is column 14 by the Load mapping.
                            If Me.dgFieldsToUpdate.Rows(13).Cells(0).Value = True Then
                                row(14) = info(9)
                            End If
                            ' Field row 9 is column 10, the cover image name. When the lookup
                            ' returns "NoCover", the stored name is kept.
                            If Me.dgFieldsToUpdate.Rows(9).Cells(0).Value = True Then
                                Dim imagename As String = IMDB.GetMovieCover(info(7), info(8))
                                If imagename = "NoCover" Then
                                Else
                                    row(10) = imagename
                                End If
                            End If
                            ' Each movie is written to the database straight away. Fill then
                            ' reloads the table, which is why the key scan runs again for every
                            ' movie instead of reusing earlier positions.
                            Main.MoviesTableAdapter.Update(row)
                            'Update Datagridview
                            Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
                            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                            Application.DoEvents()
                        End If
                    End If
                Next
                ' Forces the bar to full even when some movies were skipped. The 500 ms sleep
                ' keeps it visible before the panel hides, but it blocks the UI.
                Me.ProgressBar1.Value = countMovies
                Application.DoEvents()
                Threading.Thread.Sleep(500)
            Finally
                'Unhide controls
                Me.GroupMoviesToUpdate.Enabled = True
                Me.GroupWhatToChange.Enabled = True
                Me.btnCancel.Enabled = True
                Me.btnGetInfo.Enabled = True
                Me.btnSave.Enabled = True
                ' Because it is in Finally, the panel hides and the controls return even if a
                ' fetch or update throws; the exception still propagates.
                Me.PanelProgress.Hide()
            End Try
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Same flow as the IMDB update, but the values come from the third cell of the field grid
        ' and no ID is required.
        Dim result As DialogResult = MessageBox.Show("This will update all selected fields for all selected movies from the 'New Value' column. The exsisting values will be overwritten. Do you want to continue?", "Update from IMDB?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim countMovies As Integer = 0
            For countRows = 0 To Me.dgListOfMovies.Rows.Count - 1
                If Me.dgListOfMovies.Rows(countRows).Cells(0).Value = True Then
                    countMovies = countMovies + 1
                End If
            Next
            Me.GroupMoviesToUpdate.Enabled = False
            Me.GroupWhatToChange.Enabled = False
            Me.btnCancel.Enabled = False
            Me.btnGetInfo.Enabled = False
            Me.btnSave.Enabled = False

            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Maximum = countMovies
            Me.ProgressBar1.Value = 0
            Me.PanelProgress.Show()

            Dim index As String = ""
            Try
                For countRows = 0 To Me.dgListOfMovies.Rows.Count - 1
                    If Me.dgListOfMovies.Rows(countRows).Cells(0).Value = True Then
                        Me.lbStatus.Text = "Updating '" & Me.dgListOfMovies.Rows(countRows).Cells(2).Value & "'. Please wait..."
                        Application.DoEvents()
                        index = ""
                        ' Same last-match-wins scan as the IMDB handler, repeated per movie
                        ' because Fill reloads the table.
                        For countValue = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                            If Main.LibraryDataSet.Movies.Rows(countValue).Item(0) = Me.dgListOfMovies.Rows(countRows).Cells(1).Value Then
                                index = countValue
                            End If
                        Next

                        Dim row As LibraryDataSet.MoviesRow
                        row = CType(Main.LibraryDataSet.Movies.Rows(index), LibraryDataSet.MoviesRow)
                        ' Only field rows 0–6, that is columns 1–7, are written here; ticks on
                        ' later field rows have no effect in this handler.
                        For count = 0 To 6
                            If Me.dgFieldsToUpdate.Rows(count).Cells(0).Value = True Then
                                ' The value comes from the field row's third cell, which Load sets
                                ' to an empty string until the user edits it.
                                row(count + 1) = Me.dgFieldsToUpdate.Rows(count).Cells(2).Value
                            End If
                        Next
                        ' Written per movie, so a later failure leaves the earlier movies already
                        ' saved.
                        Main.MoviesTableAdapter.Update(row)
                        'Update Datagridview
                        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
                        ' Every ticked movie advances the bar here, so it reaches the maximum
                        ' without the forced set below.
                        Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                        Application.DoEvents()
                    End If
                Next
                Me.ProgressBar1.Value = countMovies
                Application.DoEvents()
                Threading.Thread.Sleep(500)
            Finally
                'Unhide controls
                Me.GroupMoviesToUpdate.Enabled = True
                Me.GroupWhatToChange.Enabled = True
                Me.btnCancel.Enabled = True
                Me.btnGetInfo.Enabled = True
                Me.btnSave.Enabled = True
                Me.PanelProgress.Hide()
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Updates are saved as each movie is processed, so closing does not undo any of them.
        Me.Close()
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the help page in the default handler for the link.
        Process.Start("http://moviehelp.example/mymovielibrary/help.php#Update movie information")
    End Sub
End Class
