''' <summary>Writes the Movies table, with its schema, to an XML file that Import reads back.</summary>
Public Class Export
    Private Sub Export_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        GroupExport.StateCommon.Back.Color1 = Main.SkinInactive1Color
        ' The default target is a fixed name in My Documents; Browse or typing replaces it, and
        ' btnExport_Click writes to whatever the box holds.
        tbFile.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MyMovieLibraryMovies.xml"
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If FileDialog1.ShowDialog() = DialogResult.OK Then tbFile.Text = FileDialog1.FileName
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' WriteSchema puts the column names and types in the file, so Import's ReadXml rebuilds a
        ' table named "Movies", the name its check looks for.
        Main.LibraryDataSet.Movies.WriteXml(tbFile.Text, XmlWriteMode.WriteSchema)
        MessageBox.Show(Main.LibraryDataSet.Movies.Rows.Count & " movies were exported to '" & tbFile.Text & "'", "Export completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
