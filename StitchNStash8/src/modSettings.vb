' Builds the SQL Server Compact connection string, loads the single Settings row into the shared
' udtGlobal, udtShow and related structures, and writes it back with a backup copy of the data
' folders. GetDataSources must run first, because LoadSettings and UpdateSettings both connect
' through gsMaterialsData, which it sets. LoadSettings sets defaults, overlays every non-null
' column, clamps window geometry, derives the unit factor, then reads the screen size and resets
' report text styles. UpdateSettings copies frmMain's current geometry into udtGlobal, updates row
' ID 0, then calls AutoBackupFiles.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting.Native

Module modSettings

	''' <summary>
	''' Combines the database file under gsSystemPath\Databases with the password value that
	''' GetCodes leaves in sPassword. Any later connection in this module fails if this has not run
	''' first.
	''' </summary>
	Friend Sub GetDataSources()
		Dim sPassword As String = String.Empty
		Dim iErrNum As Integer = 0

		GetCodes(sPassword, iErrNum)

		gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\SNS.sdf;Password=" & sPassword & ";"

		' Only the path is computed here, under the user's Documents folder. Nothing here creates
		' it, and AutoBackupFiles does nothing unless the folder already exists.
		udtGlobal.BackUpPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\BrivoMexSoftware\StitchNStash"
	End Sub

	''' <summary>
	''' Defaults are assigned first so that any column that is missing a value (DBNull) keeps them.
	''' The empty or "C:\" check on the last paths runs before the row is read, so a path loaded
	''' from the row is not checked.
	''' </summary>
	Friend Sub LoadSettings()
		udtImage.Resize = True
		udtImage.Rotate = 0
		udtImage.FlipH = False
		udtImage.FlipV = False
		udtGlobal.WindowState = FormWindowState.Normal
		udtGlobal.SkinName = "Metropolis"
		If udtGlobal.LastOpenPath = String.Empty Or udtGlobal.LastOpenPath = "C:\" Then udtGlobal.LastOpenPath = gsSystemPath
		If udtGlobal.LastSavePath = String.Empty Or udtGlobal.LastSavePath = "C:\" Then udtGlobal.LastSavePath = gsSystemPath

		' VB array bounds are upper bounds, so each of these arrays holds 11 entries, indexes 0 to
		' 10.
		udtColor.Color = New Color(10) {}
		udtColor.ColorCode = New String(10) {}
		udtColor.ColorName = New String(10) {}

		' The connection is never opened here; the data adapter's Fill opens and closes it itself.
		Dim cnn As New SqlCeConnection(gsMaterialsData)
		Dim recSet As DataTable = New DataTable
		Dim strSQL As String

		Try
			strSQL = "SELECT * FROM Settings WHERE ID = 0" 'don't add space after equals
			With New SqlCeDataAdapter(strSQL, cnn)
				.Fill(recSet)
				Dim dr As DataRow
				' With no row, the defaults above stand, and the geometry clamps below still run
				' on whatever udtGlobal already holds.
				If recSet.Rows.Count <> 0 Then
					dr = recSet.Rows(0)

					' Every column is copied only when it is not DBNull, so a null column leaves
					' the default or the earlier value in place.
					If Not DBNull.Value.Equals(dr.Item("Name")) Then udtGlobal.Name = dr.Item("Name")
					If Not DBNull.Value.Equals(dr.Item("Email")) Then udtGlobal.Email = dr.Item("Email")
					If Not DBNull.Value.Equals(dr.Item("Telephone")) Then udtGlobal.Telephone = dr.Item("Telephone")
					If Not DBNull.Value.Equals(dr.Item("SessionCode")) Then udtGlobal.SessionCode = dr.Item("SessionCode")
					' The stored integer is converted back into the FormWindowState value that
					' UpdateSettings saved with CStr.
					If Not DBNull.Value.Equals(dr.Item("WindowState")) Then udtGlobal.WindowState = CInt(dr.Item("WindowState"))

					If Not DBNull.Value.Equals(dr.Item("LaunchInstance")) Then udtGlobal.LaunchInstance = CBool(dr.Item("LaunchInstance"))
					If Not DBNull.Value.Equals(dr.Item("LastSavePath")) Then udtGlobal.LastSavePath = dr.Item("LastSavePath")
					If Not DBNull.Value.Equals(dr.Item("LastOpenPath")) Then udtGlobal.LastOpenPath = dr.Item("LastOpenPath")
					If Not DBNull.Value.Equals(dr.Item("TreeExpand")) Then udtShow.TreeExpand = CBool(dr.Item("TreeExpand"))
					If Not DBNull.Value.Equals(dr.Item("ShowAllVendors")) Then udtShow.ShowAllVendors = CBool(dr.Item("ShowAllVendors"))
					If Not DBNull.Value.Equals(dr.Item("ShowView")) Then udtShow.ShowView = CStr(dr.Item("ShowView"))
					If Not DBNull.Value.Equals(dr.Item("Borders")) Then udtGlobal.Borders = CBool(dr.Item("Borders"))
					If Not DBNull.Value.Equals(dr.Item("Units")) Then udtGlobal.iUnits = CInt(dr.Item("Units"))
					If Not DBNull.Value.Equals(dr.Item("Skin")) Then udtGlobal.SkinName = CStr(dr.Item("Skin"))
					If Not DBNull.Value.Equals(dr.Item("Upgraded")) Then udtGlobal.Upgraded = CBool(dr.Item("Upgraded"))

					If Not DBNull.Value.Equals(dr.Item("formMainX")) Then udtGlobal.formMainPt.X = CInt(dr.Item("formMainX"))
					If Not DBNull.Value.Equals(dr.Item("formMainY")) Then udtGlobal.formMainPt.Y = CInt(dr.Item("formMainY"))
					If Not DBNull.Value.Equals(dr.Item("formMainWidth")) Then udtGlobal.formMainSize.Width = CInt(dr.Item("formMainWidth"))
					If Not DBNull.Value.Equals(dr.Item("formMainHeight")) Then udtGlobal.formMainSize.Height = CInt(dr.Item("formMainHeight"))

					If Not DBNull.Value.Equals(dr.Item("formHelpX")) Then udtGlobal.formHelpPt.X = CInt(dr.Item("formHelpX"))
					If Not DBNull.Value.Equals(dr.Item("formHelpY")) Then udtGlobal.formHelpPt.Y = CInt(dr.Item("formHelpY"))
					If Not DBNull.Value.Equals(dr.Item("formHelpWidth")) Then udtGlobal.formHelpSize.Width = CInt(dr.Item("formHelpWidth"))
					If Not DBNull.Value.Equals(dr.Item("formHelpHeight")) Then udtGlobal.formHelpSize.Height = CInt(dr.Item("formHelpHeight"))
				End If

				' Clamps bad geometry. A negative X or Y becomes 200, and a width or height under
				' 200 becomes 1300 by 900 for the main form or 1000 by 800 for the help form. For
				' example, a saved main width of 150 is restored as 1300, and a missing row leaves
				' zero sizes, which also become the defaults.
				If udtGlobal.formMainPt.X < 0 Then udtGlobal.formMainPt.X = 200
				If udtGlobal.formMainPt.Y < 0 Then udtGlobal.formMainPt.Y = 200
				If udtGlobal.formMainSize.Width < 200 Then udtGlobal.formMainSize.Width = 1300
				If udtGlobal.formMainSize.Height < 200 Then udtGlobal.formMainSize.Height = 900

				If udtGlobal.formHelpPt.X < 0 Then udtGlobal.formHelpPt.X = 200
				If udtGlobal.formHelpPt.Y < 0 Then udtGlobal.formHelpPt.Y = 200
				If udtGlobal.formHelpSize.Width < 200 Then udtGlobal.formHelpSize.Width = 1000
				If udtGlobal.formHelpSize.Height < 200 Then udtGlobal.formHelpSize.Height = 800

				udtGlobal.formMainSize = New Size(udtGlobal.formMainSize.Width, udtGlobal.formMainSize.Height)
				udtGlobal.formMainPt = New Point(udtGlobal.formMainPt.X, udtGlobal.formMainPt.Y)
				udtGlobal.formHelpSize = New Size(udtGlobal.formHelpSize.Width, udtGlobal.formHelpSize.Height)
				udtGlobal.formHelpPt = New Point(udtGlobal.formHelpPt.X, udtGlobal.formHelpPt.Y)

			End With
		Catch Excep As Exception
			'error code
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			' The error is reported, but the steps after the Try still run, so the units, screen
			' size and report defaults are set even when the read failed part way.
			GeneralError(strProcName, Excep)
		Finally
			recSet.Dispose()
		End Try

		' The factor follows the Units just read: 1 gives 2.54 (centimetres per inch, as Settings'
		' Save sets it) with RoundUnits 1, and any other value gives factor 1 with RoundUnits 3.
		If udtGlobal.iUnits = 1 Then
			udtGlobal.dUnits = 2.54  'set units to centimeters if selected
			udtGlobal.RoundUnits = 1
		Else
			udtGlobal.dUnits = 1
			udtGlobal.RoundUnits = 3
		End If

		' Reads the primary screen only, after the database work, so it runs whether or not the
		' settings loaded.
		GetScreenResolution()

		SetInitialReportSettings()

	End Sub

	''' <summary>
	''' The form's state, size and location are captured before the UPDATE so that the current main
	''' window geometry is saved. Help form geometry is not read from a form here; whatever
	''' udtGlobal holds is written. A negative X or Y saved this way is reset to 200 by LoadSettings
	''' at the next load.
	''' </summary>
	Friend Sub UpdateSettings()
		Dim cnn As New SqlCeConnection(gsMaterialsData)
		Dim cmd As New SqlCeCommand
		Dim strSQL As String

		udtGlobal.WindowState = frmMain.WindowState
		udtGlobal.formMainSize.Width = frmMain.Width
		udtGlobal.formMainSize.Height = frmMain.Height

		udtGlobal.formMainPt.X = frmMain.Location.X
		udtGlobal.formMainPt.Y = frmMain.Location.Y

		Try
			cmd.Connection = cnn
			cnn.Open()
			' Text values go through parameters, while booleans and integers are concatenated in.
			' A Boolean concatenates as True or False inside the quotes, and Units as its integer
			' value. Only row ID 0 is targeted, the same row LoadSettings reads, so if that row is
			' missing no row changes.
			strSQL = "UPDATE Settings SET Name = @Name, Email = @Email, Telephone = @Telephone, LastUpdate = @LastUpdate, SessionCode = @SessionCode" &
				   ", LastSavePath = @LastSavePath, LastOpenPath = @LastOpenPath" &
				   ", Skin = @Skin, LaunchInstance = '" & udtGlobal.LaunchInstance & "', Units = " & udtGlobal.iUnits &
				   ", ShowView = @ShowView, TreeExpand = '" & udtShow.TreeExpand & "', ShowAllVendors = '" & udtShow.ShowAllVendors &
				   "', Borders = '" & udtGlobal.Borders &
				   "', formMainX = " & CStr(udtGlobal.formMainPt.X) &
				   ", formMainY = " & CStr(udtGlobal.formMainPt.Y) &
				   ", formMainWidth = " & CStr(udtGlobal.formMainSize.Width) &
				   ", formMainHeight = " & CStr(udtGlobal.formMainSize.Height) &
				   ", formHelpX = " & CStr(udtGlobal.formHelpPt.X) &
				   ", formHelpY = " & CStr(udtGlobal.formHelpPt.Y) &
				   ", formHelpWidth = " & CStr(udtGlobal.formHelpSize.Width) &
				   ", formHelpHeight = " & CStr(udtGlobal.formHelpSize.Height) &
				   ", WindowState = " & CStr(udtGlobal.WindowState) & "WHERE ID = " & CStr(0)

			cmd.CommandText = strSQL
			' Each text field is coalesced to an empty string, so a field that was never set is
			' written as empty text. LastUpdate is turned into text by concatenating it with an
			' empty string.
			cmd.Parameters.AddWithValue("@Name", If(udtGlobal.Name, String.Empty))
			cmd.Parameters.AddWithValue("@Email", If(udtGlobal.Email, String.Empty))
			cmd.Parameters.AddWithValue("@Telephone", If(udtGlobal.Telephone, String.Empty))
			cmd.Parameters.AddWithValue("@LastUpdate", udtGlobal.LastUpdate & String.Empty)
			cmd.Parameters.AddWithValue("@SessionCode", If(udtGlobal.SessionCode, String.Empty))
			cmd.Parameters.AddWithValue("@LastSavePath", If(udtGlobal.LastSavePath, String.Empty))
			cmd.Parameters.AddWithValue("@LastOpenPath", If(udtGlobal.LastOpenPath, String.Empty))
			cmd.Parameters.AddWithValue("@Skin", If(udtGlobal.SkinName, String.Empty))
			cmd.Parameters.AddWithValue("@ShowView", If(udtShow.ShowView, String.Empty))
			cmd.ExecuteNonQuery()

		Catch Excep As Exception
			'error code
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			' This reports without a dialog, unlike LoadSettings. The connection is closed in
			' Finally, and the backup below still runs after a failed update.
			GeneralErrorNoDialog(strProcName, Excep)
		Finally
			cnn.Close()
		End Try

		'now back up files
		AutoBackupFiles()

	End Sub

	''' <summary>
	''' Bounds covers the whole primary screen, including any taskbar area, not just the working
	''' area.
	''' </summary>
	Friend Sub GetScreenResolution()
		udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
		udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

	End Sub

	''' <summary>
	''' These fixed values overwrite udtGuideText every time they run. LoadSettings calls this on
	''' each load, so these styles are never taken from the Settings row.
	''' </summary>
	Friend Sub SetInitialReportSettings()
		Try
			'the following are my default report settings - determined from previous report output
			udtGuideText.sSectionTitleFont = "Arial"
			udtGuideText.sStepLabelFont = "Arial"
			udtGuideText.sBodyFont = "Arial"
			udtGuideText.sTableBodyFont = "Arial"
			udtGuideText.sBulletFont = "Arial"
			udtGuideText.SectionTitleFontSize = 12
			udtGuideText.StepLabelFontSize = 11
			udtGuideText.BodyFontSize = 10
			udtGuideText.TableBodyFontSize = 8
			udtGuideText.BulletFontSize = 12
			udtGuideText.cSectionTitleColor = Color.Black
			udtGuideText.cStepLabelColor = Color.Black
			udtGuideText.cBodyColor = Color.Black
			udtGuideText.cTableBodyColor = Color.Black
			udtGuideText.cBulletColor = Color.Black
			udtGuideText.BulletSymbol = 0
			udtGuideText.iSectionDividerStyle = 1
			udtGuideText.IncludeSectionDividers = True
			udtGuideText.cSectionDividerColor = Color.SteelBlue
			udtGuideText.SectionDividerFontSize = 12

		Catch Excep As Exception
			'error code
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, Excep)
		End Try
	End Sub

	''' <summary>
	''' Works only in retail mode and only when the backup folder already exists. For each of ten
	''' folders under gsSystemPath, it creates a folder of the same name in the backup path and
	''' copies the source into it when the source exists. For example, gsSystemPath\Fabrics\ is
	''' copied to BackUpPath\Fabrics.
	''' </summary>
	Friend Sub AutoBackupFiles()
		If gbRetailMode = False Then Exit Sub
		Try
			Dim sBackupPath As String = udtGlobal.BackUpPath
			If Not System.IO.Directory.Exists(sBackupPath) Then Exit Sub
			frmMain.Cursor = Cursors.WaitCursor

			Dim sPath As String = gsSystemPath & "\Databases\"

			' CreateDirectory returns the existing folder when it is already there, so repeated
			' backups reuse the same target. The target is created even when the source folder is
			' missing.
			Dim sName As DirectoryInfo = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Embroidery\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Equipment\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Fabrics\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Notions\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Patterns\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Projects\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Publications\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Sources\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

			sPath = gsSystemPath & "\Stash\"

			sName = System.IO.Directory.CreateDirectory(sBackupPath & "\" & New System.IO.DirectoryInfo(sPath).Name)

			If System.IO.Directory.Exists(sPath) Then CopyFilesAndFolders(New System.IO.DirectoryInfo(sPath), sName)

		Catch Excep As Exception
			'error code
			Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strProcName, Excep)
		Finally
			' Runs on every exit from the Try, including the early exit when the backup folder is
			' missing, so the cursor never stays on wait.
			frmMain.Cursor = Cursors.Default
		End Try
	End Sub


End Module
