' Stand-in for System.Data.SqlServerCe.SqlCeException of SQL Server Compact, written for this project.
' Every error the SQLite store reports reaches the program as this exception, with SQLite's text
' as the Message.

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeException
        Inherits System.Data.Common.DbException

        Friend Sub New(message As String)
            MyBase.New(message)
        End Sub

        Friend Sub New(message As String, inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>Wraps an error from Mono.Data.Sqlite, keeping its text on one line.</summary>
        Friend Shared Function FromSqlite(ex As Mono.Data.Sqlite.SqliteException) As SqlCeException
            Dim lines As String() = If(ex.Message, String.Empty).Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim text As String = String.Join(": ", Array.ConvertAll(lines, Function(l) l.Trim()))
            Return New SqlCeException(If(text.Length = 0, "SQLite reported an error.", text), ex)
        End Function

    End Class

End Namespace
