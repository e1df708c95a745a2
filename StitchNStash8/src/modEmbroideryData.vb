''' <summary>
''' Reads and writes the Embroidery table, its lookup lists (EmbroideryCategories,
''' EmbroideryCompanies, ColorFamilies) and EmbroideryPrintSettings, and fills the Embroidery
''' screen's tree and combos. LoadEmbroideryRecord and the other record members touch no control,
''' because the report modules call them too.
''' </summary>
Module modEmbroideryData

	''' <summary>
	''' This form reference is set only by LoadEmbroideryArrays. Every member that reads a control
	''' through it throws NullReferenceException if called first.
	''' </summary>
	Private fEmbroidery As frmEmbroidery

	''' <summary>Points the module-level control references at the Embroidery screen.</summary>
	Friend Sub LoadEmbroideryArrays()
		fEmbroidery = frmEmbroidery
		With fEmbroidery
			' The ten colour boxes sit at indices 0 to 9, matching the palette slot numbers.
			picColors = New PictureBox() {.picColor0, .picColor1, .picColor2, .picColor3, .picColor4, .picColor5, .picColor6, .picColor7, .picColor8, .picColor9}
			' Only two photo references are set for this screen. picPhoto3 and picPhoto4 keep
			' whatever the last screen assigned.
			picPhoto1 = .picPhoto1
			picPhoto2 = .picPhoto2
			txtColors = .txtColors
			webPrint = .webPrint
			rtfEdit = .rtfEdit
			cboVendors = .cboVendors
		End With
	End Sub

	''' <summary>Rebuilds tvEmbroidery with the view, category, company and colour family filters.</summary>
	Friend Sub LoadEmbroideryListBox()
		' The detail images are Category 2, Company 3, ColorFamily 4 and Artist 5. The
		' colour-family filter compares the ColorFamily column with udtShow.ShowColorFamily.
		LoadRecordTree(fEmbroidery.tvEmbroidery, GetFilteredTable("Embroidery", "Category", udtShow.ShowCategory, "Company", udtShow.ShowCompany, "ColorFamily", udtShow.ShowColorFamily),
			"Category", "Company", "ColorFamily", "Artist")
	End Sub

	Friend Sub LoadEmbroideryCategoriesCombo()
		LoadLookupCombo("EmbroideryCategories", fEmbroidery.cboCategory, fEmbroidery.cboShowCategory)
	End Sub

	Friend Sub LoadEmbroideryCompaniesCombo()
		LoadLookupCombo("EmbroideryCompanies", fEmbroidery.cboCompany, fEmbroidery.cboShowCompany)
	End Sub

	Friend Sub LoadEmbroideryColorFamiliesCombo()
		LoadLookupCombo("ColorFamilies", fEmbroidery.cboColorFamily, fEmbroidery.cboShowColorFamily)
	End Sub

	Friend Sub LoadEmbroiderySettings()
		' The boxed copy returned by LoadPrintSettings is assigned back. A missing ID 0 row leaves
		' the settings unchanged.
		udtEmbroiderySettings = LoadPrintSettings("EmbroideryPrintSettings", udtEmbroiderySettings)
	End Sub

	'**************************************************************** Embroidery records **************************************************************************

	''' <summary>Fills udtEmbroidery from the row named udtEmbroidery.Name; no control is touched.</summary>
	Friend Sub LoadEmbroideryRecord()
		' There is no Try here. GetDataTable handles its own errors by returning an empty table,
		' which ends up here as Nothing and exits, but a missing column throws to the caller.
		Dim dr As DataRow = GetRecordRow("Embroidery", udtEmbroidery.Name)
		' An unknown name leaves udtEmbroidery holding its previous values.
		If dr Is Nothing Then Exit Sub
		With udtEmbroidery
			.Active = FieldBool(dr, "Active")
			.Category = FieldText(dr, "Category")
			.Artist = FieldText(dr, "Artist")
			.Company = FieldText(dr, "Company")
			.Description = FieldText(dr, "Description")
			.Colors = FieldText(dr, "Colors")
			.Dimensions = FieldText(dr, "Dimensions")
			.StitchCount = FieldText(dr, "StitchCount")
			.ColorStops = FieldText(dr, "ColorStops")
			.Formats = FieldText(dr, "Formats")
			.Source = FieldText(dr, "Source")
			' Price is read as text, so DBNull gives "" rather than the "0" that FieldNumber would
			' give.
			.Price = FieldText(dr, "Price")
			.Image1 = FieldText(dr, "Image1")
			.Image2 = FieldText(dr, "Image2")
			.Notes = FieldText(dr, "Notes")
			.ColorName = FieldText(dr, "ColorName")
			.ColorFamily = FieldText(dr, "ColorFamily")
			.Upgraded = FieldBool(dr, "Upgraded")
		End With
	End Sub

	''' <summary>Column, value pairs of every udtEmbroidery field, for Save and Update.</summary>
	Private Function EmbroideryFields() As Object()
		With udtEmbroidery
			' There are 19 pairs. "Name" is the key that UpdateRecord uses in WHERE and leaves out
			' of SET.
			Return New Object() {"Name", .Name, "Active", .Active, "Category", .Category, "Artist", .Artist,
				"Company", .Company, "Description", .Description, "Colors", .Colors, "Dimensions", .Dimensions,
				"StitchCount", .StitchCount, "ColorStops", .ColorStops, "Formats", .Formats, "Source", .Source,
				"Price", .Price, "Image1", .Image1, "Image2", .Image2, "Notes", .Notes, "ColorName", .ColorName,
				"ColorFamily", .ColorFamily, "Upgraded", .Upgraded}
		End With
	End Function

	Friend Function GetEmbroideryRecordCount() As Integer
		Return GetRecordCount("Embroidery")
	End Function

	Friend Function CheckForEmbroideryRecord() As Boolean
		Return CheckForRecord("Embroidery", udtEmbroidery.Name)
	End Function

	Friend Sub SaveEmbroideryRecord()
		' Insert errors go to GeneralError through ExecuteSQL. The tree is not rebuilt here.
		InsertRecord("Embroidery", EmbroideryFields())
	End Sub

	Friend Sub UpdateEmbroideryRecord()
		' A Name with no row updates nothing, silently.
		UpdateRecord("Embroidery", EmbroideryFields())
	End Sub

	Friend Sub DeleteEmbroideryRecord()
		DeleteRecord("Embroidery", udtEmbroidery.Name)
		' The rebuilt tree applies the current udtShow filters.
		LoadEmbroideryListBox()
	End Sub

	'**************************************************************** Lookup entries **************************************************************************

	Friend Function CheckForEmbroideryCategoryRecord() As Boolean
		Return CheckForRecord("EmbroideryCategories", udtEmbroidery.Category)
	End Function

	Friend Sub SaveEmbroideryCategoryRecord()
		' The entry is inserted without a duplicate check, then both category combos are reloaded.
		SaveLookupRecord("EmbroideryCategories", udtEmbroidery.Category)
		LoadEmbroideryCategoriesCombo()
	End Sub

	Friend Sub DeleteEmbroideryCategoryRecord()
		' Embroidery rows that use the category keep its text.
		DeleteRecord("EmbroideryCategories", udtEmbroidery.Category)
		LoadEmbroideryCategoriesCombo()
	End Sub

	Friend Function CheckForEmbroideryCompanyRecord() As Boolean
		Return CheckForRecord("EmbroideryCompanies", udtEmbroidery.Company)
	End Function

	Friend Sub SaveEmbroideryCompanyRecord()
		SaveLookupRecord("EmbroideryCompanies", udtEmbroidery.Company)
		LoadEmbroideryCompaniesCombo()
	End Sub

	Friend Sub DeleteEmbroideryCompanyRecord()
		DeleteRecord("EmbroideryCompanies", udtEmbroidery.Company)
		LoadEmbroideryCompaniesCombo()
	End Sub

	Friend Function CheckForEmbroideryColorFamilyRecord() As Boolean
		' Colour families are kept in ColorFamilies, a table name without the Embroidery prefix.
		Return CheckForRecord("ColorFamilies", udtEmbroidery.ColorFamily)
	End Function

	Friend Sub SaveEmbroideryColorFamilyRecord()
		SaveLookupRecord("ColorFamilies", udtEmbroidery.ColorFamily)
		LoadEmbroideryColorFamiliesCombo()
	End Sub

	Friend Sub DeleteEmbroideryColorFamilyRecord()
		DeleteRecord("ColorFamilies", udtEmbroidery.ColorFamily)
		' Reloading drops the name from both combos. A filter set to it returns to "All".
		LoadEmbroideryColorFamiliesCombo()
	End Sub

End Module
