Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors

''' <summary>
''' Generic reads and writes on SNS.sdf that the record modules share. Parameters are passed as
''' name, value pairs ("@Name", udtFabric.Name, ...). A record is keyed by its Name column.
''' </summary>
Module modDataAccess

	''' <summary>Runs a SELECT with @parameters and returns its rows (an empty table on error).</summary>
	Friend Function GetDataTable(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As DataTable
		Dim cnn As New SqlCeConnection(gsMaterialsData)
		Dim recSet As New DataTable
		Try
			With New SqlCeDataAdapter(strSQL, cnn)
				For i As Integer = 0 To oParams.Length - 2 Step 2
					.SelectCommand.Parameters.AddWithValue(CStr(oParams(i)), oParams(i + 1))
				Next
				' Fill opens and closes the connection itself.
				.Fill(recSet)
			End With
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
		Return recSet
	End Function

	''' <summary>Runs an INSERT, UPDATE or DELETE with @parameters; returns the rows changed.</summary>
	Friend Function ExecuteSQL(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As Integer
		Dim cnn As New SqlCeConnection(gsMaterialsData)
		ExecuteSQL = 0
		Try
			cnn.Open()
			With New SqlCeCommand(strSQL, cnn)
				For i As Integer = 0 To oParams.Length - 2 Step 2
					.Parameters.AddWithValue(CStr(oParams(i)), oParams(i + 1))
				Next
				ExecuteSQL = .ExecuteNonQuery()
			End With
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		Finally
			cnn.Close()
		End Try
	End Function

	'**************************************************************** Records keyed by Name **************************************************************************

	Friend Function GetRecordCount(ByVal sTable As String) As Integer
		Return GetDataTable("SELECT Name FROM " & sTable).Rows.Count
	End Function

	Friend Function CheckForRecord(ByVal sTable As String, ByVal sName As String) As Boolean
		Return GetDataTable("SELECT Name FROM " & sTable & " WHERE Name = @Name", "@Name", sName).Rows.Count > 0
	End Function

	''' <summary>The row named sName, or Nothing.</summary>
	Friend Function GetRecordRow(ByVal sTable As String, ByVal sName As String) As DataRow
		Dim recSet As DataTable = GetDataTable("SELECT * FROM " & sTable & " WHERE Name = @Name", "@Name", sName)
		If recSet.Rows.Count = 0 Then Return Nothing
		Return recSet.Rows(0)
	End Function

	Friend Sub DeleteRecord(ByVal sTable As String, ByVal sName As String)
		ExecuteSQL("DELETE FROM " & sTable & " WHERE Name = @Name", "@Name", sName)
	End Sub

	''' <summary>INSERT of column, value pairs: InsertRecord("Fabrics", "Name", udtFabric.Name, "Active", ...).</summary>
	Friend Sub InsertRecord(ByVal sTable As String, ByVal ParamArray oFields() As Object)
		Dim sColumns As String = String.Empty
		Dim sValues As String = String.Empty
		Dim oParams As New List(Of Object)
		For i As Integer = 0 To oFields.Length - 2 Step 2
			sColumns &= If(i = 0, "", ", ") & oFields(i)
			sValues &= If(i = 0, "", ", ") & "@" & oFields(i)
			oParams.Add("@" & oFields(i))
			oParams.Add(oFields(i + 1))
		Next
		ExecuteSQL("INSERT INTO " & sTable & " (" & sColumns & ") VALUES (" & sValues & ")", oParams.ToArray)
	End Sub

	''' <summary>UPDATE of column, value pairs on the row whose Name is the "Name" pair's value.</summary>
	Friend Sub UpdateRecord(ByVal sTable As String, ByVal ParamArray oFields() As Object)
		Dim sSet As String = String.Empty
		Dim oParams As New List(Of Object)
		For i As Integer = 0 To oFields.Length - 2 Step 2
			If CStr(oFields(i)) <> "Name" Then sSet &= If(sSet = "", "", ", ") & oFields(i) & " = @" & oFields(i)
			oParams.Add("@" & oFields(i))
			oParams.Add(oFields(i + 1))
		Next
		ExecuteSQL("UPDATE " & sTable & " SET " & sSet & " WHERE Name = @Name", oParams.ToArray)
	End Sub

	''' <summary>The column's text; DBNull gives "".</summary>
	Friend Function FieldText(ByVal dr As DataRow, ByVal sColumn As String) As String
		If DBNull.Value.Equals(dr.Item(sColumn)) Then Return String.Empty
		Return CStr(dr.Item(sColumn))
	End Function

	''' <summary>The column as Boolean; DBNull gives False.</summary>
	Friend Function FieldBool(ByVal dr As DataRow, ByVal sColumn As String) As Boolean
		If DBNull.Value.Equals(dr.Item(sColumn)) Then Return False
		Return CBool(dr.Item(sColumn))
	End Function

	''' <summary>A DATETIME column as the date's text; DBNull gives "".</summary>
	Friend Function FieldDate(ByVal dr As DataRow, ByVal sColumn As String) As String
		If DBNull.Value.Equals(dr.Item(sColumn)) Then Return String.Empty
		Return CDate(dr.Item(sColumn)).ToShortDateString
	End Function

	''' <summary>A date given as text for a DATETIME column: "" gives DBNull.</summary>
	Friend Function DateOrNull(ByVal sDate As String) As Object
		If sDate Is Nothing OrElse sDate.Trim = String.Empty Then Return DBNull.Value
		Return CDate(sDate)
	End Function

	'**************************************************************** Record trees **************************************************************************

	''' <summary>
	''' Rows of sTable with the view filter of udtShow.ShowView ("Show All" or active only) and the
	''' given column, filter pairs ("Construction", udtShow.ShowConstruction, ...); "All" passes every
	''' row. Ordered by Name.
	''' </summary>
	Friend Function GetFilteredTable(ByVal sTable As String, ByVal ParamArray sFilters() As String) As DataTable
		Dim strSQL As String = "SELECT * FROM " & sTable & " WHERE (@ShowView = 'Show All' OR Active = 1)"
		Dim oParams As New List(Of Object) From {"@ShowView", udtShow.ShowView}
		For i As Integer = 0 To sFilters.Length - 2 Step 2
			strSQL &= " AND (@Show" & i & " = 'All' OR " & sFilters(i) & " = @Show" & i & ")"
			oParams.Add("@Show" & i)
			oParams.Add(If(sFilters(i + 1), "All"))
		Next
		Return GetDataTable(strSQL & " ORDER BY Name", oParams.ToArray)
	End Function

	''' <summary>
	''' Rebuilds tv: one node per row (Text and Tag = Name, image 1 "Active12" or 0 "Inactive12"), with
	''' a child node per non-empty detail column (image 2 + its place: B0, B1 ...; Tag = the record's
	''' Name). Expanded when udtShow.TreeExpand ("Show Details").
	''' </summary>
	Friend Sub LoadRecordTree(ByVal tv As TreeView, ByVal recSet As DataTable, ByVal ParamArray sDetails() As String)
		Try
			tv.BeginUpdate()
			tv.Nodes.Clear()
			For Each dr As DataRow In recSet.Rows
				Dim iImage As Integer = If(FieldBool(dr, "Active"), 1, 0)
				Dim tn As TreeNode = tv.Nodes.Add(CStr(dr("Name")), CStr(dr("Name")), iImage, iImage)
				tn.Tag = CStr(dr("Name"))
				For i As Integer = 0 To sDetails.Length - 1
					If FieldText(dr, sDetails(i)) <> String.Empty Then
						tn.Nodes.Add(sDetails(i), FieldText(dr, sDetails(i)), i + 2, i + 2).Tag = tn.Tag
					End If
				Next
			Next
			If udtShow.TreeExpand Then tv.ExpandAll() Else tv.CollapseAll()
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		Finally
			tv.EndUpdate()
		End Try
	End Sub

	'**************************************************************** Lookup lists **************************************************************************
	' A lookup table has the one column Name: CheckForRecord and DeleteRecord serve it too.

	''' <summary>
	''' Fills cboField with the Name column of sTable and cboFilter (may be Nothing) with "All" first,
	''' then the same names. The texts shown are kept; a filter whose entry is gone returns to "All".
	''' </summary>
	Friend Sub LoadLookupCombo(ByVal sTable As String, ByVal cboField As ComboBoxEdit, ByVal cboFilter As ComboBoxEdit)
		Dim recSet As DataTable = GetDataTable("SELECT Name FROM " & sTable & " ORDER BY Name")
		Dim sNames As New List(Of String)
		For Each dr As DataRow In recSet.Rows
			sNames.Add(FieldText(dr, "Name"))
		Next
		If cboField IsNot Nothing Then LoadFixedCombo(cboField, sNames.ToArray)
		If cboFilter IsNot Nothing Then
			sNames.Remove("All")
			sNames.Insert(0, "All")
			LoadFixedCombo(cboFilter, sNames.ToArray)
			If cboFilter.Properties.Items.IndexOf(cboFilter.Text) < 0 Then cboFilter.Text = "All"
		End If
	End Sub

	''' <summary>Replaces the items of cbo with sItems, keeping the text shown.</summary>
	Friend Sub LoadFixedCombo(ByVal cbo As ComboBoxEdit, ByVal ParamArray sItems() As String)
		Dim sText As String = cbo.Text
		cbo.Properties.Items.Clear()
		cbo.Properties.Items.AddRange(sItems)
		cbo.Text = sText
	End Sub

	Friend Sub SaveLookupRecord(ByVal sTable As String, ByVal sName As String)
		ExecuteSQL("INSERT INTO " & sTable & " (Name) VALUES (@Name)", "@Name", sName)
	End Sub

	''' <summary>
	''' Returns oSettings (a print-settings structure, e.g. udtEquipmentSettings) with every field set
	''' from the same-named column of row ID 0 of sTable; a missing row or a null column keeps the
	''' field as it was. Use: udtEquipmentSettings = LoadPrintSettings("EquipmentPrintSettings", udtEquipmentSettings)
	''' </summary>
	Friend Function LoadPrintSettings(ByVal sTable As String, ByVal oSettings As ValueType) As ValueType
		Dim recSet As DataTable = GetDataTable("SELECT * FROM " & sTable & " WHERE ID = 0")
		Try
			If recSet.Rows.Count = 0 Then Return oSettings
			' oSettings holds a boxed copy of the structure, so SetValue changes that copy. (Typed as
			' ValueType, not Object, so that Visual Basic does not hand SetValue a copy of the box.)
			For Each fi As Reflection.FieldInfo In oSettings.GetType.GetFields
				If recSet.Columns.Contains(fi.Name) AndAlso Not DBNull.Value.Equals(recSet.Rows(0)(fi.Name)) Then
					fi.SetValue(oSettings, Convert.ChangeType(recSet.Rows(0)(fi.Name), fi.FieldType))
				End If
			Next
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
		Return oSettings
	End Function

	''' <summary>The text of a numeric column (Price, Quantity ...); DBNull gives "0", as the screens' Clear does.</summary>
	Friend Function FieldNumber(ByVal dr As DataRow, ByVal sColumn As String) As String
		If DBNull.Value.Equals(dr.Item(sColumn)) Then Return "0"
		Return CStr(dr.Item(sColumn))
	End Function

End Module
