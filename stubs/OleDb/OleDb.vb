' A stand-in for the Jet OLEDB provider (System.Data.OleDb on "Provider=Microsoft.Jet.OLEDB.4.0"),
' handing on to SQLite through Mono.Data.Sqlite: Mono has no OleDb, and the .mdb files are SQLite
' database files. It holds only the members that the programs and the table adapters call.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As Global.Mono.Data.Sqlite.SqliteConnection

        ''' <summary>
        ''' Takes the connection string's Data Source, with |DataDirectory| read from the AppDomain's
        ''' "DataDirectory" data (else the base directory) and \ turned into /. Opening a missing file
        ''' fails, as with Jet, instead of creating it.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim source As String = Global.System.Text.RegularExpressions.Regex.Match(connectionString, "Data Source=([^;]*)", Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            Dim dataDirectory As String = If(AppDomain.CurrentDomain.GetData("DataDirectory"), AppDomain.CurrentDomain.BaseDirectory)
            Sqlite = New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & source.Replace("|DataDirectory|", dataDirectory).Replace("\", "/") & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Try
                Sqlite.Open()
            Catch ex As Global.Mono.Data.Sqlite.SqliteException
                Throw New OleDbException(ex)
            End Try
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly Sqlite As Global.Mono.Data.Sqlite.SqliteCommand

        ''' <summary>
        ''' Takes the Jet spellings of the given SQL: "Delete * From" loses its *, and a value in double
        ''' quotes ("Layout") becomes a string in single quotes.
        ''' </summary>
        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            sql = Global.System.Text.RegularExpressions.Regex.Replace(sql, "\bDelete\s+\*\s*From\b", "Delete From", Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            sql = Global.System.Text.RegularExpressions.Regex.Replace(sql, "'(?:[^']|'')*'|""((?:[^""]|"""")*)""",
                Function(m) If(m.Groups(1).Success, "'" & m.Groups(1).Value.Replace("""""", """").Replace("'", "''") & "'", m.Value))
            Sqlite = New Global.Mono.Data.Sqlite.SqliteCommand(sql, connection.Sqlite)
        End Sub

        ''' <summary>Values for the ? marks of the SQL, in order.</summary>
        Public ReadOnly Property Parameters As Global.Mono.Data.Sqlite.SqliteParameterCollection
            Get
                Return Sqlite.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return OleDbException.Wrap(Function() Sqlite.ExecuteNonQuery())
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(OleDbException.Wrap(Function() Sqlite.ExecuteReader()))
        End Function

        Public Function ExecuteScalar() As Object
            Return OleDbException.Wrap(Function() Sqlite.ExecuteScalar())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Sqlite As Global.Mono.Data.Sqlite.SqliteDataReader

        Friend Sub New(ByVal reader As Global.Mono.Data.Sqlite.SqliteDataReader)
            Sqlite = reader
        End Sub

        Public Function Read() As Boolean
            Return Sqlite.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Sqlite.GetValue(ordinal)
            End Get
        End Property
    End Class

    ''' <summary>What the code catches when the database fails: it carries SQLite's message.</summary>
    Public NotInheritable Class OleDbException
        Inherits Global.System.Data.Common.DbException

        Friend Sub New(ByVal inner As Exception)
            MyBase.New(inner.Message, inner)
        End Sub

        Friend Shared Function Wrap(Of T)(ByVal sqliteCall As Func(Of T)) As T
            Try
                Return sqliteCall()
            Catch ex As Global.Mono.Data.Sqlite.SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function
    End Class
End Namespace
