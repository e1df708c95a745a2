''' <summary>
''' Reads and writes the Notions table, its lookup lists (NotionsTypes, ColorFamilies) and
''' NotionsPrintSettings, and fills the Notions screen's tree and combos. LoadNotionsRecord and the
''' other record members touch no control, because the report modules call them too.
''' </summary>
Module modNotionsData

	''' <summary>
	''' Set to the screen's default instance by LoadNotionsArrays. The tree, combo and delete
	''' members below read controls through it and need that sub to have run first.
	''' </summary>
	Private fNotions As frmNotions

	''' <summary>Points the module-level control references at the Notions screen.</summary>
	Friend Sub LoadNotionsArrays()
		fNotions = frmNotions
		With fNotions
			' These shared references are the same ones LoadFabricArrays sets, so whichever of the
			' two subs ran last decides which screen they point at.
			picColors = New PictureBox() {.picColor0, .picColor1, .picColor2, .picColor3, .picColor4, .picColor5, .picColor6, .picColor7, .picColor8, .picColor9}
			picPhoto1 = .picPhoto1
			picPhoto2 = .picPhoto2
			txtColors = .txtColors
			webPrint = .webPrint
			rtfEdit = .rtfEdit
			cboVendors = .cboVendors
			' cboUnits is the Friend field declared in modFabricsData. After this line,
			' LoadUnitsCombo fills the Notions combo instead of the Fabrics one.
			cboUnits = .cboUnits
		End With
	End Sub

	''' <summary>Rebuilds tvNotions with the view, construction, type and colour family filters.</summary>
	Friend Sub LoadNotionsListBox()
		' Three column, value filter pairs follow the table name. Construction uses
		' udtShow.ShowConstruction, the same udtShow field the Fabrics tree filters on.
		LoadRecordTree(fNotions.tvNotions, GetFilteredTable("Notions", "Construction", udtShow.ShowConstruction, "Type", udtShow.ShowType, "ColorFamily", udtShow.ShowColorFamily),
			"Construction", "Type", "ColorFamily", "Storage")
	End Sub

	''' <summary>The fixed construction list, and the same with "All" first in the filter.</summary>
	Friend Sub LoadNotionsConstruction()
		' Construction here is a fixed list rather than a table. That is why there are no Check,
		' Save or Delete members for it below.
		Dim sItems() As String = {"Woven", "Knit", "Braided", "Lace", "Non-Woven", "Metal", "Plastic", "Wood", "Other"}
		LoadFixedCombo(fNotions.cboConstruction, sItems)
		' With "All" in front, the filter combo holds 10 items instead of 9. For example, "Woven"
		' is index 1 there but index 0 in cboConstruction.
		LoadFixedCombo(fNotions.cboShowNConstruction, New String() {"All"}.Concat(sItems).ToArray)
	End Sub

	Friend Sub LoadNotionsTypesCombo()
		LoadLookupCombo("NotionsTypes", fNotions.cboType, fNotions.cboShowNType)
	End Sub

	Friend Sub LoadNotionsColorFamilyCombo()
		LoadLookupCombo("ColorFamilies", fNotions.cboColorFamily, fNotions.cboShowColorFamily)
	End Sub

	Friend Sub LoadNotionsSettings()
		udtNotionSettings = LoadPrintSettings("NotionsPrintSettings", udtNotionSettings)
	End Sub

	'**************************************************************** Notion records **************************************************************************

	''' <summary>Fills udtNotion from the row named udtNotion.Name; no control is touched.</summary>
	Friend Sub LoadNotionsRecord()
		' The row is found by udtNotion.Name, and Name is not read back.
		Dim dr As DataRow = GetRecordRow("Notions", udtNotion.Name)
		' With no matching row, udtNotion keeps the values of whatever was loaded before.
		If dr Is Nothing Then Exit Sub
		With udtNotion
			.Active = FieldBool(dr, "Active")
			.Storage = FieldText(dr, "Storage")
			.Construction = FieldText(dr, "Construction")
			.Type = FieldText(dr, "Type")
			.ColorFamily = FieldText(dr, "ColorFamily")
			.Width = FieldText(dr, "Width")
			.Length = FieldText(dr, "Length")
			.Weight = FieldText(dr, "Weight")
			.Size = FieldText(dr, "Size")
			.Description = FieldText(dr, "Description")
			.Colors = FieldText(dr, "Colors")
			.ColorName = FieldText(dr, "ColorName")
			.Fibers = FieldText(dr, "Fibers")
			.Care = FieldText(dr, "Care")
			.Source = FieldText(dr, "Source")
			.Price = FieldText(dr, "Price")
			.Quantity = FieldText(dr, "Quantity")
			.QuantityLeft = FieldText(dr, "QuantityLeft")
			.Units = FieldText(dr, "Units")
			.DatePurchased = FieldDate(dr, "DatePurchased")
			.Image1 = FieldText(dr, "Image1")
			.Image2 = FieldText(dr, "Image2")
			.Upgraded = FieldBool(dr, "Upgraded")
		End With
	End Sub

	''' <summary>Column, value pairs of every udtNotion field, for Save and Update.</summary>
	Private Function NotionFields() As Object()
		With udtNotion
			' There are 24 pairs in 48 elements, names at even indexes and values at odd ones.
			' Save and Update both use this array, so a new column goes here and into
			' LoadNotionsRecord.
			Return New Object() {"Name", .Name, "Active", .Active, "Storage", .Storage, "Construction", .Construction,
				"Type", .Type, "ColorFamily", .ColorFamily, "Width", .Width, "Length", .Length, "Weight", .Weight,
				"Size", .Size, "Description", .Description, "Colors", .Colors, "ColorName", .ColorName,
				"Fibers", .Fibers, "Care", .Care, "Source", .Source, "Price", .Price, "Quantity", .Quantity,
				"QuantityLeft", .QuantityLeft, "Units", .Units, "DatePurchased", DateOrNull(.DatePurchased),
				"Image1", .Image1, "Image2", .Image2, "Upgraded", .Upgraded}
		End With
	End Function

	Friend Function GetNotionsRecordCount() As Integer
		Return GetRecordCount("Notions")
	End Function

	Friend Function CheckForNotionsRecord() As Boolean
		Return CheckForRecord("Notions", udtNotion.Name)
	End Function

	Friend Sub SaveNotionsRecord()
		InsertRecord("Notions", NotionFields())
	End Sub

	Friend Sub UpdateNotionsRecord()
		UpdateRecord("Notions", NotionFields())
	End Sub

	Friend Sub DeleteNotionsRecord()
		DeleteRecord("Notions", udtNotion.Name)
		' Rebuilding tvNotions needs LoadNotionsArrays to have set fNotions.
		LoadNotionsListBox()
	End Sub

	'**************************************************************** Lookup entries **************************************************************************

	Friend Function CheckForNotionsTypeRecord() As Boolean
		Return CheckForRecord("NotionsTypes", udtNotion.Type)
	End Function

	Friend Sub SaveNotionsTypeRecord()
		SaveLookupRecord("NotionsTypes", udtNotion.Type)
		LoadNotionsTypesCombo()
	End Sub

	Friend Sub DeleteNotionsTypeRecord()
		DeleteRecord("NotionsTypes", udtNotion.Type)
		LoadNotionsTypesCombo()
	End Sub

	Friend Function CheckForNotionsColorFamilyRecord() As Boolean
		' ColorFamilies is shared with the Fabrics screen. A save or delete here reloads only the
		' Notions combos.
		Return CheckForRecord("ColorFamilies", udtNotion.ColorFamily)
	End Function

	Friend Sub SaveNotionsColorFamilyRecord()
		SaveLookupRecord("ColorFamilies", udtNotion.ColorFamily)
		LoadNotionsColorFamilyCombo()
	End Sub

	Friend Sub DeleteNotionsColorFamilyRecord()
		DeleteRecord("ColorFamilies", udtNotion.ColorFamily)
		LoadNotionsColorFamilyCombo()
	End Sub

End Module
