' Part of the stand-in for SQL Server Compact (System.Data.SqlServerCe), written for this project.
' Turns the SQL the program writes for SQL Server Compact into SQL that SQLite accepts with the same
' meaning. The text is split into tokens first, so nothing inside a quoted literal is ever changed.

Imports System.Collections.Generic
Imports System.Text
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Friend Enum SqlTokenKind
        Space       ' white space; comments become a single space
        Word        ' keyword or plain name
        Number
        Str         ' 'literal', kept with its quotes
        QuotedName  ' "name" ([name] is turned into this)
        Param       ' @name
        Symbol
    End Enum

    Friend NotInheritable Class SqlToken
        Friend Kind As SqlTokenKind
        Friend Text As String
        Friend Removed As Boolean
        Friend Append As String

        Friend Sub New(kind As SqlTokenKind, text As String)
            Me.Kind = kind
            Me.Text = text
        End Sub

        Friend ReadOnly Property IsWordLike As Boolean
            Get
                Return Kind = SqlTokenKind.Word OrElse Kind = SqlTokenKind.Number OrElse Kind = SqlTokenKind.Str OrElse
                    Kind = SqlTokenKind.QuotedName OrElse Kind = SqlTokenKind.Param
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One statement, rewritten. Sql is what goes to SQLite; ParameterNames lists each @name it uses
    ''' (as written, once each); BitParameters holds the ones that are stored into or compared with a
    ''' BIT column.
    ''' </summary>
    Friend NotInheritable Class SqlDialect

        ' Type names that SQL Server Compact scripts write in brackets, e.g. [nvarchar] (1000).
        ' None is an SQLite keyword, so they can be written bare.
        Private Shared ReadOnly BracketTypeNames As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "bigint", "binary", "bit", "char", "datetime", "decimal", "float", "image", "int", "integer", "money",
            "nchar", "ntext", "numeric", "nvarchar", "real", "smallint", "text", "tinyint", "varbinary", "varchar"}

        ' Character types. SQL Server Compact compares text without regard to case; SQLite only does so
        ' for columns declared COLLATE NOCASE.
        Private Shared ReadOnly TextTypeNames As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "nvarchar", "nchar", "ntext", "varchar", "char", "text"}

        Private Shared ReadOnly TableConstraintWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "CONSTRAINT", "PRIMARY", "UNIQUE", "CHECK", "FOREIGN"}

        Private ReadOnly _tokens As List(Of SqlToken)
        Private ReadOnly _sig As New List(Of Integer)

        Friend Sql As String
        Friend ReadOnly ParameterNames As New List(Of String)
        Friend ReadOnly BitParameters As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Private Sub New(tokens As List(Of SqlToken))
            _tokens = tokens
            For i As Integer = 0 To tokens.Count - 1
                If tokens(i).Kind <> SqlTokenKind.Space Then _sig.Add(i)
            Next
        End Sub

        ''' <summary>Rewrites one statement; conn is used to look up BIT columns of the table it names.</summary>
        Friend Shared Function Translate(sql As String, conn As SqliteConnection) As SqlDialect
            Dim d As New SqlDialect(Tokenize(sql))
            Dim index As String = d.AlterAddUniqueAsIndex()
            If index IsNot Nothing Then
                d.Sql = index
                Return d
            End If
            d.FixAlterAddColumn()
            d.FixCreateTable()
            d.ConvertBitValues(conn)
            For Each t As SqlToken In d._tokens
                If t.Kind = SqlTokenKind.Param AndAlso Not d.ParameterNames.Exists(Function(p) String.Equals(p, t.Text, StringComparison.OrdinalIgnoreCase)) Then
                    d.ParameterNames.Add(t.Text)
                End If
            Next
            d.Sql = d.Join(0, d._tokens.Count - 1)
            Return d
        End Function

        ' ---------------------------------------------------------------- tokens

        Private Shared Function Tokenize(sql As String) As List(Of SqlToken)
            Dim list As New List(Of SqlToken)
            Dim n As Integer = sql.Length
            Dim i As Integer = 0
            While i < n
                Dim c As Char = sql(i)
                Dim start As Integer = i
                If Char.IsWhiteSpace(c) Then
                    Do While i < n AndAlso Char.IsWhiteSpace(sql(i))
                        i += 1
                    Loop
                    list.Add(New SqlToken(SqlTokenKind.Space, sql.Substring(start, i - start)))
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                    Do While i < n AndAlso sql(i) <> ControlChars.Lf
                        i += 1
                    Loop
                    list.Add(New SqlToken(SqlTokenKind.Space, " "))
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                    Dim close As Integer = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    If close < 0 Then Throw ParseError("a comment is not closed", start)
                    i = close + 2
                    list.Add(New SqlToken(SqlTokenKind.Space, " "))
                ElseIf c = "'"c Then
                    i = ReadQuoted(sql, start, "'"c)
                    list.Add(New SqlToken(SqlTokenKind.Str, sql.Substring(start, i - start)))
                ElseIf c = "["c Then
                    i = ReadQuoted(sql, start, "]"c)
                    Dim inner As String = sql.Substring(start + 1, i - start - 2).Replace("]]", "]")
                    If BracketTypeNames.Contains(inner) Then
                        list.Add(New SqlToken(SqlTokenKind.Word, inner))
                    Else
                        list.Add(New SqlToken(SqlTokenKind.QuotedName, """" & inner.Replace("""", """""") & """"))
                    End If
                ElseIf c = """"c Then
                    i = ReadQuoted(sql, start, """"c)
                    list.Add(New SqlToken(SqlTokenKind.QuotedName, sql.Substring(start, i - start)))
                ElseIf c = "@"c Then
                    i += 1
                    Do While i < n AndAlso IsNameChar(sql(i))
                        i += 1
                    Loop
                    list.Add(New SqlToken(If(i - start > 1, SqlTokenKind.Param, SqlTokenKind.Symbol), sql.Substring(start, i - start)))
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    ' A number ends where its digits end, so "0WHERE" is the number 0 and the word WHERE.
                    Do While i < n AndAlso Char.IsDigit(sql(i))
                        i += 1
                    Loop
                    If i < n AndAlso sql(i) = "."c Then
                        i += 1
                        Do While i < n AndAlso Char.IsDigit(sql(i))
                            i += 1
                        Loop
                    End If
                    If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) Then
                        Dim j As Integer = i + 1
                        If j < n AndAlso (sql(j) = "+"c OrElse sql(j) = "-"c) Then j += 1
                        If j < n AndAlso Char.IsDigit(sql(j)) Then
                            i = j
                            Do While i < n AndAlso Char.IsDigit(sql(i))
                                i += 1
                            Loop
                        End If
                    End If
                    list.Add(New SqlToken(SqlTokenKind.Number, sql.Substring(start, i - start)))
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    Do While i < n AndAlso IsNameChar(sql(i))
                        i += 1
                    Loop
                    If i - start = 1 AndAlso (c = "N"c OrElse c = "n"c) AndAlso i < n AndAlso sql(i) = "'"c Then
                        ' N'text' is a Unicode literal; SQLite text is Unicode already.
                        Dim quoteStart As Integer = i
                        i = ReadQuoted(sql, quoteStart, "'"c)
                        list.Add(New SqlToken(SqlTokenKind.Str, sql.Substring(quoteStart, i - quoteStart)))
                    Else
                        list.Add(New SqlToken(SqlTokenKind.Word, sql.Substring(start, i - start)))
                    End If
                Else
                    i += 1
                    If i < n Then
                        Dim pair As String = sql.Substring(start, 2)
                        If pair = "<>" OrElse pair = "!=" OrElse pair = "<=" OrElse pair = ">=" OrElse pair = "||" OrElse pair = "==" Then i += 1
                    End If
                    list.Add(New SqlToken(SqlTokenKind.Symbol, sql.Substring(start, i - start)))
                End If
            End While
            Return list
        End Function

        Private Shared Function IsNameChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c OrElse c = "#"c
        End Function

        ''' <summary>Returns the index just past the closing quote; a doubled quote is part of the text.</summary>
        Private Shared Function ReadQuoted(sql As String, start As Integer, close As Char) As Integer
            Dim i As Integer = start + 1
            While i < sql.Length
                If sql(i) = close Then
                    If i + 1 < sql.Length AndAlso sql(i + 1) = close Then
                        i += 2
                    Else
                        Return i + 1
                    End If
                Else
                    i += 1
                End If
            End While
            Throw ParseError("quoted text is not closed", start)
        End Function

        Private Shared Function ParseError(what As String, position As Integer) As SqlCeException
            Return New SqlCeException("There was an error parsing the query: " & what & " [ position = " & (position + 1).ToString() & " ]")
        End Function

        ''' <summary>Joins tokens first..last; a space goes between word-like tokens that touch.</summary>
        Private Function Join(first As Integer, last As Integer) As String
            Dim sb As New StringBuilder()
            Dim prevWordLike As Boolean = False
            For i As Integer = first To last
                Dim t As SqlToken = _tokens(i)
                If Not t.Removed Then
                    If t.Kind = SqlTokenKind.Space Then
                        sb.Append(t.Text)
                        prevWordLike = False
                    Else
                        If prevWordLike AndAlso t.IsWordLike Then sb.Append(" "c)
                        sb.Append(t.Text)
                        prevWordLike = t.IsWordLike
                    End If
                End If
                If t.Append IsNot Nothing Then
                    sb.Append(t.Append)
                    prevWordLike = True
                End If
            Next
            Return sb.ToString()
        End Function

        ' ---------------------------------------------------------------- helpers over significant tokens

        Private Function Sig(k As Integer) As SqlToken
            Return _tokens(_sig(k))
        End Function

        Private Function IsKeyword(k As Integer, word As String) As Boolean
            Return k >= 0 AndAlso k < _sig.Count AndAlso Sig(k).Kind = SqlTokenKind.Word AndAlso
                String.Equals(Sig(k).Text, word, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function IsSymbol(k As Integer, symbol As String) As Boolean
            Return k >= 0 AndAlso k < _sig.Count AndAlso Sig(k).Kind = SqlTokenKind.Symbol AndAlso Sig(k).Text = symbol
        End Function

        Private Function IsName(k As Integer) As Boolean
            Return k >= 0 AndAlso k < _sig.Count AndAlso (Sig(k).Kind = SqlTokenKind.Word OrElse Sig(k).Kind = SqlTokenKind.QuotedName)
        End Function

        Private Function NameAt(k As Integer) As String
            Dim t As SqlToken = Sig(k)
            If t.Kind = SqlTokenKind.QuotedName Then Return t.Text.Substring(1, t.Text.Length - 2).Replace("""""", """")
            Return t.Text
        End Function

        ''' <summary>The index of the ")" that closes the "(" at k, or -1.</summary>
        Private Function MatchParen(k As Integer) As Integer
            Dim depth As Integer = 0
            For j As Integer = k To _sig.Count - 1
                If IsSymbol(j, "(") Then
                    depth += 1
                ElseIf IsSymbol(j, ")") Then
                    depth -= 1
                    If depth = 0 Then Return j
                End If
            Next
            Return -1
        End Function

        ''' <summary>The last significant index of the statement, leaving out a closing ";".</summary>
        Private Function LastIndex() As Integer
            Dim last As Integer = _sig.Count - 1
            If IsSymbol(last, ";") Then last -= 1
            Return last
        End Function

        ''' <summary>
        ''' Reads a table name (optionally schema.table) at k. Returns the name itself and sets after to
        ''' the index that follows it; Nothing when there is no name at k.
        ''' </summary>
        Private Function TableAt(k As Integer, ByRef after As Integer) As String
            If Not IsName(k) Then Return Nothing
            If IsSymbol(k + 1, ".") AndAlso IsName(k + 2) Then
                after = k + 3
                Return NameAt(k + 2)
            End If
            after = k + 1
            Return NameAt(k)
        End Function

        ''' <summary>Splits first..last at the commas that are not inside parentheses.</summary>
        Private Function SplitAtCommas(first As Integer, last As Integer) As List(Of Integer())
            Dim parts As New List(Of Integer())
            Dim depth As Integer = 0
            Dim start As Integer = first
            For j As Integer = first To last
                If IsSymbol(j, "(") Then
                    depth += 1
                ElseIf IsSymbol(j, ")") Then
                    depth -= 1
                ElseIf depth = 0 AndAlso IsSymbol(j, ",") Then
                    parts.Add(New Integer() {start, j - 1})
                    start = j + 1
                End If
            Next
            If start <= last Then parts.Add(New Integer() {start, last})
            Return parts
        End Function

        ' ---------------------------------------------------------------- statement rewrites

        ''' <summary>
        ''' ALTER TABLE t ADD CONSTRAINT n UNIQUE (c, ...): SQLite cannot add a constraint to a table, so
        ''' the same rule is made as CREATE UNIQUE INDEX n ON t (c, ...). Nothing for other statements.
        ''' </summary>
        Private Function AlterAddUniqueAsIndex() As String
            If Not (IsKeyword(0, "ALTER") AndAlso IsKeyword(1, "TABLE")) Then Return Nothing
            Dim after As Integer
            If TableAt(2, after) Is Nothing Then Return Nothing
            If Not (IsKeyword(after, "ADD") AndAlso IsKeyword(after + 1, "CONSTRAINT") AndAlso IsName(after + 2) AndAlso
                    IsKeyword(after + 3, "UNIQUE") AndAlso IsSymbol(after + 4, "(")) Then Return Nothing
            Dim close As Integer = MatchParen(after + 4)
            If close < 0 OrElse close <> LastIndex() Then Return Nothing
            Return "CREATE UNIQUE INDEX " & Join(_sig(after + 2), _sig(after + 2)) &
                " ON " & Join(_sig(2), _sig(after - 1)) & " " & Join(_sig(after + 4), _sig(close))
        End Function

        ''' <summary>
        ''' ALTER TABLE t ADD c TYPE [NULL]: written as ALTER TABLE t ADD COLUMN c TYPE, without the bare
        ''' NULL (a column allows nulls anyway) and with COLLATE NOCASE on a character type.
        ''' </summary>
        Private Sub FixAlterAddColumn()
            If Not (IsKeyword(0, "ALTER") AndAlso IsKeyword(1, "TABLE")) Then Return
            Dim after As Integer
            If TableAt(2, after) Is Nothing Then Return
            If Not IsKeyword(after, "ADD") OrElse IsKeyword(after + 1, "CONSTRAINT") Then Return
            Dim first As Integer = after + 1
            If IsKeyword(first, "COLUMN") Then
                first += 1
            Else
                Sig(after).Append = " COLUMN"
            End If
            Dim last As Integer = LastIndex()
            If first > last Then Return
            FixColumnDefinition(first, last)
            For k As Integer = first + 1 To last
                If IsKeyword(k, "NULL") AndAlso Not IsKeyword(k - 1, "NOT") AndAlso Not IsKeyword(k - 1, "DEFAULT") Then
                    Sig(k).Removed = True
                End If
            Next
        End Sub

        ''' <summary>CREATE TABLE: each character column gets COLLATE NOCASE (see TextTypeNames).</summary>
        Private Sub FixCreateTable()
            If Not (IsKeyword(0, "CREATE") AndAlso IsKeyword(1, "TABLE")) Then Return
            Dim k As Integer = 2
            If IsKeyword(k, "IF") AndAlso IsKeyword(k + 1, "NOT") AndAlso IsKeyword(k + 2, "EXISTS") Then k += 3
            Dim after As Integer
            If TableAt(k, after) Is Nothing OrElse Not IsSymbol(after, "(") Then Return
            Dim close As Integer = MatchParen(after)
            If close < 0 Then Return
            For Each part As Integer() In SplitAtCommas(after + 1, close - 1)
                If part(0) <= part(1) AndAlso Not (Sig(part(0)).Kind = SqlTokenKind.Word AndAlso TableConstraintWords.Contains(Sig(part(0)).Text)) Then
                    FixColumnDefinition(part(0), part(1))
                End If
            Next
        End Sub

        ''' <summary>first is the column name, first + 1 its type, last the end of the definition.</summary>
        Private Sub FixColumnDefinition(first As Integer, last As Integer)
            Dim typeAt As Integer = first + 1
            If typeAt > last OrElse Sig(typeAt).Kind <> SqlTokenKind.Word OrElse Not TextTypeNames.Contains(Sig(typeAt).Text) Then Return
            Dim typeEnd As Integer = typeAt
            If IsSymbol(typeAt + 1, "(") Then
                Dim close As Integer = MatchParen(typeAt + 1)
                If close > 0 AndAlso close <= last Then typeEnd = close
            End If
            For k As Integer = typeEnd + 1 To last
                If IsKeyword(k, "COLLATE") Then Return
            Next
            Sig(typeEnd).Append = " COLLATE NOCASE"
        End Sub

        ''' <summary>
        ''' SQL Server Compact turns 'True' / 'False' into 1 / 0 when they meet a BIT column; SQLite would
        ''' keep the text. The table the statement works on is looked up, and every literal that is
        ''' assigned to or compared with one of its BIT columns (SET b = 'True', WHERE b = 'False', and the
        ''' matching place in INSERT ... VALUES) is written as 1 or 0. Parameters in those places are
        ''' noted in BitParameters, and their values are converted when they are bound.
        ''' </summary>
        Private Sub ConvertBitValues(conn As SqliteConnection)
            Dim tableAfter As Integer = -1
            Dim table As String = Nothing
            If IsKeyword(0, "UPDATE") Then
                table = TableAt(1, tableAfter)
            ElseIf IsKeyword(0, "INSERT") Then
                table = TableAt(If(IsKeyword(1, "INTO"), 2, 1), tableAfter)
            ElseIf IsKeyword(0, "DELETE") Then
                table = TableAt(If(IsKeyword(1, "FROM"), 2, 1), tableAfter)
            ElseIf IsKeyword(0, "SELECT") Then
                Dim depth As Integer = 0
                For k As Integer = 1 To _sig.Count - 1
                    If IsSymbol(k, "(") Then
                        depth += 1
                    ElseIf IsSymbol(k, ")") Then
                        depth -= 1
                    ElseIf depth = 0 AndAlso IsKeyword(k, "FROM") Then
                        table = TableAt(k + 1, tableAfter)
                        Exit For
                    End If
                Next
            End If
            If table Is Nothing Then Return

            Dim columns As List(Of String()) = TableColumns(conn, table)
            Dim bits As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each col As String() In columns
                If SqliteValues.ClrTypeFor(col(1)) Is GetType(Boolean) Then bits.Add(col(0))
            Next
            If bits.Count = 0 Then Return

            For k As Integer = 1 To _sig.Count - 2
                Dim t As SqlToken = Sig(k)
                If t.Kind = SqlTokenKind.Symbol AndAlso (t.Text = "=" OrElse t.Text = "==" OrElse t.Text = "<>" OrElse t.Text = "!=") Then
                    If IsName(k - 1) AndAlso bits.Contains(NameAt(k - 1)) Then
                        MakeBit(k + 1, NameAt(k - 1))
                    ElseIf IsName(k + 1) AndAlso bits.Contains(NameAt(k + 1)) Then
                        MakeBit(k - 1, NameAt(k + 1))
                    End If
                End If
            Next

            If IsKeyword(0, "INSERT") Then
                Dim names As New List(Of String)
                Dim valuesAt As Integer = tableAfter
                If IsSymbol(tableAfter, "(") Then
                    Dim close As Integer = MatchParen(tableAfter)
                    If close < 0 Then Return
                    For Each part As Integer() In SplitAtCommas(tableAfter + 1, close - 1)
                        names.Add(If(part(0) = part(1) AndAlso IsName(part(0)), NameAt(part(0)), String.Empty))
                    Next
                    valuesAt = close + 1
                Else
                    For Each col As String() In columns
                        names.Add(col(0))
                    Next
                End If
                If Not IsKeyword(valuesAt, "VALUES") Then Return
                Dim open As Integer = valuesAt + 1
                Do While IsSymbol(open, "(")
                    Dim close As Integer = MatchParen(open)
                    If close < 0 Then Return
                    Dim parts As List(Of Integer()) = SplitAtCommas(open + 1, close - 1)
                    For p As Integer = 0 To Math.Min(parts.Count, names.Count) - 1
                        If parts(p)(0) = parts(p)(1) AndAlso bits.Contains(names(p)) Then MakeBit(parts(p)(0), names(p))
                    Next
                    If Not IsSymbol(close + 1, ",") Then Exit Do
                    open = close + 2
                Loop
            End If
        End Sub

        Private Sub MakeBit(k As Integer, column As String)
            If k < 0 OrElse k >= _sig.Count Then Return
            Dim t As SqlToken = Sig(k)
            If t.Kind = SqlTokenKind.Str Then
                Dim text As String = t.Text.Substring(1, t.Text.Length - 2).Replace("''", "'")
                Dim value As Boolean? = SqliteValues.ParseBit(text)
                If Not value.HasValue Then
                    Throw New SqlCeException("Data conversion failed. [ The text '" & text & "' cannot be stored in the bit column " & column & " ]")
                End If
                t.Kind = SqlTokenKind.Number
                t.Text = If(value.Value, "1", "0")
            ElseIf t.Kind = SqlTokenKind.Param Then
                BitParameters.Add(t.Text)
            End If
        End Sub

        ''' <summary>(name, declared type) of each column of the table, in table order; empty if none.</summary>
        Private Shared Function TableColumns(conn As SqliteConnection, table As String) As List(Of String())
            Dim result As New List(Of String())
            Using cmd As SqliteCommand = conn.CreateCommand()
                cmd.CommandText = "PRAGMA table_info(""" & table.Replace("""", """""") & """)"
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        Dim name As String = Convert.ToString(r.GetValue(1), Globalization.CultureInfo.InvariantCulture)
                        Dim type As String = If(r.IsDBNull(2), String.Empty, Convert.ToString(r.GetValue(2), Globalization.CultureInfo.InvariantCulture))
                        result.Add(New String() {name, type})
                    End While
                End Using
            End Using
            Return result
        End Function

    End Class

End Namespace
