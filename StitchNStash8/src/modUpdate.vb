Imports System.Globalization
Imports System.Text.RegularExpressions

Module modUpdate

    ''' <summary>
    ''' Reads the update page at GetUpdateLink, which gives the date of the latest release as
    ''' yyyy-MM-dd (the form of udtGlobal.LastUpdate), and returns True when that release is newer
    ''' than this program. Offline, on a slow server or on any error it returns False.
    ''' </summary>
    Friend Function CheckForUpdate() As Boolean
        Dim sPage As String
        Dim dLatest, dThis As Date

        Try
            Dim request As Net.WebRequest = Net.WebRequest.Create(GetUpdateLink())
            request.Timeout = 5000
            Using response As Net.WebResponse = request.GetResponse()
                Using reader As New IO.StreamReader(response.GetResponseStream())
                    sPage = reader.ReadToEnd()
                End Using
            End Using

            'the first date on the page is the latest release
            sPage = Regex.Match(sPage, "\d{4}-\d{2}-\d{2}").Value

            If Date.TryParseExact(sPage, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, dLatest) AndAlso
               Date.TryParseExact(udtGlobal.LastUpdate, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, dThis) Then
                Return dLatest > dThis
            End If
        Catch ex As Exception
            'no connection or no page: no update
        End Try

        Return False
    End Function

End Module
