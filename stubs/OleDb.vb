' Stand-in for System.Data.OleDb with the Jet 4.0 and ACE 12.0 providers, which can't be had here
' (Mono's own OleDb is not implemented). It keeps only the members that the program calls.
' A database is an SQLite file, whatever its name (.mdb, .accdb), opened through Mono.Data.Sqlite,
' which does the storage work. It does not check the database password: SQLite keeps none.

Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly connectionString As String
        Private database As SqliteConnection

        Public Sub New(connectionString As String)
            Me.connectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If database Is Nothing Then Return ConnectionState.Closed
                Return database.State
            End Get
        End Property

        ''' <summary>
        ''' Opens the file named by Data Source; the other keys (Provider, User Id, the password)
        ''' are accepted and not used. A missing file or one that is not a database fails as the
        ''' provider fails, with an OleDbException.
        ''' </summary>
        Public Sub Open()
            Dim keys As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Dim path As String = ""
            If keys.ContainsKey("Data Source") Then path = keys("Data Source").ToString().Trim()
            If Not File.Exists(path) Then Throw New OleDbException(String.Format("Could not find file '{0}'.", path))
            Dim opened As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = path}.ConnectionString)
            Try
                opened.Open()
                ' SQLite reads the file only at the first statement, so a file that is not a
                ' database is found here.
                Using probe As SqliteCommand = opened.CreateCommand()
                    probe.CommandText = "select count(*) from sqlite_master"
                    probe.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                opened.Dispose()
                Throw New OleDbException(String.Format("Unrecognized database format '{0}'.", path))
            End Try
            database = opened
        End Sub

        Public Sub Close()
            If database IsNot Nothing Then database.Close()
        End Sub

        ''' <summary>
        ''' The Tables collection: TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE, where each
        ''' restriction that is not Nothing must equal its column. Views are "VIEW" and SQLite's own
        ''' tables "SYSTEM TABLE", so the restriction "TABLE" keeps the user tables only.
        ''' </summary>
        Public Function GetSchema(collectionName As String, restrictionValues As String()) As DataTable
            If Not String.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase) Then
                Throw New ArgumentException(String.Format("The requested collection ({0}) is not defined.", collectionName))
            End If
            Dim tables As New DataTable("Tables")
            For Each column As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                tables.Columns.Add(column, GetType(String))
            Next
            Using command As SqliteCommand = OpenDatabase().CreateCommand()
                command.CommandText = "select name, type from sqlite_master where type in ('table', 'view') order by name"
                Using reader As SqliteDataReader = command.ExecuteReader()
                    While reader.Read()
                        Dim name As String = reader.GetString(0)
                        Dim type As String = If(reader.GetString(1) = "view", "VIEW", If(name.StartsWith("sqlite_"), "SYSTEM TABLE", "TABLE"))
                        Dim values As String() = {Nothing, Nothing, name, type}
                        Dim wanted As Boolean = True
                        For i As Integer = 0 To Math.Min(restrictionValues.Length, values.Length) - 1
                            If restrictionValues(i) IsNot Nothing AndAlso restrictionValues(i) <> values(i) Then wanted = False
                        Next
                        If wanted Then tables.Rows.Add(values)
                    End While
                End Using
            End Using
            Return tables
        End Function

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(Me)
        End Function

        Friend Function OpenDatabase() As SqliteConnection
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
            Return database
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly connection As OleDbConnection

        Public Property CommandText As String

        Friend Sub New(connection As OleDbConnection)
            Me.connection = connection
        End Sub

        ''' <summary>
        ''' Runs the command in SQLite; Access's "select top N ..." becomes "select ... limit N".
        ''' Bracketed names are read by SQLite as they are.
        ''' </summary>
        Public Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim command As SqliteCommand = connection.OpenDatabase().CreateCommand()
            command.CommandText = Regex.Replace(CommandText, "^\s*select\s+top\s+(\d+)\s+(.*?)\s*;?\s*$", "select $2 limit $1", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Return New OleDbDataReader(command.ExecuteReader(behavior))
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        ''' <summary>
        ''' One row per column, in the OLE DB provider's column order that the callers index:
        ''' ColumnName at 0, then ColumnOrdinal, ColumnSize, NumericPrecision, NumericScale, and
        ''' DataType (the column's .NET type) at 5.
        ''' </summary>
        Public Function GetSchemaTable() As DataTable
            Dim source As DataTable = reader.GetSchemaTable()
            Dim schema As New DataTable("SchemaTable")
            schema.Columns.Add("ColumnName", GetType(String))
            schema.Columns.Add("ColumnOrdinal", GetType(Integer))
            schema.Columns.Add("ColumnSize", GetType(Integer))
            schema.Columns.Add("NumericPrecision", GetType(Short))
            schema.Columns.Add("NumericScale", GetType(Short))
            schema.Columns.Add("DataType", GetType(Type))
            For Each column As DataRow In source.Rows
                Dim row As DataRow = schema.NewRow()
                For Each field As DataColumn In schema.Columns
                    row(field.ColumnName) = column(field.ColumnName)
                Next
                schema.Rows.Add(row)
            Next
            Return schema
        End Function

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

    Public Class OleDbException
        Inherits DbException

        Friend Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
