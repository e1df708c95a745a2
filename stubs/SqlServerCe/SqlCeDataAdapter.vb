' Stand-in for System.Data.SqlServerCe.SqlCeDataAdapter of SQL Server Compact, written for this
' project. Fill runs the select on SQLite and loads the rows into a DataTable, with columns typed from
' the declared column types (BIT as Boolean, INT as Integer, character types as String ...).

Imports System.Collections.Generic
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeDataAdapter

        Private ReadOnly _selectCommand As SqlCeCommand

        Public Sub New(selectCommandText As String, selectConnection As SqlCeConnection)
            _selectCommand = New SqlCeCommand(selectCommandText, selectConnection)
        End Sub

        Public ReadOnly Property SelectCommand As SqlCeCommand
            Get
                Return _selectCommand
            End Get
        End Property

        ''' <summary>
        ''' Adds the result to dataTable and returns the number of rows added. A closed connection is
        ''' opened for the call and closed again; an open one is left open. The columns are created
        ''' even when the result has no rows.
        ''' </summary>
        Public Function Fill(dataTable As DataTable) As Integer
            If dataTable Is Nothing Then Throw New ArgumentNullException(NameOf(dataTable))
            Dim conn As SqlCeConnection = _selectCommand.Connection
            If conn Is Nothing Then Throw New InvalidOperationException("Fill: the SelectCommand has no Connection.")

            Dim openedHere As Boolean = False
            If conn.State <> ConnectionState.Open Then
                conn.Open()
                openedHere = True
            End If
            Try
                Using cmd As SqliteCommand = _selectCommand.CreateSqliteCommand("Fill")
                    Using reader As SqliteDataReader = cmd.ExecuteReader()
                        Return Load(reader, dataTable)
                    End Using
                End Using
            Catch ex As SqliteException
                Throw SqlCeException.FromSqlite(ex)
            Finally
                If openedHere Then conn.Close()
            End Try
        End Function

        Private Shared Function Load(reader As SqliteDataReader, table As DataTable) As Integer
            Dim count As Integer = reader.FieldCount
            Dim types(count - 1) As Type
            Dim columns(count - 1) As DataColumn
            Dim used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To count - 1
                Dim name As String = reader.GetName(i)
                If String.IsNullOrEmpty(name) Then name = "Column" & (i + 1).ToString()
                Dim unique As String = name
                Dim suffix As Integer = 1
                Do While used.Contains(unique)
                    unique = name & suffix.ToString()
                    suffix += 1
                Loop
                used.Add(unique)
                types(i) = SqliteValues.ClrTypeFor(reader.GetDataTypeName(i))
                If table.Columns.Contains(unique) Then
                    columns(i) = table.Columns(unique)
                Else
                    columns(i) = table.Columns.Add(unique, If(types(i), GetType(Object)))
                End If
            Next

            Dim rows As Integer = 0
            table.BeginLoadData()
            Try
                While reader.Read()
                    Dim row As DataRow = table.NewRow()
                    For i As Integer = 0 To count - 1
                        row(columns(i)) = SqliteValues.ReadValue(reader, i, types(i), columns(i).ColumnName)
                    Next
                    table.Rows.Add(row)
                    rows += 1
                End While
            Finally
                table.EndLoadData()
            End Try
            Return rows
        End Function

    End Class

End Namespace
