''' <summary>
''' Helpers the record modules share beside modDataAccess: the print settings of a report kind and
''' the text of a numeric field.
''' </summary>
Module modRecordData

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
