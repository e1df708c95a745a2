' Stand-in for System.Data.SqlServerCe.SqlCeCommand (and its parameter collection) of SQL Server
' Compact, written for this project. The statement is rewritten for SQLite (see SqlDialect) and run
' on the connection's SQLite database.

Imports System.Collections.Generic
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    ''' <summary>
    ''' Unlike the SQL Server Compact class, which derives from DbCommand, this stub derives from
    ''' nothing. It is therefore not IDisposable and cannot be passed where a DbCommand or
    ''' IDbCommand is expected.
    ''' </summary>
    Public Class SqlCeCommand

        Private ReadOnly _parameters As New SqlCeParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Property CommandText As String

        Public Property Connection As SqlCeConnection

        Public ReadOnly Property Parameters As SqlCeParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>Runs the statement on the open connection; returns the number of rows changed.</summary>
        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = CreateSqliteCommand("ExecuteNonQuery")
                Try
                    Return cmd.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw SqlCeException.FromSqlite(ex)
                End Try
            End Using
        End Function

        ''' <summary>The SQLite command for this statement, rewritten and with its parameters bound.</summary>
        Friend Function CreateSqliteCommand(caller As String) As SqliteCommand
            If Connection Is Nothing Then
                Throw New InvalidOperationException(caller & ": the Connection property has not been set.")
            End If
            Dim conn As SqliteConnection = Connection.Sqlite
            If conn Is Nothing Then
                Throw New InvalidOperationException(caller & " requires an open connection; the connection is closed.")
            End If
            If String.IsNullOrWhiteSpace(CommandText) Then
                Throw New InvalidOperationException(caller & ": the CommandText property has not been set.")
            End If

            Dim dialect As SqlDialect
            Try
                dialect = SqlDialect.Translate(CommandText, conn)
            Catch ex As SqliteException
                Throw SqlCeException.FromSqlite(ex)
            End Try

            Dim cmd As SqliteCommand = conn.CreateCommand()
            cmd.CommandText = dialect.Sql
            For Each name As String In dialect.ParameterNames
                Dim value As Object = Nothing
                If Not _parameters.TryGetValue(name, value) Then
                    cmd.Dispose()
                    Throw New SqlCeException("The query uses the parameter " & name & ", but no value was supplied for it.")
                End If
                Dim p As SqliteParameter = cmd.CreateParameter()
                p.ParameterName = name
                p.Value = SqliteValues.ToParameterValue(value, dialect.BitParameters.Contains(name), name)
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

    End Class

    ''' <summary>The @name values of one command; names match without regard to case or a leading @.</summary>
    Public NotInheritable Class SqlCeParameterCollection

        Private ReadOnly _names As New List(Of String)
        Private ReadOnly _values As New List(Of Object)

        Friend Sub New()
        End Sub

        ''' <summary>
        ''' In this stub, AddWithValue returns nothing. In SQL Server Compact it returns the new
        ''' SqlCeParameter.
        ''' </summary>
        Public Sub AddWithValue(parameterName As String, value As Object)
            If String.IsNullOrEmpty(parameterName) Then Throw New ArgumentException("A parameter needs a name.", NameOf(parameterName))
            _names.Add(parameterName)
            _values.Add(value)
        End Sub

        Friend Function TryGetValue(name As String, ByRef value As Object) As Boolean
            Dim wanted As String = name.TrimStart("@"c)
            For i As Integer = 0 To _names.Count - 1
                If String.Equals(_names(i).TrimStart("@"c), wanted, StringComparison.OrdinalIgnoreCase) Then
                    value = _values(i)
                    Return True
                End If
            Next
            Return False
        End Function

    End Class

End Namespace
