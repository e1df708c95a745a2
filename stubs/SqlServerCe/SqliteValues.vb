' Part of the stand-in for SQL Server Compact (System.Data.SqlServerCe), written for this project.
' Maps the column types SQL Server Compact declares to .NET types, and converts values between what
' SQLite stores and what the program expects (BIT as Boolean, INT as Integer, ...).

Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Friend NotInheritable Class SqliteValues

        Private Sub New()
        End Sub

        ''' <summary>'True'/'False' (any case) and '1'/'0' as a Boolean; Nothing for other text.</summary>
        Friend Shared Function ParseBit(text As String) As Boolean?
            Dim s As String = If(text, String.Empty).Trim()
            If String.Equals(s, "true", StringComparison.OrdinalIgnoreCase) OrElse s = "1" Then Return True
            If String.Equals(s, "false", StringComparison.OrdinalIgnoreCase) OrElse s = "0" Then Return False
            Return Nothing
        End Function

        ''' <summary>
        ''' The .NET type for a declared column type such as "nvarchar (1000)" or "INT"; Nothing when
        ''' the type is unknown or absent (an expression), in which case values keep SQLite's own type.
        ''' </summary>
        Friend Shared Function ClrTypeFor(declaredType As String) As Type
            Dim s As String = If(declaredType, String.Empty).Trim().TrimStart("["c, """"c)
            Dim n As Integer = 0
            Do While n < s.Length AndAlso (Char.IsLetterOrDigit(s(n)) OrElse s(n) = "_"c)
                n += 1
            Loop
            Select Case s.Substring(0, n).ToLowerInvariant()
                Case "bit"
                    Return GetType(Boolean)
                Case "int", "integer", "smallint", "tinyint"
                    Return GetType(Integer)
                Case "bigint"
                    Return GetType(Long)
                Case "nvarchar", "nchar", "ntext", "varchar", "char", "text"
                    Return GetType(String)
                Case "float", "real", "double"
                    Return GetType(Double)
                Case "numeric", "decimal", "money"
                    Return GetType(Decimal)
                Case "datetime"
                    Return GetType(DateTime)
                Case "image", "varbinary", "binary", "blob"
                    Return GetType(Byte())
                Case Else
                    Return Nothing
            End Select
        End Function

        ''' <summary>Reads column i of the current row as the given type (Nothing: as SQLite stored it).</summary>
        Friend Shared Function ReadValue(r As SqliteDataReader, i As Integer, target As Type, column As String) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            If target Is Nothing OrElse target Is GetType(Byte()) Then Return r.GetValue(i)

            ' Mono.Data.Sqlite converts by the declared type and would, for example, read the text
            ' 'True' in a BIT column as False. So the stored value is read as it is (each getter only
            ' accepts its own storage class) and converted here.
            Dim preferText As Boolean = target Is GetType(String) OrElse target Is GetType(DateTime)
            Dim stored As Object = ReadStored(r, i, preferText)

            Dim result As Object = Nothing
            If TryConvert(stored, target, result) Then Return result
            Throw New SqlCeException("Data conversion failed. [ Column = " & column & ", stored value '" &
                Convert.ToString(stored, CultureInfo.InvariantCulture) & "' cannot be read as " & target.Name & " ]")
        End Function

        Private Shared Function ReadStored(r As SqliteDataReader, i As Integer, preferText As Boolean) As Object
            If preferText Then
                Try
                    Return r.GetString(i)
                Catch ex As InvalidCastException
                End Try
            End If
            Try
                Return r.GetInt64(i)
            Catch ex As InvalidCastException
            End Try
            Try
                Return r.GetDouble(i)
            Catch ex As InvalidCastException
            End Try
            Return r.GetString(i)
        End Function

        Private Shared Function TryConvert(stored As Object, target As Type, ByRef result As Object) As Boolean
            Dim inv As CultureInfo = CultureInfo.InvariantCulture
            Dim text As String = TryCast(stored, String)
            Try
                If target Is GetType(String) Then
                    If TypeOf stored Is Double Then
                        result = DirectCast(stored, Double).ToString("R", inv)
                    Else
                        result = Convert.ToString(stored, inv)
                    End If
                    Return True
                End If

                If target Is GetType(Boolean) Then
                    If text IsNot Nothing Then
                        Dim b As Boolean? = ParseBit(text)
                        If Not b.HasValue Then Return False
                        result = b.Value
                    Else
                        result = Convert.ToDouble(stored, inv) <> 0
                    End If
                    Return True
                End If

                If target Is GetType(Integer) OrElse target Is GetType(Long) Then
                    Dim whole As Long
                    If text IsNot Nothing Then
                        If Not Long.TryParse(text.Trim(), NumberStyles.Integer, inv, whole) Then Return False
                    ElseIf TypeOf stored Is Double Then
                        Dim d As Double = DirectCast(stored, Double)
                        If d <> Math.Floor(d) Then Return False
                        whole = CLng(d)
                    Else
                        whole = DirectCast(stored, Long)
                    End If
                    result = If(target Is GetType(Integer), CObj(CInt(whole)), CObj(whole))
                    Return True
                End If

                If target Is GetType(Double) OrElse target Is GetType(Decimal) Then
                    If text IsNot Nothing Then
                        Dim d As Decimal
                        If Not Decimal.TryParse(text.Trim(), NumberStyles.Float, inv, d) Then Return False
                        result = Convert.ChangeType(d, target, inv)
                    Else
                        result = Convert.ChangeType(stored, target, inv)
                    End If
                    Return True
                End If

                If target Is GetType(DateTime) Then
                    Dim moment As DateTime
                    If text Is Nothing OrElse Not DateTime.TryParse(text, inv, DateTimeStyles.AllowWhiteSpaces, moment) Then Return False
                    result = moment
                    Return True
                End If
            Catch ex As OverflowException
                Return False
            End Try
            Return False
        End Function

        ''' <summary>
        ''' The value bound for a parameter. Nothing becomes NULL, a Boolean 1 or 0, a date invariant
        ''' text; for a BIT column 'True'/'False' text and numbers become 1 or 0 as well.
        ''' </summary>
        Friend Shared Function ToParameterValue(value As Object, forBitColumn As Boolean, name As String) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            If TypeOf value Is Boolean Then Return If(DirectCast(value, Boolean), 1L, 0L)
            If forBitColumn Then
                If TypeOf value Is String Then
                    Dim b As Boolean? = ParseBit(DirectCast(value, String))
                    If b.HasValue Then Return If(b.Value, 1L, 0L)
                ElseIf TypeOf value Is IConvertible AndAlso Not TypeOf value Is DateTime AndAlso Not TypeOf value Is Char Then
                    Return If(Convert.ToDouble(value, CultureInfo.InvariantCulture) <> 0, 1L, 0L)
                End If
                Throw New SqlCeException("Data conversion failed. [ The value of parameter " & name & " cannot be stored in a bit column ]")
            End If
            If TypeOf value Is DateTime Then
                Return DirectCast(value, DateTime).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture)
            End If
            Return value
        End Function

    End Class

End Namespace
