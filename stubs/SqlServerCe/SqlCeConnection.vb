' Stand-in for System.Data.SqlServerCe.SqlCeConnection of SQL Server Compact, written for this project.
' The database named by "Data Source=" is an SQLite file. Windows separators in the path are turned
' into "/", and "Password=" is dropped: it never reaches SQLite, which has no password support here.

Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection

        Private _connectionString As String
        Private _sqlite As SqliteConnection

        ''' <summary>Never throws, even for Nothing: the string is only read by Open.</summary>
        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return If(_connectionString, String.Empty)
            End Get
            Set(value As String)
                If _sqlite IsNot Nothing Then
                    Throw New InvalidOperationException("The ConnectionString cannot be changed while the connection is open.")
                End If
                _connectionString = value
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(_sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>
        ''' Opens the SQLite file. Like SQL Server Compact, it does not create a missing database, and a
        ''' file that is not a database is refused here rather than at the first statement.
        ''' </summary>
        Public Sub Open()
            If _sqlite IsNot Nothing Then
                Throw New InvalidOperationException("The connection is already open.")
            End If
            Dim path As String = CeConnectionString.DataSourcePath(_connectionString)
            If Not IO.File.Exists(path) Then
                Throw New SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " & path & " ]")
            End If

            Dim builder As New SqliteConnectionStringBuilder()
            builder.DataSource = path
            Dim conn As New SqliteConnection(builder.ConnectionString)
            Try
                conn.Open()
                Using probe As SqliteCommand = conn.CreateCommand()
                    probe.CommandText = "PRAGMA schema_version"
                    probe.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                conn.Dispose()
                Throw SqlCeException.FromSqlite(ex)
            End Try
            _sqlite = conn
        End Sub

        ''' <summary>Closing a closed connection does nothing.</summary>
        Public Sub Close()
            If _sqlite IsNot Nothing Then
                Dim conn As SqliteConnection = _sqlite
                _sqlite = Nothing
                conn.Close()
                conn.Dispose()
            End If
        End Sub

        ''' <summary>The open SQLite connection, or Nothing while closed.</summary>
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return _sqlite
            End Get
        End Property

    End Class

    ''' <summary>Reads the parts of an SQL Server Compact connection string that matter here.</summary>
    Friend NotInheritable Class CeConnectionString

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The "Data Source" value as a path of this machine: "\" becomes "/". Every other key,
        ''' Password included, is ignored.
        ''' </summary>
        Friend Shared Function DataSourcePath(connectionString As String) As String
            Dim source As String = Nothing
            For Each part As String In If(connectionString, String.Empty).Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq <= 0 Then Continue For
                Dim key As String = part.Substring(0, eq).Trim().ToLowerInvariant()
                Dim value As String = part.Substring(eq + 1).Trim()
                If value.Length >= 2 AndAlso (value(0) = """"c OrElse value(0) = "'"c) AndAlso value(value.Length - 1) = value(0) Then
                    value = value.Substring(1, value.Length - 2)
                End If
                If key = "data source" OrElse key = "datasource" Then source = value
            Next
            If String.IsNullOrWhiteSpace(source) Then
                Throw New SqlCeException("The connection string has no Data Source.")
            End If
            Return source.Replace("\"c, "/"c)
        End Function

    End Class

End Namespace
