' Stand-in for the Jet (Access) OleDb engine, a Windows DLL that can't be had here. It declares
' OleDb at the global level, so the program's OleDb.X names bind here, and hands every call on to
' SQLite through Mono.Data.Sqlite: Library.mdb and EmptyLibrary.mdb are SQLite files.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace OleDb

    ''' <summary>A database error, as Jet reports it to the program.</summary>
    Public Class OleDbException
        Inherits Exception
        Public Sub New(ByVal inner As Exception)
            MyBase.New(inner.Message, inner)
        End Sub
    End Class

    ''' <summary>Opens the Data Source file of a Jet connection string; the file must exist.</summary>
    Public Class OleDbConnection
        Implements IDisposable
        Private _connectionString As String = ""
        Friend ReadOnly Inner As New SqliteConnection()

        Public Sub New()
        End Sub
        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = value
                Dim source As String = Regex.Match(value, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
                Inner.ConnectionString = "Data Source=" & source.Replace("\"c, Path.DirectorySeparatorChar) & ";FailIfMissing=True"
            End Set
        End Property

        Public Sub Open()
            Wrap(Sub() Inner.Open())
        End Sub
        Public Sub Close()
            Inner.Close()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        Friend Shared Sub Wrap(ByVal action As Action)
            Try
                action()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly inner As SqliteCommand

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            inner = New SqliteCommand(commandText, connection.Inner)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Dim reader As SqliteDataReader = Nothing
            OleDbConnection.Wrap(Sub() reader = inner.ExecuteReader())
            Return New OleDbDataReader(reader)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim count As Integer
            OleDbConnection.Wrap(Sub() count = inner.ExecuteNonQuery())
            Return count
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly inner As SqliteDataReader
        Friend Sub New(ByVal inner As SqliteDataReader)
            Me.inner = inner
        End Sub
        Public Function Read() As Boolean
            Return inner.Read()
        End Function
        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return inner.GetValue(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fills a table from a SELECT and writes a table's inserted, changed and deleted rows back,
    ''' with the INSERT, UPDATE and DELETE commands built from that SELECT.
    ''' </summary>
    Public Class OleDbDataAdapter
        Private ReadOnly selectText As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(ByVal selectText As String, ByVal connection As OleDbConnection)
            Me.selectText = selectText
            Me.connection = connection
        End Sub

        Private Function Run(Of T)(ByVal work As Func(Of SqliteDataAdapter, T)) As T
            Dim result As T
            OleDbConnection.Wrap(
                Sub()
                    Using adapter As New SqliteDataAdapter(selectText, connection.Inner)
                        Using builder As New SqliteCommandBuilder(adapter)
                            result = work(adapter)
                        End Using
                    End Using
                End Sub)
            Return result
        End Function

        Public Function Fill(ByVal table As DataTable) As Integer
            Return Run(Function(a) a.Fill(table))
        End Function
        Public Function Update(ByVal rows As DataRow()) As Integer
            Return Run(Function(a) a.Update(rows))
        End Function
    End Class

End Namespace
