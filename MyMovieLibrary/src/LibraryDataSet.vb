''' <summary>
''' The typed dataset of Library.mdb: the Movies, Settings and FilenameConversion tables, whose
''' columns the forms read by position, so their order is fixed.
''' </summary>
<Serializable()>
Partial Public Class LibraryDataSet
    Inherits DataSet

    ''' <summary>
    ''' Each instance gets its own three tables from these initializers, which run before the
    ''' constructor body adds them to Tables.
    ''' </summary>
    Public ReadOnly Property Movies As New MoviesDataTable()
    Public ReadOnly Property Settings As New SettingsDataTable()
    Public ReadOnly Property FilenameConversion As New FilenameConversionDataTable()

    Public Sub New()
        DataSetName = "LibraryDataSet"
        ' The tables are registered under the names passed to their constructors, so a lookup by
        ' name such as Tables("Movies") finds these same objects.
        Tables.Add(Movies)
        Tables.Add(Settings)
        Tables.Add(FilenameConversion)
    End Sub

    ''' <summary>Adds the ID column that the database numbers, then the given columns.</summary>
    Private Shared Sub AddColumns(ByVal table As DataTable, ByVal ParamArray columns As Object())
        ' ID is column 0 of every table, so the given columns start at index 1; in Movies that
        ' makes Name 1, Release Year 2, Genre 3, Filepath 9, Cover 10 and TimesPlayed 16, the
        ' positions the forms read with Item(n).
        Dim id As DataColumn = table.Columns.Add("ID", GetType(Integer))
        ' New rows get temporary negative IDs until the database gives them theirs on Update.
        id.AutoIncrement = True : id.AutoIncrementSeed = -1 : id.AutoIncrementStep = -1
        ' With ID as primary key the table refuses two rows with the same ID, and Fill matches
        ' incoming rows to existing ones by that ID.
        table.PrimaryKey = New DataColumn() {id}
        ' Columns come as name and type pairs, so i steps by 2; e.g. "Before", String, "After",
        ' String adds Before at index 1 and After at 2. An odd count leaves a name with no type
        ' and columns(i + 1) throws.
        For i = 0 To columns.Length - 1 Step 2
            table.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Type))
        Next
    End Sub

    Public Class MoviesDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("Movies")
            ' The order of these pairs fixes every column index after ID, so inserting or moving
            ' one shifts the positions the forms read. Duration and TimesPlayed are Integer, Added
            ' and LastPlayed Date, and all the others, Release Year included, are String.
            AddColumns(Me, "Name", GetType(String), "Release Year", GetType(String), "Genre", GetType(String),
                       "Plot", GetType(String), "Rating", GetType(String), "Actors", GetType(String),
                       "Director", GetType(String), "IMDB ID", GetType(String), "Filepath", GetType(String),
                       "Cover", GetType(String), "Media", GetType(String), "Notes", GetType(String),
                       "Location", GetType(String), "Duration", GetType(Integer), "Added", GetType(Date),
                       "TimesPlayed", GetType(Integer), "LastPlayed", GetType(Date))
        End Sub
        ''' <summary>
        ''' NewRow builds its row through NewRowFromBuilder below, so the cast always holds; the row
        ''' already has its temporary negative ID and stays detached until Rows.Add.
        ''' </summary>
        Public Function NewMoviesRow() As MoviesRow
            Return CType(NewRow(), MoviesRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Overriding this makes every row the table creates, those added by Fill and ReadXml
            ' included, a MoviesRow, so the CType casts in the forms succeed.
            Return New MoviesRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Type
            Return GetType(MoviesRow)
        End Function
    End Class

    Public Class SettingsDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("Settings")
            AddColumns(Me, "SettingsVariable", GetType(String), "SettingsValue", GetType(String))
        End Sub
        Public Function NewSettingsRow() As SettingsRow
            Return CType(NewRow(), SettingsRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SettingsRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Type
            Return GetType(SettingsRow)
        End Function
    End Class

    ''' <summary>
    ''' Without the overrides the other two tables have, its rows are plain DataRow objects, read by
    ''' column name or index.
    ''' </summary>
    Public Class FilenameConversionDataTable
        Inherits DataTable
        Public Sub New()
            MyBase.New("FilenameConversion")
            AddColumns(Me, "Before", GetType(String), "After", GetType(String))
        End Sub
    End Class

    ''' <summary>A row whose typed properties throw StrongTypingException on a null column.</summary>
    Public Class TypedRow
        Inherits DataRow
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
        ''' <summary>
        ''' IsNull is checked before the cast, so a DBNull value raises StrongTypingException naming
        ''' the column and table rather than an InvalidCastException; DirectCast needs the stored
        ''' value to be exactly T, which holds because each column was created with the matching
        ''' type.
        ''' </summary>
        Protected Function GetValue(Of T)(ByVal column As String) As T
            If IsNull(column) Then Throw New StrongTypingException("The value for column '" & column & "' in table '" & Table.TableName & "' is DBNull.", Nothing)
            Return DirectCast(Me(column), T)
        End Function
    End Class

    Public Class MoviesRow
        Inherits TypedRow
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
        ''' <summary>
        ''' Each property reads and writes its column by name, so a column renamed in the AddColumns
        ''' call has to be renamed in its property too.
        ''' </summary>
        Public Property Name As String
            Get
                Return GetValue(Of String)("Name")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property
        Public Property Release_Year As String
            Get
                Return GetValue(Of String)("Release Year")
            End Get
            Set(ByVal value As String)
                Me("Release Year") = value
            End Set
        End Property
        Public Property Genre As String
            Get
                Return GetValue(Of String)("Genre")
            End Get
            Set(ByVal value As String)
                Me("Genre") = value
            End Set
        End Property
        Public Property Plot As String
            Get
                Return GetValue(Of String)("Plot")
            End Get
            Set(ByVal value As String)
                Me("Plot") = value
            End Set
        End Property
        Public Property Rating As String
            Get
                Return GetValue(Of String)("Rating")
            End Get
            Set(ByVal value As String)
                Me("Rating") = value
            End Set
        End Property
        Public Property Actors As String
            Get
                Return GetValue(Of String)("Actors")
            End Get
            Set(ByVal value As String)
                Me("Actors") = value
            End Set
        End Property
        Public Property Director As String
            Get
                Return GetValue(Of String)("Director")
            End Get
            Set(ByVal value As String)
                Me("Director") = value
            End Set
        End Property
        Public Property IMDB_ID As String
            Get
                Return GetValue(Of String)("IMDB ID")
            End Get
            Set(ByVal value As String)
                Me("IMDB ID") = value
            End Set
        End Property
        Public Property Filepath As String
            Get
                Return GetValue(Of String)("Filepath")
            End Get
            Set(ByVal value As String)
                Me("Filepath") = value
            End Set
        End Property
        Public Property Cover As String
            Get
                Return GetValue(Of String)("Cover")
            End Get
            Set(ByVal value As String)
                Me("Cover") = value
            End Set
        End Property
        Public Property Media As String
            Get
                Return GetValue(Of String)("Media")
            End Get
            Set(ByVal value As String)
                Me("Media") = value
            End Set
        End Property
        Public Property Notes As String
            Get
                Return GetValue(Of String)("Notes")
            End Get
            Set(ByVal value As String)
                Me("Notes") = value
            End Set
        End Property
        Public Property Location As String
            Get
                Return GetValue(Of String)("Location")
            End Get
            Set(ByVal value As String)
                Me("Location") = value
            End Set
        End Property
        ''' <summary>
        ''' Duration is an Integer column, so reading it from a row without a value throws, as the
        ''' String properties do, rather than returning 0.
        ''' </summary>
        Public Property Duration As Integer
            Get
                Return GetValue(Of Integer)("Duration")
            End Get
            Set(ByVal value As Integer)
                Me("Duration") = value
            End Set
        End Property
        ''' <summary>
        ''' Added holds a Date; a row without one throws on read, so a caller has to test IsNull
        ''' first, as Main does for TimesPlayed.
        ''' </summary>
        Public Property Added As Date
            Get
                Return GetValue(Of Date)("Added")
            End Get
            Set(ByVal value As Date)
                Me("Added") = value
            End Set
        End Property
        Public Property TimesPlayed As Integer
            Get
                Return GetValue(Of Integer)("TimesPlayed")
            End Get
            Set(ByVal value As Integer)
                Me("TimesPlayed") = value
            End Set
        End Property
        ''' <summary>
        ''' LastPlayed is a full Date, though the play handler stores only its date part.
        ''' </summary>
        Public Property LastPlayed As Date
            Get
                Return GetValue(Of Date)("LastPlayed")
            End Get
            Set(ByVal value As Date)
                Me("LastPlayed") = value
            End Set
        End Property
    End Class

    Public Class SettingsRow
        Inherits TypedRow
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
        ''' <summary>
        ''' Each Settings row pairs a setting's name with its value, both as text.
        ''' </summary>
        Public Property SettingsVariable As String
            Get
                Return GetValue(Of String)("SettingsVariable")
            End Get
            Set(ByVal value As String)
                Me("SettingsVariable") = value
            End Set
        End Property
        Public Property SettingsValue As String
            Get
                Return GetValue(Of String)("SettingsValue")
            End Get
            Set(ByVal value As String)
                Me("SettingsValue") = value
            End Set
        End Property
    End Class
End Class

Namespace LibraryDataSetTableAdapters

    ''' <summary>
    ''' Fills one table of Library.mdb and writes its inserted, changed and deleted rows back,
    ''' through the connection whose ConnectionString the forms set.
    ''' </summary>
    Public Class LibraryTableAdapter
        Inherits System.ComponentModel.Component
        ''' <summary>
        ''' The name is pasted into "SELECT * FROM " as it stands; each subclass below sets it to a
        ''' fixed table name.
        ''' </summary>
        Private ReadOnly tableName As String
        ''' <summary>
        ''' When true, Fill empties the table first, so it holds only the rows the database returns;
        ''' when false, rows whose ID already exists are refreshed in place and the rest are added.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True
        ''' <summary>
        ''' One connection per adapter, used by every OleDbDataAdapter that Adapter() builds; its
        ''' ConnectionString has to be set before Fill or Update is called.
        ''' </summary>
        Public ReadOnly Property Connection As New Global.OleDb.OleDbConnection()

        Protected Sub New(ByVal tableName As String)
            Me.tableName = tableName
        End Sub

        Private Function Adapter() As Global.OleDb.OleDbDataAdapter
            ' A new adapter is built for each Fill or Update call, and none is kept between calls.
            Return New Global.OleDb.OleDbDataAdapter("SELECT * FROM " & tableName, Connection)
        End Function

        Public Function Fill(ByVal table As DataTable) As Integer
            If ClearBeforeFill Then table.Clear()
            Return Adapter().Fill(table)
        End Function
        Public Function Update(ByVal row As DataRow) As Integer
            ' Only this row's pending change is sent, e.g. the DELETE for a row just marked
            ' deleted; an unchanged row sends nothing, and the result is the number of rows
            ' affected.
            Return Adapter().Update(New DataRow() {row})
        End Function
        Public Function Update(ByVal table As DataTable) As Integer
            ' Rows still holds rows marked deleted until changes are accepted, so one call sends
            ' the table's inserts, changes and deletes together.
            Return Adapter().Update(table.Rows.Cast(Of DataRow).ToArray())
        End Function
    End Class

    Public Class MoviesTableAdapter
        Inherits LibraryTableAdapter
        Public Sub New()
            MyBase.New("Movies")
        End Sub
    End Class

    Public Class SettingsTableAdapter
        Inherits LibraryTableAdapter
        Public Sub New()
            MyBase.New("Settings")
        End Sub
    End Class

    Public Class FilenameConversionTableAdapter
        Inherits LibraryTableAdapter
        Public Sub New()
            MyBase.New("FilenameConversion")
        End Sub
    End Class

    Public Class TableAdapterManager
        Inherits System.ComponentModel.Component
        Public Enum UpdateOrderOption
            InsertUpdateDelete
            UpdateInsertDelete
        End Enum
        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property Connection As Global.OleDb.OleDbConnection
        Public Property MoviesTableAdapter As MoviesTableAdapter
        Public Property SettingsTableAdapter As SettingsTableAdapter
        Public Property FilenameConversionTableAdapter As FilenameConversionTableAdapter
        Public Property UpdateOrder As UpdateOrderOption
    End Class

End Namespace
