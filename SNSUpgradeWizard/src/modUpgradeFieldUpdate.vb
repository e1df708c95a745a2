' Brings an existing SQL Server Compact materials database up to the current schema and seeds new
' data. FieldUpdate runs the steps in a fixed order: upgrade the file format if needed, add
' window-placement columns to Settings, create ColorFamilies, add ColorFamily columns to the three
' material tables and their print-settings tables, seed the family names, then mark every named
' material as 'All'. Each step tolerates existing schema or catches its own exceptions, so one
' failed step logs or reports and the next still runs. The column steps and ExecuteSQLStmt share
' the module-level Conn and cmd, while the insert and update helpers open their own connections.
Imports System.Data.SqlServerCe
Module modUpgradeFieldUpdate
    Dim sql As String
    ''' <summary>
    ''' The connection string is taken when the module is first used, so gsMaterialsData must be set
    ''' before FieldUpdate is called. ExecuteSQLStmt reassigns the string before each statement.
    ''' </summary>
    Private ReadOnly Conn As New SqlCeConnection(gsMaterialsData)
    Dim cmd As New SqlCeCommand
    ''' <summary>
    ''' Only carries each name from AddColorToColorFamilies into its helper call.
    ''' </summary>
    Dim sColorName As String

    Friend Sub FieldUpdate()

        Dim theDataPath As String = gsSystemPath & "\Databases\SNS.sdf"

        ' Runs first because a file in an older format fails every later query. The path checked
        ' here only decides whether an upgrade is attempted.
        CheckForDBUpgrade(theDataPath)

        AddNewSettingsSettingsFields()
        CreateColorFamiliesTable()
        AddFabricsColorFamilyField()
        AddNotionsColorFamilyField()
        AddEmbroideryColorFamilyField()
        AddFabricsSettingsColorFamilyField()
        AddNotionsSettingsColorFamilyField()
        AddEmbroiderySettingsColorFamilyField()
        ' Seeding needs the table created above, and UpdateColorFamilyFields needs the ColorFamily
        ' columns added above, so these calls must stay after them.
        AddColorToColorFamilies()
        UpdateColorFamilyFields("Fabrics")
        UpdateColorFamilyFields("Notions")
        UpdateColorFamilyFields("Embroidery")
    End Sub

    Private Sub CreateColorFamiliesTable()
        Dim cmd As New SqlCeCommand
        Dim sql As String
        Dim sTableName As String = "ColorFamilies"
        Try
            cmd.Connection = Conn
            Conn.Open()
            ' On a database that already has the table, CREATE TABLE throws and the constraint
            ' step is skipped. The error is only logged, without a dialog, so reruns stay quiet.
            cmd.CommandText = "CREATE TABLE [" & sTableName & "]([NAME] [nvarchar] (1000) PRIMARY KEY)"
            cmd.ExecuteNonQuery()
            sql = "ALTER TABLE ColorFamilies ADD CONSTRAINT constraint_name UNIQUE (NAME)"
            ' ExecuteSQLStmt closes the Conn opened above and reopens it, so the Finally below
            ' closes a connection that ExecuteSQLStmt has already closed.
            ExecuteSQLStmt(sql)
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(strRoutineName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub
    Private Sub AddFabricsColorFamilyField()
        Dim dt As New DataTable
        Dim sSelect As String
        Try
            sSelect = "SELECT * FROM Fabrics"
            Dim da As New SqlCeDataAdapter(sSelect, Conn)
            da.Fill(dt)
            ' Fill builds the column list from the query schema, so this check works even when the
            ' table has no rows. If the ColorFamily column already exists, nothing is altered, so
            ' reruns leave the table as it is.
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE Fabrics ADD ColorFamily NVARCHAR(100) NULL"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    Private Sub AddNotionsColorFamilyField()
        Dim dt As New DataTable
        Dim sSelect As String
        Try
            sSelect = "SELECT * FROM Notions"
            Dim da As New SqlCeDataAdapter(sSelect, Conn)
            da.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE Notions ADD ColorFamily NVARCHAR(100) NULL"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    Private Sub AddEmbroideryColorFamilyField()
        Dim dt As New DataTable
        Dim sSelect As String
        Try
            sSelect = "SELECT * FROM Embroidery"
            Dim da As New SqlCeDataAdapter(sSelect, Conn)
            da.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE Embroidery ADD ColorFamily NVARCHAR(100) NULL"
                ExecuteSQLStmt(sql)

            End If
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    Private Sub AddFabricsSettingsColorFamilyField()
        Dim dt As New DataTable
        Dim sSelect As String
        Try
            sSelect = "SELECT * FROM FabricPrintSettings"
            Dim da As New SqlCeDataAdapter(sSelect, Conn)
            da.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                ' The print-settings tables get a BIT flag, unlike the NVARCHAR(100) text column
                ' added to the material tables.
                sql = "ALTER TABLE FabricPrintSettings ADD ColorFamily BIT"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    Private Sub AddNotionsSettingsColorFamilyField()
        Dim dt As New DataTable
        Dim sSelect As String
        Try
            sSelect = "SELECT * FROM NotionsPrintSettings"
            Dim da As New SqlCeDataAdapter(sSelect, Conn)
            da.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE NotionsPrintSettings ADD ColorFamily BIT"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    Private Sub AddEmbroiderySettingsColorFamilyField()
        Dim dt As New DataTable
        Dim sSelect As String
        Try
            sSelect = "SELECT * FROM EmbroideryPrintSettings"
            Dim da As New SqlCeDataAdapter(sSelect, Conn)
            da.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE EmbroideryPrintSettings ADD ColorFamily BIT"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    Private Sub AddNewSettingsSettingsFields()

        'add Upgraded to settings here
        Dim dt As New DataTable
        Dim sSelect As String
        Try

            sSelect = "SELECT * FROM Settings"
            Dim da As New SqlCeDataAdapter(sSelect, Conn)
            da.Fill(dt)
            ' Each missing column also seeds the matching udtGlobal field with a default. For
            ' example, a fresh Settings table gets a main window at 200,200 sized 1200 by 800.
            ' Columns that already exist leave udtGlobal untouched.
            If dt.Columns("Upgraded") Is Nothing Then
                sql = "ALTER TABLE Settings ADD Upgraded BIT"
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formMainX") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainX INT NULL"
                udtGlobal.formMainPt.X = 200
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formMainY") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainY INT NULL"
                udtGlobal.formMainPt.Y = 200
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formMainWidth") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainWidth INT NULL"
                udtGlobal.formMainSize.Width = 1200
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formMainHeight") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainHeight INT NULL"
                udtGlobal.formMainSize.Height = 800
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formHelpX") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpX INT NULL"
                udtGlobal.formHelpPt.X = 200
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formHelpY") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpY INT NULL"
                udtGlobal.formHelpPt.Y = 200
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formHelpWidth") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpWidth INT NULL"
                udtGlobal.formHelpSize.Width = 1200
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("formHelpHeight") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpHeight INT NULL"
                udtGlobal.formHelpSize.Height = 800
                ExecuteSQLStmt(sql)
            End If
            ' Runs after the column checks on every call and writes whatever udtGlobal now holds
            ' into all eight placement columns.
            UpdateNewSettings()
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub
    Private Sub UpdateNewSettings()
        ' Uses its own connection rather than the shared Conn, so ExecuteSQLStmt cannot close it
        ' mid-command.
        Dim Conn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = Conn
            Conn.Open()

            Dim sUpdate As String
            ' Writes the current udtGlobal placement values into row ID 0 only. When every default
            ' above was seeded, both windows get 200, 200, 1200 and 800.
            sUpdate = "UPDATE Settings SET formMainX = '" &
                udtGlobal.formMainPt.X & "', formMainY = " &
                udtGlobal.formMainPt.Y & ", formHelpX = " &
                udtGlobal.formHelpPt.X & ", formHelpY = " &
                udtGlobal.formHelpPt.Y & ", formMainWidth = " &
                udtGlobal.formMainSize.Width & ", formMainHeight = " &
                udtGlobal.formMainSize.Height & ", formHelpWidth = " &
                udtGlobal.formHelpSize.Width & ", formHelpHeight = " &
                udtGlobal.formHelpSize.Height &
                " WHERE ID = " & 0
            cmd.CommandText = sUpdate
            cmd.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub
    Friend Sub CheckForDBUpgrade(ByVal sFilename As String)
        Dim conn As New SqlCeConnection(gsMaterialsData)
        Dim sql As String
        Dim dt As New DataTable
        Try
            sql = "SELECT * FROM Settings"
            Dim da As New SqlCeDataAdapter(sql, conn)
            da.Fill(dt)
        Catch ex As System.Exception
            ' An older-format file fails the trial SELECT with an error whose text contains
            ' SqlCeEngine.Upgrade. Only that case triggers an upgrade, and only when sFilename
            ' exists; any other failure is logged without a dialog.
            If InstrCount(ex.ToString, "SqlCeEngine.Upgrade") > 0 Then
                If System.IO.File.Exists(sFilename) Then
                    UpgradeDB()
                End If
            Else
                Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                GeneralErrorNoDialog(strRoutineName, ex)
            End If
        Finally
            dt.Dispose()
        End Try
    End Sub
    Private Sub ExecuteSQLStmt(ByVal sql As String)

        ' Closes the shared Conn if a caller left it open, then reopens it with the current
        ' connection string. Each statement therefore runs on a fresh open and is closed in
        ' Finally.
        If Conn.State = ConnectionState.Open Then
            Conn.Close()
        End If

        Conn.ConnectionString = gsMaterialsData
        Conn.Open()
        cmd = New SqlCeCommand(sql, Conn)
        ' Only SqlCeException is handled here. A failure in Open above, or any other exception
        ' type, reaches the calling step's own Catch.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub
    Private Sub UpgradeDB()
        Try
            Dim sdbEngine As SqlCeEngine
            sdbEngine = New SqlCeEngine(gsMaterialsData)
            ' The engine's source and the destination given to Upgrade are the same connection
            ' string. A failure here is logged without a dialog.
            sdbEngine.Upgrade(gsMaterialsData)
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(strRoutineName, ex)
        End Try
    End Sub
    Private Sub AddColorToColorFamilies()
        Try
            ' The ten names are inserted one by one. AddComboColorFamilies catches its own errors,
            ' so a name that fails does not stop the rest.
            sColorName = "All"
            AddComboColorFamilies(sColorName)
            sColorName = "Black"
            AddComboColorFamilies(sColorName)
            sColorName = "White"
            AddComboColorFamilies(sColorName)
            sColorName = "Gray"
            AddComboColorFamilies(sColorName)
            sColorName = "Blue"
            AddComboColorFamilies(sColorName)
            sColorName = "Red"
            AddComboColorFamilies(sColorName)
            sColorName = "Yellow"
            AddComboColorFamilies(sColorName)
            sColorName = "Green"
            AddComboColorFamilies(sColorName)
            sColorName = "Purple"
            AddComboColorFamilies(sColorName)
            sColorName = "Orange"
            AddComboColorFamilies(sColorName)
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(strRoutineName, ex)
        End Try
    End Sub
    Private Sub AddComboColorFamilies(ByVal sColorFamily As String)
        Dim Conn As New SqlCeConnection(gsMaterialsData)
        Dim ImageCmd As New SqlCeCommand
        Try

            ImageCmd.Connection = Conn
            Conn.Open()

            Dim sInsert As String
            ' NAME is the primary key, so inserting a name that already exists fails. That error
            ' goes to GeneralError, which shows a dialog as well as logging.
            sInsert = "INSERT INTO ColorFamilies(Name) VALUES (@Name)"
            ImageCmd.CommandText = sInsert
            ImageCmd.Parameters.AddWithValue("@Name", sColorFamily)
            ImageCmd.ExecuteNonQuery()

        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub
    Private Sub UpdateColorFamilyFields(ByVal sTableName As String)

        Dim MaterialsConn As New SqlCeConnection(gsMaterialsData)
        Dim sSelect As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iCount As Integer = 0
        Dim sName As String = ""

        Try
            sSelect = "SELECT * FROM " & sTableName
            Dim da As New SqlCeDataAdapter(sSelect, MaterialsConn)
            da.Fill(dt)
            ' drr is not used. Rows are read by the running index iCount, which advances in step
            ' with the loop.
            For Each drr In dt.Rows
                dr = dt.Rows(iCount)

                If Not DBNull.Value.Equals(dr("Name")) Then
                    sName = dr("Name")
                End If

                ' Each row triggers its own UPDATE on a new connection. For example, three Fabrics
                ' rows named A, B and C cause three separate updates, each setting ColorFamily to
                ' 'All'.
                SaveColorFamily(sTableName, sName)

                iCount = iCount + 1
            Next
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            MaterialsConn.Close()
        End Try
    End Sub
    Private Sub SaveColorFamily(ByVal sTableName As String, ByVal sName As String)
        Dim Conn As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Try
            cmd.Connection = Conn
            Conn.Open()
            Dim sUpdate As String
            ' The table name is concatenated while the material name is passed as a parameter.
            ' Every row sharing that Name is set to 'All', the first name seeded into
            ' ColorFamilies.
            sUpdate = "UPDATE " & sTableName & " SET ColorFamily = 'All'" &
                " WHERE Name = @Name"
            cmd.CommandText = sUpdate
            cmd.Parameters.AddWithValue("@Name", sName)
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception
            Dim strRoutineName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strRoutineName, ex)
        Finally
            Conn.Close()
        End Try
    End Sub
End Module
