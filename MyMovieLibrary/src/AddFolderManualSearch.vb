''' <summary>
''' Searches IMDB for the Add folder row AddFolder.ManualRowNumber; the movie chosen fills that
''' row's IMDb name (cell 3) and id (cell 5) and ticks it.
''' </summary>
Public Class AddFolderManualSearch
    ''' <summary>
    ''' Column 0 of each match is written to cell 5 and column 1 is the list text and cell 3's
    ''' value; row i of Results is entry i of lbResults, so SelectedIndex picks the row.
    ''' </summary>
    Public Results(,) As String

    Private Sub AddFolderManualSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        GroupSearch.StateCommon.Back.Color1 = Main.SkinInactive1Color
        tbSearch.Text = AddFolder.dgFilelist.Rows(AddFolder.ManualRowNumber).Cells(2).Value
        tbSearch.Select()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        lbResults.Items.Clear()
        btnOK.Enabled = False
        GroupSearch.ValuesSecondary.Heading = "Searching IMDB..."
        ' DoEvents lets the cleared list and the new heading paint before SearchForMovies holds up
        ' the window.
        Application.DoEvents()
        Results = IMDB.SearchForMovies(tbSearch.Text)
        ' A single match comes back as its whole title page, which holds its id and title.
        If Results.GetLength(0) > 0 AndAlso Results(0, 0) = "ResultPage" Then
            Dim movie As List(Of String) = IMDB.GetMovieInformation(1, Results(0, 1))
            ' The entry is rewritten in place so the loop below lists it like any other match,
            ' shown as movie(0) followed by movie(1) in parentheses.
            Results(0, 0) = movie(7)
            Results(0, 1) = movie(0) & " (" & movie(1) & ")"
        End If
        For i = 0 To Results.GetLength(0) - 1
            lbResults.Items.Add(Results(i, 1))
        Next
        If lbResults.Items.Count = 0 Then
            GroupSearch.ValuesSecondary.Heading = "No movies were found. Edit the name and search again."
        Else
            ' Selecting the first match keeps SelectedIndex at 0 or above whenever OK is enabled,
            ' which btnOK_Click needs to index Results.
            lbResults.SelectedIndex = 0
            btnOK.Enabled = True
            GroupSearch.ValuesSecondary.Heading = "Select the movie and click 'OK'."
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim row As DataGridViewRow = AddFolder.dgFilelist.Rows(AddFolder.ManualRowNumber)
        row.Cells(3).Value = Results(lbResults.SelectedIndex, 1)
        row.Cells(3).Style = New DataGridViewCellStyle
        row.Cells(5).Value = Results(lbResults.SelectedIndex, 0)
        row.Cells(0).Value = True
        Dim NotFound As Boolean = False
        ' The button is enabled only once no row's cell 3 still reads "Movie not found!"; this row
        ' was just overwritten, so only the other rows can keep it disabled.
        For Each other As DataGridViewRow In AddFolder.dgFilelist.Rows
            If other.Cells(3).Value = "Movie not found!" Then NotFound = True
        Next
        AddFolder.btnGetInfo.Enabled = Not NotFound
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
