Imports DevExpress.XtraEditors

''' <summary>
''' Reads and writes the Fabrics table, its lookup lists (ConstructionTypes, ColorFamilies) and
''' FabricPrintSettings, and fills the Fabrics screen's tree and combos. LoadFabricRecord and the
''' other record members touch no control, because the report modules call them too.
''' </summary>
Module modFabricsData

	''' <summary>
	''' Holds the screen's default instance once LoadFabricArrays has run. Every tree and combo
	''' member below reaches its controls through it, so LoadFabricArrays must run first or those
	''' members meet a null reference.
	''' </summary>
	Private fFabrics As frmFabrics
	' Fabrics and Notions both have a Units combo; the screen that loads last owns it.
	Friend cboUnits As ComboBoxEdit

	''' <summary>Points the module-level control references at the Fabrics screen.</summary>
	Friend Sub LoadFabricArrays()
		fFabrics = frmFabrics
		With fFabrics
			' picColors, the photo boxes, txtColors, webPrint, rtfEdit and cboVendors are the same
			' references LoadNotionsArrays sets. After the user switches screens, this sub must
			' run again before they point back at the Fabrics controls.
			picColors = New PictureBox() {.picColor0, .picColor1, .picColor2, .picColor3, .picColor4, .picColor5, .picColor6, .picColor7, .picColor8, .picColor9}
			picPhoto1 = .picPhoto1
			picPhoto2 = .picPhoto2
			txtColors = .txtColors
			webPrint = .webPrint
			rtfEdit = .rtfEdit
			cboVendors = .cboVendors
			cboUnits = .cboUnits
		End With
	End Sub

	''' <summary>Rebuilds tvMaterials with the view, construction and colour family filters.</summary>
	Friend Sub LoadFabricListBox()
		' The table name is followed by column, value pairs: Construction is matched with
		' udtShow.ShowConstruction and ColorFamily with udtShow.ShowColorFamily. The four column
		' names after the filtered table go to LoadRecordTree.
		LoadRecordTree(fFabrics.tvMaterials, GetFilteredTable("Fabrics", "Construction", udtShow.ShowConstruction, "ColorFamily", udtShow.ShowColorFamily),
			"Construction", "ColorFamily", "Storage", "Source")
	End Sub

	Friend Sub LoadConstructionTypesCombo()
		' On this screen the construction list comes from the ConstructionTypes table.
		' SaveConstructionTypeRecord and DeleteConstructionTypeRecord reload it after each change.
		LoadLookupCombo("ConstructionTypes", fFabrics.cboConstruction, fFabrics.cboShowConstruction)
	End Sub

	Friend Sub LoadFabricsColorFamiliesCombo()
		' ColorFamilies is the same table the Notions screen reads, so an entry saved or deleted
		' here changes that list too. Only this screen's two combos are reloaded here.
		LoadLookupCombo("ColorFamilies", fFabrics.cboColorFamily, fFabrics.cboShowColorFamily)
	End Sub

	Friend Sub LoadSpreadTypes()
		LoadFixedCombo(fFabrics.cboSpreadType, "Single Layer", "Lengthwise Fold", "Crosswise Fold", "Double Fold", "With Nap", "Without Nap")
	End Sub

	Friend Sub LoadDirectionCombo()
		LoadFixedCombo(fFabrics.cboDirection, "One Way", "Two Way", "Four Way", "Non-Directional")
	End Sub

	Friend Sub LoadStretchCombos()
		' Both stretch combos get the same four levels, from None to High.
		LoadFixedCombo(fFabrics.cboHStretch, "None", "Low", "Medium", "High")
		LoadFixedCombo(fFabrics.cboVStretch, "None", "Low", "Medium", "High")
	End Sub

	''' <summary>Purchase units of the Fabrics or Notions screen, whichever loaded last.</summary>
	Friend Sub LoadUnitsCombo()
		' Run this only after the Arrays sub of the screen being shown. Otherwise the list goes
		' into the other screen's Units combo.
		LoadFixedCombo(cboUnits, "Yards", "Meters", "Inches", "Centimeters", "Each", "Package")
	End Sub

	Friend Sub LoadFabricPrintSettings()
		' The current udtFabricSettings is passed in, and the returned value replaces it.
		udtFabricSettings = LoadPrintSettings("FabricPrintSettings", udtFabricSettings)
	End Sub

	'**************************************************************** Fabric records **************************************************************************

	''' <summary>Fills udtFabric from the row named udtFabric.Name; no control is touched.</summary>
	Friend Sub LoadFabricRecord()
		' The row is found by the key already set in udtFabric.Name, which is why Name itself is
		' never read back below.
		Dim dr As DataRow = GetRecordRow("Fabrics", udtFabric.Name)
		' With no matching row, every field of udtFabric is left as it was, so values from the
		' previously loaded fabric remain.
		If dr Is Nothing Then Exit Sub
		With udtFabric
			.Active = FieldBool(dr, "Active")
			.Storage = FieldText(dr, "Storage")
			.ColorFamily = FieldText(dr, "ColorFamily")
			.Construction = FieldText(dr, "Construction")
			.Description = FieldText(dr, "Description")
			.Colors = FieldText(dr, "Colors")
			.Fibers = FieldText(dr, "Fibers")
			.Width = FieldText(dr, "Width")
			.Weight = FieldText(dr, "Weight")
			.TopSelvage = FieldText(dr, "TopSelvage")
			.BottomSelvage = FieldText(dr, "BottomSelvage")
			.Direction = FieldText(dr, "Direction")
			.SpreadType = FieldText(dr, "SpreadType")
			.Length = FieldText(dr, "Length")
			.Size = FieldText(dr, "Size")
			.ColorName = FieldText(dr, "ColorName")
			.Care = FieldText(dr, "Care")
			.HStretch = FieldText(dr, "HStretch")
			.VStretch = FieldText(dr, "VStretch")
			.Source = FieldText(dr, "Source")
			' Price, Quantity and QuantityLeft are read with FieldText, so they come back as text
			' rather than through FieldNumber.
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

	''' <summary>Column, value pairs of every udtFabric field, for Save and Update.</summary>
	Private Function FabricFields() As Object()
		With udtFabric
			' There are 29 pairs in 58 elements: column names sit at even indexes and values at
			' odd ones, with Name first. Save and Update share this array, so a new column needs
			' one pair here and one line in LoadFabricRecord.
			Return New Object() {"Name", .Name, "Active", .Active, "Storage", .Storage, "ColorFamily", .ColorFamily,
				"Construction", .Construction, "Description", .Description, "Colors", .Colors, "Fibers", .Fibers,
				"Width", .Width, "Weight", .Weight, "TopSelvage", .TopSelvage, "BottomSelvage", .BottomSelvage,
				"Direction", .Direction, "SpreadType", .SpreadType, "Length", .Length, "Size", .Size,
				"ColorName", .ColorName, "Care", .Care, "HStretch", .HStretch, "VStretch", .VStretch,
				"Source", .Source, "Price", .Price, "Quantity", .Quantity, "QuantityLeft", .QuantityLeft,
				"Units", .Units, "DatePurchased", DateOrNull(.DatePurchased), "Image1", .Image1, "Image2", .Image2,
				"Upgraded", .Upgraded}
		End With
	End Function

	Friend Function GetFabricRecordCount() As Integer
		Return GetRecordCount("Fabrics")
	End Function

	Friend Function CheckForFabricRecord() As Boolean
		Return CheckForRecord("Fabrics", udtFabric.Name)
	End Function

	Friend Sub SaveFabricRecord()
		InsertRecord("Fabrics", FabricFields())
	End Sub

	Friend Sub UpdateFabricRecord()
		UpdateRecord("Fabrics", FabricFields())
	End Sub

	Friend Sub DeleteFabricRecord()
		DeleteRecord("Fabrics", udtFabric.Name)
		' Rebuilding tvMaterials touches the screen, so unlike the other record members this one
		' needs LoadFabricArrays to have run.
		LoadFabricListBox()
	End Sub

	'**************************************************************** Lookup entries **************************************************************************

	Friend Function CheckForConstructionTypeRecord() As Boolean
		' The lookup members use udtFabric.Construction or udtFabric.ColorFamily as the entry key,
		' so set that field to the entry's text before calling them.
		Return CheckForRecord("ConstructionTypes", udtFabric.Construction)
	End Function

	Friend Sub SaveConstructionTypeRecord()
		SaveLookupRecord("ConstructionTypes", udtFabric.Construction)
		LoadConstructionTypesCombo()
	End Sub

	Friend Sub DeleteConstructionTypeRecord()
		DeleteRecord("ConstructionTypes", udtFabric.Construction)
		LoadConstructionTypesCombo()
	End Sub

	Friend Function CheckForFabricColorFamilyRecord() As Boolean
		Return CheckForRecord("ColorFamilies", udtFabric.ColorFamily)
	End Function

	Friend Sub SaveFabricColorFamilyRecord()
		SaveLookupRecord("ColorFamilies", udtFabric.ColorFamily)
		LoadFabricsColorFamiliesCombo()
	End Sub

	Friend Sub DeleteFabricColorFamilyRecord()
		DeleteRecord("ColorFamilies", udtFabric.ColorFamily)
		LoadFabricsColorFamiliesCombo()
	End Sub

End Module
