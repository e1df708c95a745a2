' Loads and saves the Upgraded flag in Settings row ID 0 and records the primary screen size in
' udtDisplay.
Imports System.Data.SqlServerCe
Module modUpgradeSettings
    'Global SKIN and settings information
    Friend Sub LoadSettings()
        Dim conn As New SqlCeConnection(gsMaterialsData)
        Dim sql As String
        Dim dt As New DataTable
        Try

            sql = "SELECT * FROM Settings WHERE ID = 0"

            Dim da As New SqlCeDataAdapter(sql, conn)
            da.Fill(dt)

            ' A missing row or a null Upgraded value leaves udtGlobal.Upgraded at its previous
            ' value.
            If dt.Rows.Count() <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                If Not (DBNull.Value.Equals(dr("Upgraded"))) Then
                    udtGlobal.Upgraded = CBool(dr("Upgraded"))
                End If
            End If

        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try
        ' Sits outside the Try, so the screen size is read even when loading fails.
        GetScreenResolution()
    End Sub
    Friend Sub UpdateSettings()

        Dim Conn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = Conn
            Conn.Open()

            Dim sUpdate As String
            ' Only the Upgraded column of row ID 0 is changed, using the in-memory flag.
            sUpdate = "UPDATE Settings SET Upgraded = '" &
                udtGlobal.Upgraded & "'" &
                "WHERE ID = " & 0
            cmd.CommandText = sUpdate
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub
    Friend Sub GetScreenResolution()
        ' Bounds is the full screen area of the primary monitor only, taskbar included.
        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

    End Sub

End Module
