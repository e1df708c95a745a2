Imports DevExpress.XtraEditors

''' <summary>
''' The Equipment table and its EquipmentTypes list. Records are keyed by Name (udtEquipment.Name);
''' the record members fill or write udtEquipment and touch no control, since the report modules
''' call them too.
''' </summary>
Module modEquipmentData

	' frmEquipment's tree and type combos, set by LoadEquipmentArrays.
	Private tvEquipment As TreeView
	Private cboType As ComboBoxEdit
	Private cboShowType As ComboBoxEdit

	''' <summary>Points the module-level control references at frmEquipment's controls.</summary>
	Friend Sub LoadEquipmentArrays()
		picPhoto1 = frmEquipment.picPhoto1
		picPhoto2 = frmEquipment.picPhoto2
		webPrint = frmEquipment.webPrint
		rtfEdit = frmEquipment.rtfEdit
		cboVendors = frmEquipment.cboVendors
		tvEquipment = frmEquipment.tvEquipment
		cboType = frmEquipment.cboType
		cboShowType = frmEquipment.cboShowType
	End Sub

	''' <summary>Rebuilds the tree with the view and type filters of udtShow.</summary>
	Friend Sub LoadEquipmentListBox()
		LoadRecordTree(tvEquipment, GetFilteredTable("Equipment", "Type", udtShow.ShowType), "Type", "Mfg", "Model")
	End Sub

	Friend Sub LoadEquipmentTypesCombo()
		LoadLookupCombo("EquipmentTypes", cboType, cboShowType)
	End Sub

	Friend Sub LoadEquipmentSettings()
		udtEquipmentSettings = LoadPrintSettings("EquipmentPrintSettings", udtEquipmentSettings)
	End Sub

	''' <summary>Fills every field of udtEquipment from the row named udtEquipment.Name.</summary>
	Friend Sub LoadEquipmentRecord()
		Try
			Dim dr As DataRow = GetRecordRow("Equipment", udtEquipment.Name)
			If dr Is Nothing Then Exit Sub
			With udtEquipment
				.Active = FieldBool(dr, "Active")
				.Storage = FieldText(dr, "Storage")
				.Type = FieldText(dr, "Type")
				.Mfg = FieldText(dr, "Mfg")
				.Model = FieldText(dr, "Model")
				.Serial = FieldText(dr, "Serial")
				.Warranty = FieldText(dr, "Warranty")
				.Description = FieldText(dr, "Description")
				.Dimensions = FieldText(dr, "Dimensions")
				.Accessories = FieldText(dr, "Accessories")
				.Source = FieldText(dr, "Source")
				.Price = FieldNumber(dr, "Price")
				.Quantity = FieldNumber(dr, "Quantity")
				.QtyLeft = FieldNumber(dr, "QtyLeft")
				.DatePurchased = FieldDate(dr, "DatePurchased")
				.Image1 = FieldText(dr, "Image1")
				.Image2 = FieldText(dr, "Image2")
				.Notes = FieldText(dr, "Notes")
				.Upgraded = FieldBool(dr, "Upgraded")
			End With
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	Friend Function GetEquipmentRecordCount() As Integer
		Return GetRecordCount("Equipment")
	End Function

	Friend Function CheckForEquipmentRecord() As Boolean
		Return CheckForRecord("Equipment", udtEquipment.Name)
	End Function

	''' <summary>Every field of udtEquipment as column, value pairs for InsertRecord and UpdateRecord.</summary>
	Private Function EquipmentFields() As Object()
		With udtEquipment
			Return {"Name", .Name, "Active", .Active, "Storage", .Storage, "Type", .Type, "Mfg", .Mfg,
				"Model", .Model, "Serial", .Serial, "Warranty", .Warranty, "Description", .Description,
				"Dimensions", .Dimensions, "Accessories", .Accessories, "Source", .Source, "Price", .Price,
				"Quantity", .Quantity, "QtyLeft", .QtyLeft, "DatePurchased", DateOrNull(.DatePurchased),
				"Image1", .Image1, "Image2", .Image2, "Notes", .Notes, "Upgraded", .Upgraded}
		End With
	End Function

	Friend Sub SaveEquipmentRecord()
		InsertRecord("Equipment", EquipmentFields())
	End Sub

	Friend Sub UpdateEquipmentRecord()
		UpdateRecord("Equipment", EquipmentFields())
	End Sub

	''' <summary>Deletes the record named udtEquipment.Name and rebuilds the tree.</summary>
	Friend Sub DeleteEquipmentRecord()
		DeleteRecord("Equipment", udtEquipment.Name)
		LoadEquipmentListBox()
	End Sub

	'**************************************************************** Equipment types (udtEquipment.Type) **************************************************************************

	Friend Function CheckForEquipmentTypeRecord() As Boolean
		Return CheckForRecord("EquipmentTypes", udtEquipment.Type)
	End Function

	Friend Sub SaveEquipmentTypeRecord()
		SaveLookupRecord("EquipmentTypes", udtEquipment.Type)
		LoadEquipmentTypesCombo()
	End Sub

	Friend Sub DeleteEquipmentTypeRecord()
		DeleteRecord("EquipmentTypes", udtEquipment.Type)
		LoadEquipmentTypesCombo()
	End Sub

End Module
