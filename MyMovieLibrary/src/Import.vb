''' <summary>Adds the movies of a file written by Export to the library.</summary>
Public Class Import
    Private Sub Import_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        GroupImport.StateCommon.Back.Color1 = Main.SkinInactive1Color
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If FileDialog1.ShowDialog() = DialogResult.OK Then tbFile.Text = FileDialog1.FileName
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim file As New DataSet
        ' A file that cannot be read is ignored here; it leaves the dataset without a Movies
        ' table, so the check below reports it.
        Try
            file.ReadXml(tbFile.Text)
        Catch ex As Exception
        End Try
        If Not file.Tables.Contains("Movies") Then
            MessageBox.Show("The file '" & tbFile.Text & "' is not a file of exported movies.", "Cannot import file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Every column but the ID is copied by name; the database gives the new rows their IDs.
        For Each movie As DataRow In file.Tables("Movies").Rows
            Dim row As LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.NewMoviesRow
            For Each column As DataColumn In Main.LibraryDataSet.Movies.Columns
                ' Columns missing from the file stay null and extra columns in the file are
                ' ignored; nothing checks for duplicates, so importing one file twice adds its
                ' movies twice.
                If column.ColumnName <> "ID" And movie.Table.Columns.Contains(column.ColumnName) Then row(column.ColumnName) = movie(column.ColumnName)
            Next
            Main.LibraryDataSet.Movies.Rows.Add(row)
        Next
        ' Fill after Update reloads the table from the database, so the imported rows are shown
        ' with the IDs the database gave them instead of the temporary negative ones.
        Main.MoviesTableAdapter.Update(Main.LibraryDataSet.Movies)
        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
        ' The count is the file's row count, since each row of the file became one new movie.
        MessageBox.Show(file.Tables("Movies").Rows.Count & " movies were imported.", "Import completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
