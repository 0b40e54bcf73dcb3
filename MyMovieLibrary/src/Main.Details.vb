' Fills the movie details panel of the Main form from the LibraryDataSet.Movies table.
' ShowDetailedValues takes a movie key and finds the row whose first column equals it. It then
' copies that row's columns into the title, genre, actor, director, media and location labels, the
' plot and notes boxes, ten star picture boxes and the cover picture. It also sets the form-level
' SelectedMoviePath and SelectedIMDBid and enables btnPlayMovie and btnIMDB only when those
' columns hold text, so both fields always describe the movie shown last. Every column is read by
' position, so the Movies table must keep the column order these indexes assume.
Imports ComponentFactory.Krypton.Toolkit
Imports MRG.Controls.UI
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Main

    ''' <summary>
    ''' Shows the movie whose column 0 equals RowID. The search keeps the last matching index, so
    ''' with duplicate keys the later row wins. If nothing matches, RowNumber keeps its default of 0
    ''' and the first row's details are shown. If the table has no rows, the first row access
    ''' throws. Every output control is assigned on each path, including null columns, so nothing
    ''' from a previously shown movie stays on screen.
    ''' </summary>
    Sub ShowDetailedValues(ByVal RowID As Integer)
        ' Editing and deleting become available as soon as any movie is displayed. They are not
        ' tied to which columns are filled.
        btnEditMovie.Enabled = True
        btnDelete.Enabled = True
        Dim i = 0
        Dim RowNumber As Integer
        ' The loop does not stop at the first match, so it always scans the whole table. The cost
        ' grows with the number of movies.
        For i = 0 To LibraryDataSet.Movies.Rows.Count - 1
            If LibraryDataSet.Movies.Rows(i).Item(0) = RowID Then
                RowNumber = i
            End If
        Next

        ' Column 1 is always shown. Column 2 is added in parentheses only when it is not null. For
        ' example, a name of "Heat" with 1995 in column 2 gives "Heat (1995)", while a null column
        ' 2 gives just "Heat".
        If LibraryDataSet.Movies.Rows(RowNumber).Item(2).Equals(DBNull.Value) Then
            lbName.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(1)
        Else
            lbName.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(1) & " (" & LibraryDataSet.Movies.Rows(RowNumber).Item(2) & ")"
        End If

        ' Column 5 holds the rating. A null value falls to the outer Else, and a value that
        ' IsNumeric rejects falls to the inner Else. Both show "no rating" with ten empty stars,
        ' so the star images are never left from an earlier movie.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(5).Equals(DBNull.Value) Then
            If IsNumeric(LibraryDataSet.Movies.Rows(RowNumber).Item(5)) = True Then

                ' The current culture's decimal separator decides how the stored text is
                ' normalised before parsing. Convert.ToDecimal below also parses with the current
                ' culture.
                Dim dec As Char = CChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                Dim rating As String
                Dim value As Decimal

                ' When the culture uses a dot, commas are turned into dots so "7,5" becomes "7.5"
                ' and parses as 7.5. Without this step, a dot culture would read the comma as a
                ' group separator and turn "7,5" into 75. With any other separator the text is
                ' passed through unchanged.
                If CStr(dec) = "." Then
                    rating = LibraryDataSet.Movies.Rows(RowNumber).Item(5).ToString.Replace(",", ".")
                Else
                    rating = LibraryDataSet.Movies.Rows(RowNumber).Item(5).ToString
                End If

                value = Convert.ToDecimal(rating)
                ' The label shows the column's raw value, not the normalised string. A stored
                ' "7,5" is therefore displayed as "7,5/10" even though the stars are drawn from
                ' 7.5.
                lbRating.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(5) & "/10"

                ' Each star covers one point. A star is full (rating1) once the value reaches its
                ' number, and half (rating0_1) once the value is at least half a point past the
                ' previous whole number. For example, 7.5 gives seven full stars, a half eighth
                ' star and two empty ones. The bands do not overlap, so at most one block runs. A
                ' value below 0.5 shows ten empty stars.
                If value < 0.5 Then
                    pbR1.Image = My.Resources.rating0
                    pbR2.Image = My.Resources.rating0
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                ' Each band is half-open, from its lower bound up to but not including the upper
                ' one. So 1.0 lands in the next band with a full first star rather than in this
                ' half-star band.
                If value >= 0.5 And value < 1 Then
                    pbR1.Image = My.Resources.rating0_1
                    pbR2.Image = My.Resources.rating0
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 1 And value < 1.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating0
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 1.5 And value < 2 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating0_1
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 2 And value < 2.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 2.5 And value < 3 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating0_1
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 3 And value < 3.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 3.5 And value < 4 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating0_1
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 4 And value < 4.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 4.5 And value < 5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating0_1
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 5 And value < 5.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0

                End If
                If value >= 5.5 And value < 6 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating0_1
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0

                End If
                If value >= 6 And value < 6.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0

                End If
                If value >= 6.5 And value < 7 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating0_1
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0

                End If
                If value >= 7 And value < 7.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0

                End If
                If value >= 7.5 And value < 8 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating0_1
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0

                End If
                If value >= 8 And value < 8.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 8.5 And value < 9 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating0_1
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 9 And value < 9.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating1
                    pbR10.Image = My.Resources.rating0
                End If
                If value >= 9.5 And value < 10 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating1
                    pbR10.Image = My.Resources.rating0_1
                End If
                ' Any value of 10 or above fills all ten stars. A rating above 10 still draws the
                ' same as exactly 10, while the label shows the real number.
                If value >= 10 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating1
                    pbR10.Image = My.Resources.rating1
                End If

            Else
                ' This branch covers text in column 5 that is not numeric. It shows the same "no
                ' rating" state as a null column.
                lbRating.Text = "no rating"
                pbR1.Image = My.Resources.rating0
                pbR2.Image = My.Resources.rating0
                pbR3.Image = My.Resources.rating0
                pbR4.Image = My.Resources.rating0
                pbR5.Image = My.Resources.rating0
                pbR6.Image = My.Resources.rating0
                pbR7.Image = My.Resources.rating0
                pbR8.Image = My.Resources.rating0
                pbR9.Image = My.Resources.rating0
                pbR10.Image = My.Resources.rating0
            End If
        Else
            ' This branch handles a null rating. The ten stars are reset here as well so a
            ' previous movie's stars do not remain.
            lbRating.Text = "no rating"
            pbR1.Image = My.Resources.rating0
            pbR2.Image = My.Resources.rating0
            pbR3.Image = My.Resources.rating0
            pbR4.Image = My.Resources.rating0
            pbR5.Image = My.Resources.rating0
            pbR6.Image = My.Resources.rating0
            pbR7.Image = My.Resources.rating0
            pbR8.Image = My.Resources.rating0
            pbR9.Image = My.Resources.rating0
            pbR10.Image = My.Resources.rating0
        End If


        ' Column 10 holds a cover image path relative to DataPath. The two are joined by plain
        ' string concatenation, so the separator between them must already be at the end of
        ' DataPath or at the start of the stored path.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(10).Equals(DBNull.Value) Then
            Dim path2 As String = LibraryDataSet.Movies.Rows(RowNumber).Item(10)

            If My.Computer.FileSystem.FileExists(DataPath & path2) Then
                ' The image is read through a stream and then copied into a new Bitmap. The copy
                ' no longer depends on the stream, so the file can be closed when the Using block
                ' ends. A Bitmap created straight from a stream needs that stream to stay open for
                ' as long as the image is used.
                Using fs As New System.IO.FileStream(DataPath & path2, FileMode.Open, FileAccess.Read)
                    PictureBox1.Image = New Bitmap(Bitmap.FromStream(fs))
                    fs.Close()
                End Using
            Else
                ' If the cover file is missing on disk, the bundled cover resource is shown
                ' instead. A null path in column 10 gets the same placeholder below.
                PictureBox1.Image = My.Resources.cover
            End If
        Else
            PictureBox1.Image = My.Resources.cover
        End If

        ' Columns 3, 6, 7, 11, 13, 4 and 12 all follow the same pattern. A non-null value is shown
        ' as it is, and a null value becomes an empty string so the previous movie's text is
        ' cleared.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(3).Equals(DBNull.Value) Then
            lbGenre.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(3)
        Else
            lbGenre.Text = ""
        End If

        ' Column 6 goes to the actor label and is shown exactly as stored.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(6).Equals(DBNull.Value) Then
            lbActor.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(6)
        Else
            lbActor.Text = ""
        End If

        ' Column 7 goes to the director label.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(7).Equals(DBNull.Value) Then
            lbDirector.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(7)
        Else
            lbDirector.Text = ""
        End If

        ' Column 11 goes to the media label.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(11).Equals(DBNull.Value) Then
            lbMedia.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(11)
        Else
            lbMedia.Text = ""
        End If

        ' Column 13 goes to the location label.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(13).Equals(DBNull.Value) Then
            lbLocation.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(13)
        Else
            lbLocation.Text = ""
        End If

        ' Column 4 fills the plot text box. It is cleared when null so a long plot from the last
        ' movie does not linger.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(4).Equals(DBNull.Value) Then
            tbPlot.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(4)
        Else
            tbPlot.Text = ""
        End If

        ' Column 12 fills the notes text box under the same null rule.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(12).Equals(DBNull.Value) Then
            tbNotes.Text = LibraryDataSet.Movies.Rows(RowNumber).Item(12)
        Else
            tbNotes.Text = ""
        End If

        ' Column 9 is the movie file path. Null and an empty string are handled alike: both
        ' disable btnPlayMovie and set SelectedMoviePath to "". The IsDBNull check comes first
        ' because comparing DBNull with "" would fail.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(9).Equals(DBNull.Value) Then
            If LibraryDataSet.Movies.Rows(RowNumber).Item(9) = "" Then
                btnPlayMovie.Enabled = False
                SelectedMoviePath = ""
            Else
                btnPlayMovie.Enabled = True
                ' Any non-empty text enables playing. Whether the file actually exists is not
                ' checked here.
                SelectedMoviePath = LibraryDataSet.Movies.Rows(RowNumber).Item(9)
            End If
        Else
            btnPlayMovie.Enabled = False
            SelectedMoviePath = ""
        End If

        ' Column 8 works like column 9. Null or empty text disables btnIMDB and clears
        ' SelectedIMDBid, and other text enables the button and stores the value exactly as it is.
        If Not LibraryDataSet.Movies.Rows(RowNumber).Item(8).Equals(DBNull.Value) Then
            If LibraryDataSet.Movies.Rows(RowNumber).Item(8) = "" Then
                btnIMDB.Enabled = False
                SelectedIMDBid = ""
            Else
                btnIMDB.Enabled = True
                SelectedIMDBid = LibraryDataSet.Movies.Rows(RowNumber).Item(8)
            End If
        Else
            btnIMDB.Enabled = False
            SelectedIMDBid = ""
        End If
    End Sub

End Class
