' Stand-in for System.Data.SqlServerCe.SqlCeEngine of SQL Server Compact, written for this project.
' Upgrade converts a database to the current file format. The SQLite store has a single format, so
' the work left is to check that the source is a sound database and, when another Data Source is
' named, to write the upgraded copy there.

Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeEngine

        Private ReadOnly _connectionString As String

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        ''' <summary>
        ''' The destination may name the same file (an in-place upgrade) or a new file, which must not
        ''' exist yet.
        ''' </summary>
        Public Sub Upgrade(destinationConnectionString As String)
            Dim sourcePath As String = CeConnectionString.DataSourcePath(_connectionString)
            Dim destinationPath As String = sourcePath
            If Not String.IsNullOrWhiteSpace(destinationConnectionString) Then
                destinationPath = CeConnectionString.DataSourcePath(destinationConnectionString)
            End If

            Dim source As New SqlCeConnection(_connectionString)
            source.Open()
            Try
                Using cmd As SqliteCommand = source.Sqlite.CreateCommand()
                    cmd.CommandText = "PRAGMA quick_check"
                    Dim verdict As String = Convert.ToString(cmd.ExecuteScalar())
                    If Not String.Equals(verdict, "ok", StringComparison.OrdinalIgnoreCase) Then
                        Throw New SqlCeException("The database file is damaged and cannot be upgraded: " & verdict & " [ Data Source = " & sourcePath & " ]")
                    End If
                End Using
            Catch ex As SqliteException
                Throw SqlCeException.FromSqlite(ex)
            Finally
                source.Close()
            End Try

            If String.Equals(IO.Path.GetFullPath(sourcePath), IO.Path.GetFullPath(destinationPath), StringComparison.Ordinal) Then Return
            If IO.File.Exists(destinationPath) Then
                Throw New SqlCeException("The destination database already exists. [ Data Source = " & destinationPath & " ]")
            End If
            IO.File.Copy(sourcePath, destinationPath)
        End Sub

    End Class

End Namespace
