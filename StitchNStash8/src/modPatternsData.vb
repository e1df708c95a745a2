Imports DevExpress.XtraEditors

''' <summary>
''' The Patterns table and its PatternCompanies, PatternCategories and PatternBodyTypes lists.
''' Records are keyed by Name (udtPattern.Name); the record members fill or write udtPattern and
''' touch no control, since the report modules call them too.
''' </summary>
Module modPatternsData

	' frmPatterns' tree and list combos, set by LoadPatternArrays.
	Private tvPatterns As TreeView
	''' <summary>
	''' These private fields are set only by LoadPatternArrays. LoadPatternsListBox, the three combo
	''' loaders, DeletePatternRecord and the lookup Save and Delete members all depend on that sub
	''' having run.
	''' </summary>
	Private cboCompany As ComboBoxEdit
	Private cboShowCompany As ComboBoxEdit
	Private cboCategory As ComboBoxEdit
	Private cboShowCategory As ComboBoxEdit
	Private cboBodyType As ComboBoxEdit
	Private cboShowBodyType As ComboBoxEdit

	''' <summary>Points the module-level control references at frmPatterns' controls.</summary>
	Friend Sub LoadPatternArrays()
		' picPhoto1 to picPhoto4, webPrint and rtfEdit are shared references that
		' LoadProjectArrays also sets, so this must run again whenever the Patterns screen becomes
		' current.
		picPhoto1 = frmPatterns.picPhoto1
		picPhoto2 = frmPatterns.picPhoto2
		picPhoto3 = frmPatterns.picPhoto3
		picPhoto4 = frmPatterns.picPhoto4
		webPrint = frmPatterns.webPrint
		rtfEdit = frmPatterns.rtfEdit
		cboVendors = frmPatterns.cboVendors
		tvPatterns = frmPatterns.tvPatterns
		cboCompany = frmPatterns.cboCompany
		cboShowCompany = frmPatterns.cboShowCompany
		cboCategory = frmPatterns.cboCategory
		cboShowCategory = frmPatterns.cboShowCategory
		cboBodyType = frmPatterns.cboBodyType
		cboShowBodyType = frmPatterns.cboShowBodyType
	End Sub

	''' <summary>Rebuilds the tree with the view, company, category and body type filters of udtShow.</summary>
	Friend Sub LoadPatternsListBox()
		' Three column, value filter pairs follow the table name: Company, Category and BodyType,
		' matched with the udtShow fields of the same names. The three column names after the
		' table go to LoadRecordTree.
		LoadRecordTree(tvPatterns, GetFilteredTable("Patterns", "Company", udtShow.ShowCompany, "Category", udtShow.ShowCategory,
			"BodyType", udtShow.ShowBodyType), "Company", "Category", "BodyType")
	End Sub

	Friend Sub LoadPatternCompaniesCombo()
		LoadLookupCombo("PatternCompanies", cboCompany, cboShowCompany)
	End Sub

	Friend Sub LoadPatternCategoriesCombo()
		LoadLookupCombo("PatternCategories", cboCategory, cboShowCategory)
	End Sub

	Friend Sub LoadPatternBodyTypesCombo()
		LoadLookupCombo("PatternBodyTypes", cboBodyType, cboShowBodyType)
	End Sub

	Friend Sub LoadPatternSettings()
		udtPatternSettings = LoadPrintSettings("PatternPrintSettings", udtPatternSettings)
	End Sub

	''' <summary>Fills every field of udtPattern from the row named udtPattern.Name.</summary>
	Friend Sub LoadPatternRecord()
		' On any exception, GeneralError receives this method's name and the exception. Fields
		' copied before the failure keep their new values, and the rest keep the previous
		' record's.
		Try
			' udtPattern.Name must already hold the key. It is the one field not read back.
			Dim dr As DataRow = GetRecordRow("Patterns", udtPattern.Name)
			' With no matching row, udtPattern is left unchanged.
			If dr Is Nothing Then Exit Sub
			With udtPattern
				.Active = FieldBool(dr, "Active")
				.Num = FieldText(dr, "Num")
				.Company = FieldText(dr, "Company")
				.Category = FieldText(dr, "Category")
				.SizeRange = FieldText(dr, "SizeRange")
				.Storage = FieldText(dr, "Storage")
				.Zippers = FieldText(dr, "Zippers")
				.Buttons = FieldText(dr, "Buttons")
				.Snaps = FieldText(dr, "Snaps")
				.Hooks = FieldText(dr, "Hooks")
				.Fabrics = FieldText(dr, "Fabrics")
				.Notions = FieldText(dr, "Notions")
				' Width1, Qty1, Width2 and Qty2 are read with FieldNumber, while Price below is
				' read with FieldText.
				.Width1 = FieldNumber(dr, "Width1")
				.Qty1 = FieldNumber(dr, "Qty1")
				.Width2 = FieldNumber(dr, "Width2")
				.Qty2 = FieldNumber(dr, "Qty2")
				.Description = FieldText(dr, "Description")
				.BodyType = FieldText(dr, "BodyType")
				.Price = FieldText(dr, "Price")
				.Notes = FieldText(dr, "Notes")
				.Source = FieldText(dr, "Source")
				.Image1 = FieldText(dr, "Image1")
				.Image2 = FieldText(dr, "Image2")
				.Image3 = FieldText(dr, "Image3")
				.Image4 = FieldText(dr, "Image4")
				.Upgraded = FieldBool(dr, "Upgraded")
			End With
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	Friend Function GetPatternsRecordCount() As Integer
		Return GetRecordCount("Patterns")
	End Function

	Friend Function CheckForPatternRecord() As Boolean
		Return CheckForRecord("Patterns", udtPattern.Name)
	End Function

	''' <summary>Every field of udtPattern as column, value pairs for InsertRecord and UpdateRecord.</summary>
	Private Function PatternFields() As Object()
		With udtPattern
			' There are 27 pairs in 54 elements, names at even indexes and values at odd ones.
			' There is no date column, so no value passes through DateOrNull. A new column needs a
			' pair here and a line in LoadPatternRecord, since Save and Update share this array.
			Return {"Name", .Name, "Active", .Active, "Num", .Num, "Company", .Company, "Category", .Category,
				"SizeRange", .SizeRange, "Storage", .Storage, "Zippers", .Zippers, "Buttons", .Buttons,
				"Snaps", .Snaps, "Hooks", .Hooks, "Fabrics", .Fabrics, "Notions", .Notions, "Width1", .Width1,
				"Qty1", .Qty1, "Width2", .Width2, "Qty2", .Qty2, "Description", .Description,
				"BodyType", .BodyType, "Price", .Price, "Notes", .Notes, "Source", .Source, "Image1", .Image1,
				"Image2", .Image2, "Image3", .Image3, "Image4", .Image4, "Upgraded", .Upgraded}
		End With
	End Function

	Friend Sub SavePatternRecord()
		InsertRecord("Patterns", PatternFields())
	End Sub

	Friend Sub UpdatePatternRecord()
		UpdateRecord("Patterns", PatternFields())
	End Sub

	''' <summary>Deletes the record named udtPattern.Name and rebuilds the tree.</summary>
	Friend Sub DeletePatternRecord()
		DeleteRecord("Patterns", udtPattern.Name)
		' The tree is rebuilt through tvPatterns, so LoadPatternArrays must have run.
		LoadPatternsListBox()
	End Sub

	'**************************************************************** Companies, categories, body types **************************************************************************

	Friend Function CheckForPatternCompanyRecord() As Boolean
		' Each lookup trio keys on the matching udtPattern field (Company, Category or BodyType).
		' Set it to the entry's text first.
		Return CheckForRecord("PatternCompanies", udtPattern.Company)
	End Function

	Friend Sub SavePatternCompanyRecord()
		SaveLookupRecord("PatternCompanies", udtPattern.Company)
		LoadPatternCompaniesCombo()
	End Sub

	Friend Sub DeletePatternCompanyRecord()
		DeleteRecord("PatternCompanies", udtPattern.Company)
		LoadPatternCompaniesCombo()
	End Sub

	Friend Function CheckForPatternCategoryRecord() As Boolean
		Return CheckForRecord("PatternCategories", udtPattern.Category)
	End Function

	Friend Sub SavePatternCategoryRecord()
		' Reloading after the save puts the new category into both the edit and filter combos.
		SaveLookupRecord("PatternCategories", udtPattern.Category)
		LoadPatternCategoriesCombo()
	End Sub

	Friend Sub DeletePatternCategoryRecord()
		DeleteRecord("PatternCategories", udtPattern.Category)
		LoadPatternCategoriesCombo()
	End Sub

	Friend Function CheckForPatternBodyTypeRecord() As Boolean
		Return CheckForRecord("PatternBodyTypes", udtPattern.BodyType)
	End Function

	Friend Sub SavePatternBodyTypeRecord()
		SaveLookupRecord("PatternBodyTypes", udtPattern.BodyType)
		LoadPatternBodyTypesCombo()
	End Sub

	Friend Sub DeletePatternBodyTypeRecord()
		DeleteRecord("PatternBodyTypes", udtPattern.BodyType)
		' The combo reload comes after the delete, so the removed body type leaves both combos.
		LoadPatternBodyTypesCombo()
	End Sub

End Module
