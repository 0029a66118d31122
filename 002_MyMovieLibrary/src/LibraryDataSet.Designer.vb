''' <summary>
''' The typed dataset of Library.mdb, written by hand in the manner of designer code, with only the
''' members that the program uses. Columns are in the order the code reads them by index.
''' </summary>
Partial Public Class LibraryDataSet
    Inherits Global.System.Data.DataSet

    Public ReadOnly Property Movies As New MoviesDataTable
    Public ReadOnly Property Files As New FilesDataTable
    Public ReadOnly Property Lists As New ListsDataTable
    Public ReadOnly Property Settings As New SettingsDataTable
    Public ReadOnly Property FilenameConversion As New FilenameConversionDataTable
    Public ReadOnly Property Rent As New RentDataTable

    Public Sub New()
        Tables.AddRange({Movies, Files, Lists, Settings, FilenameConversion, Rent})
    End Sub

    Public Class MoviesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Movies")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("Name", GetType(String))
            Columns.Add("Release_Year", GetType(String))
            Columns.Add("Genre", GetType(String))
            Columns.Add("Plot", GetType(String))
            Columns.Add("Rating", GetType(String))
            Columns.Add("Actors", GetType(String))
            Columns.Add("Director", GetType(String))
            Columns.Add("IMDB_ID", GetType(String))
            Columns.Add("Filepath", GetType(String))
            Columns.Add("Cover", GetType(String))
            Columns.Add("Media", GetType(String))
            Columns.Add("Notes", GetType(String))
            Columns.Add("Location", GetType(String))
            Columns.Add("Duration", GetType(Integer))
            Columns.Add("Added", GetType(Date))
            Columns.Add("LastPlayed", GetType(Date))
            Columns.Add("TimesPlayed", GetType(Integer))
            Columns.Add("Lists", GetType(String))
            Columns.Add("Movie_ID", GetType(Integer))
        End Sub

        Public Function NewMoviesRow() As MoviesRow
            Return CType(NewRow(), MoviesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MoviesRow(builder)
        End Function
    End Class

    Public Class FilesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Files")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("Movie_ID", GetType(Integer))
            Columns.Add("FilePath", GetType(String))
            Columns.Add("Name", GetType(String))
            Columns.Add("Part", GetType(Integer))
            Columns.Add("Media", GetType(String))
        End Sub

        Public Function NewFilesRow() As FilesRow
            Return CType(NewRow(), FilesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FilesRow(builder)
        End Function
    End Class

    Public Class ListsDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Lists")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("Name", GetType(String))
            Columns.Add("Description", GetType(String))
        End Sub

        Public Function NewListsRow() As ListsRow
            Return CType(NewRow(), ListsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListsRow(builder)
        End Function
    End Class

    Public Class SettingsDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Settings")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("SettingsVariable", GetType(String))
            Columns.Add("SettingsValue", GetType(String))
        End Sub

        Public Function NewSettingsRow() As SettingsRow
            Return CType(NewRow(), SettingsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SettingsRow(builder)
        End Function
    End Class

    ''' <summary>The text that file names have replaced (column 1), and its replacement (column 2).</summary>
    Public Class FilenameConversionDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("FilenameConversion")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("ToReplace", GetType(String))
            Columns.Add("ReplaceWith", GetType(String))
        End Sub
    End Class

    Public Class RentDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Rent")
            Columns.Add("ID", GetType(Integer))
            Columns.Add("Movie_ID", GetType(Integer))
            Columns.Add("Status", GetType(String))
            Columns.Add("Rented_To", GetType(String))
            Columns.Add("Rented_On", GetType(Date))
            Columns.Add("Returned_On", GetType(Date))
            Columns.Add("Description", GetType(String))
        End Sub

        Public Function NewRentRow() As RentRow
            Return CType(NewRow(), RentRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RentRow(builder)
        End Function
    End Class

    ''' <summary>
    ''' Base of the typed rows. Reading a typed property of a DBNull column throws
    ''' StrongTypingException, so callers test the column for DBNull first.
    ''' </summary>
    Public MustInherit Class TypedRow
        Inherits Global.System.Data.DataRow

        Protected Sub New(ByVal builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Protected Function Typed(Of T)(ByVal column As String) As T
            If IsNull(column) Then Throw New Global.System.Data.StrongTypingException("The value for column '" & column & "' in table '" & Table.TableName & "' is DBNull.", Nothing)
            Return CType(Me(column), T)
        End Function
    End Class

    Public Class MoviesRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Name As String
            Get
                Return Typed(Of String)("Name")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property Release_Year As String
            Get
                Return Typed(Of String)("Release_Year")
            End Get
            Set(ByVal value As String)
                Me("Release_Year") = value
            End Set
        End Property

        Public Property Genre As String
            Get
                Return Typed(Of String)("Genre")
            End Get
            Set(ByVal value As String)
                Me("Genre") = value
            End Set
        End Property

        Public Property Plot As String
            Get
                Return Typed(Of String)("Plot")
            End Get
            Set(ByVal value As String)
                Me("Plot") = value
            End Set
        End Property

        Public Property Rating As String
            Get
                Return Typed(Of String)("Rating")
            End Get
            Set(ByVal value As String)
                Me("Rating") = value
            End Set
        End Property

        Public Property Actors As String
            Get
                Return Typed(Of String)("Actors")
            End Get
            Set(ByVal value As String)
                Me("Actors") = value
            End Set
        End Property

        Public Property Director As String
            Get
                Return Typed(Of String)("Director")
            End Get
            Set(ByVal value As String)
                Me("Director") = value
            End Set
        End Property

        Public Property IMDB_ID As String
            Get
                Return Typed(Of String)("IMDB_ID")
            End Get
            Set(ByVal value As String)
                Me("IMDB_ID") = value
            End Set
        End Property

        Public Property Filepath As String
            Get
                Return Typed(Of String)("Filepath")
            End Get
            Set(ByVal value As String)
                Me("Filepath") = value
            End Set
        End Property

        Public Property Cover As String
            Get
                Return Typed(Of String)("Cover")
            End Get
            Set(ByVal value As String)
                Me("Cover") = value
            End Set
        End Property

        Public Property Media As String
            Get
                Return Typed(Of String)("Media")
            End Get
            Set(ByVal value As String)
                Me("Media") = value
            End Set
        End Property

        Public Property Notes As String
            Get
                Return Typed(Of String)("Notes")
            End Get
            Set(ByVal value As String)
                Me("Notes") = value
            End Set
        End Property

        Public Property Location As String
            Get
                Return Typed(Of String)("Location")
            End Get
            Set(ByVal value As String)
                Me("Location") = value
            End Set
        End Property

        Public Property Duration As Integer
            Get
                Return Typed(Of Integer)("Duration")
            End Get
            Set(ByVal value As Integer)
                Me("Duration") = value
            End Set
        End Property

        Public Property Added As Date
            Get
                Return Typed(Of Date)("Added")
            End Get
            Set(ByVal value As Date)
                Me("Added") = value
            End Set
        End Property

        Public Property LastPlayed As Date
            Get
                Return Typed(Of Date)("LastPlayed")
            End Get
            Set(ByVal value As Date)
                Me("LastPlayed") = value
            End Set
        End Property

        Public Property TimesPlayed As Integer
            Get
                Return Typed(Of Integer)("TimesPlayed")
            End Get
            Set(ByVal value As Integer)
                Me("TimesPlayed") = value
            End Set
        End Property

        Public Property Lists As String
            Get
                Return Typed(Of String)("Lists")
            End Get
            Set(ByVal value As String)
                Me("Lists") = value
            End Set
        End Property

        Public Property Movie_ID As Integer
            Get
                Return Typed(Of Integer)("Movie_ID")
            End Get
            Set(ByVal value As Integer)
                Me("Movie_ID") = value
            End Set
        End Property

        Public Sub SetAddedNull()
            Me("Added") = Global.System.Convert.DBNull
        End Sub

        Public Sub SetLastPlayedNull()
            Me("LastPlayed") = Global.System.Convert.DBNull
        End Sub
    End Class

    Public Class FilesRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Movie_ID As Integer
            Get
                Return Typed(Of Integer)("Movie_ID")
            End Get
            Set(ByVal value As Integer)
                Me("Movie_ID") = value
            End Set
        End Property

        Public Property FilePath As String
            Get
                Return Typed(Of String)("FilePath")
            End Get
            Set(ByVal value As String)
                Me("FilePath") = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return Typed(Of String)("Name")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property Part As Integer
            Get
                Return Typed(Of Integer)("Part")
            End Get
            Set(ByVal value As Integer)
                Me("Part") = value
            End Set
        End Property

        Public Property Media As String
            Get
                Return Typed(Of String)("Media")
            End Get
            Set(ByVal value As String)
                Me("Media") = value
            End Set
        End Property
    End Class

    Public Class ListsRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property ID As Integer
            Get
                Return Typed(Of Integer)("ID")
            End Get
        End Property

        Public Property Name As String
            Get
                Return Typed(Of String)("Name")
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return Typed(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property
    End Class

    Public Class SettingsRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property SettingsVariable As String
            Get
                Return Typed(Of String)("SettingsVariable")
            End Get
            Set(ByVal value As String)
                Me("SettingsVariable") = value
            End Set
        End Property

        Public Property SettingsValue As String
            Get
                Return Typed(Of String)("SettingsValue")
            End Get
            Set(ByVal value As String)
                Me("SettingsValue") = value
            End Set
        End Property
    End Class

    Public Class RentRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Movie_ID As Integer
            Get
                Return Typed(Of Integer)("Movie_ID")
            End Get
            Set(ByVal value As Integer)
                Me("Movie_ID") = value
            End Set
        End Property

        Public Property Status As String
            Get
                Return Typed(Of String)("Status")
            End Get
            Set(ByVal value As String)
                Me("Status") = value
            End Set
        End Property

        Public Property Rented_To As String
            Get
                Return Typed(Of String)("Rented_To")
            End Get
            Set(ByVal value As String)
                Me("Rented_To") = value
            End Set
        End Property

        Public Property Rented_On As Date
            Get
                Return Typed(Of Date)("Rented_On")
            End Get
            Set(ByVal value As Date)
                Me("Rented_On") = value
            End Set
        End Property

        Public Property Returned_On As Date
            Get
                Return Typed(Of Date)("Returned_On")
            End Get
            Set(ByVal value As Date)
                Me("Returned_On") = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return Typed(Of String)("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property
    End Class
End Class

Namespace LibraryDataSetTableAdapters

    ''' <summary>
    ''' Reads and writes one table of Library.mdb on My.Settings.LibraryConnectionString. The SQL is
    ''' built from the typed table's columns. ID is the auto-number key: inserts leave it to the
    ''' database, and updates and deletes find the row by it.
    ''' </summary>
    Public MustInherit Class LibraryTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>Replaces the rows of the table with those in the database.</summary>
        Public Sub Fill(ByVal table As Global.System.Data.DataTable)
            Dim columns As String = String.Join(", ", From column As Global.System.Data.DataColumn In table.Columns Select column.ColumnName)
            Dim connection As New Global.System.Data.OleDb.OleDbConnection(My.Settings.LibraryConnectionString)
            connection.Open()
            Dim reader = New Global.System.Data.OleDb.OleDbCommand("SELECT " & columns & " FROM " & table.TableName, connection).ExecuteReader()
            table.Clear()
            While reader.Read()
                Dim row = table.NewRow()
                For i = 0 To table.Columns.Count - 1
                    row(i) = reader(i)
                Next
                table.Rows.Add(row)
            End While
            connection.Close()
            table.AcceptChanges()
        End Sub

        ''' <summary>Writes an added, changed or deleted row to the database and accepts it.</summary>
        Public Sub Update(ByVal row As Global.System.Data.DataRow)
            Dim table = row.Table
            Dim columns = (From column As Global.System.Data.DataColumn In table.Columns Where column.ColumnName <> "ID" Select column.ColumnName).ToList()
            Dim sql As String
            Select Case row.RowState
                Case Global.System.Data.DataRowState.Added
                    sql = "INSERT INTO " & table.TableName & " (" & String.Join(", ", columns) & ") VALUES (" & String.Join(", ", columns.Select(Function(c) "?")) & ")"
                Case Global.System.Data.DataRowState.Modified
                    sql = "UPDATE " & table.TableName & " SET " & String.Join(", ", columns.Select(Function(c) c & " = ?")) & " WHERE ID = ?"
                Case Global.System.Data.DataRowState.Deleted
                    sql = "DELETE FROM " & table.TableName & " WHERE ID = ?"
                Case Else
                    Return
            End Select
            Dim connection As New Global.System.Data.OleDb.OleDbConnection(My.Settings.LibraryConnectionString)
            Dim command As New Global.System.Data.OleDb.OleDbCommand(sql, connection)
            If row.RowState <> Global.System.Data.DataRowState.Deleted Then
                For Each column In columns
                    command.Parameters.AddWithValue(Nothing, row(column))
                Next
            End If
            If row.RowState <> Global.System.Data.DataRowState.Added Then command.Parameters.AddWithValue(Nothing, row("ID", Global.System.Data.DataRowVersion.Original))
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
            row.AcceptChanges()
        End Sub

        ''' <summary>Writes every added, changed or deleted row of the table.</summary>
        Public Sub Update(ByVal table As Global.System.Data.DataTable)
            For Each row In table.Rows.Cast(Of Global.System.Data.DataRow)().ToList()
                Update(row)
            Next
        End Sub
    End Class

    Public Class MoviesTableAdapter
        Inherits LibraryTableAdapter
    End Class

    Public Class FilesTableAdapter
        Inherits LibraryTableAdapter
    End Class

    Public Class ListsTableAdapter
        Inherits LibraryTableAdapter
    End Class

    Public Class SettingsTableAdapter
        Inherits LibraryTableAdapter
    End Class

    Public Class FilenameConversionTableAdapter
        Inherits LibraryTableAdapter
    End Class

    Public Class RentTableAdapter
        Inherits LibraryTableAdapter
    End Class

    Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component
    End Class
End Namespace

''' <summary>The dataset of EmptyLibrary.mdb that Main declares; the program reads nothing through it.</summary>
Public Class EmptyLibraryDataSet
    Inherits Global.System.Data.DataSet
End Class

Namespace EmptyLibraryDataSetTableAdapters

    Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component
    End Class
End Namespace
