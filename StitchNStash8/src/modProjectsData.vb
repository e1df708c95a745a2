Imports DevExpress.XtraEditors

''' <summary>
''' The Projects table and its ProjectTypes list; the pattern and fabric combos come from the
''' Patterns and Fabrics tables. Records are keyed by Name (udtProject.Name); the record members
''' fill or write udtProject and touch no control, since the report modules call them too.
''' </summary>
Module modProjectsData

	' frmProjects' tree and combos, set by LoadProjectArrays.
	Private tvProjects As TreeView
	Private cboType As ComboBoxEdit
	Private cboShowType As ComboBoxEdit
	Private cboPattern As ComboBoxEdit
	Private cboFabric1 As ComboBoxEdit
	Private cboFabric2 As ComboBoxEdit

	''' <summary>Points the module-level control references at frmProjects' controls.</summary>
	Friend Sub LoadProjectArrays()
		picPhoto1 = frmProjects.picPhoto1
		picPhoto2 = frmProjects.picPhoto2
		picPhoto3 = frmProjects.picPhoto3
		picPhoto4 = frmProjects.picPhoto4
		webPrint = frmProjects.webPrint
		rtfEdit = frmProjects.rtfEdit
		tvProjects = frmProjects.tvProjects
		cboType = frmProjects.cboType
		cboShowType = frmProjects.cboShowType
		cboPattern = frmProjects.cboPattern
		cboFabric1 = frmProjects.cboFabric1
		cboFabric2 = frmProjects.cboFabric2
	End Sub

	''' <summary>Rebuilds the tree with the view and type filters of udtShow.</summary>
	Friend Sub LoadProjectsListBox()
		LoadRecordTree(tvProjects, GetFilteredTable("Projects", "Type", udtShow.ShowType), "Type", "Pattern", "Start", "Finish")
	End Sub

	Friend Sub LoadProjectTypesCombo()
		LoadLookupCombo("ProjectTypes", cboType, cboShowType)
	End Sub

	''' <summary>The names of the Patterns table.</summary>
	Friend Sub LoadProjectPatternsCombo()
		LoadLookupCombo("Patterns", cboPattern, Nothing)
	End Sub

	''' <summary>The names of the Fabrics table, in both fabric combos.</summary>
	Friend Sub LoadProjectFabricsCombo()
		LoadLookupCombo("Fabrics", cboFabric1, Nothing)
		LoadLookupCombo("Fabrics", cboFabric2, Nothing)
	End Sub

	Friend Sub LoadProjectSettings()
		udtProjectSettings = LoadPrintSettings("ProjectPrintSettings", udtProjectSettings)
	End Sub

	''' <summary>Fills every field of udtProject from the row named udtProject.Name.</summary>
	Friend Sub LoadProjectRecord()
		Try
			Dim dr As DataRow = GetRecordRow("Projects", udtProject.Name)
			If dr Is Nothing Then Exit Sub
			With udtProject
				.Active = FieldBool(dr, "Active")
				.Type = FieldText(dr, "Type")
				.Start = FieldDate(dr, "Start")
				.Finish = FieldDate(dr, "Finish")
				.Pattern = FieldText(dr, "Pattern")
				.ProjectSize = FieldText(dr, "ProjectSize")
				.Fabric1 = FieldText(dr, "Fabric1")
				.Fabric2 = FieldText(dr, "Fabric2")
				.Color = FieldText(dr, "Color")
				.Inspiration = FieldText(dr, "Inspiration")
				.Description = FieldText(dr, "Description")
				.Embellishment = FieldText(dr, "Embellishment")
				.Cost = FieldNumber(dr, "Cost")
				.Notes = FieldText(dr, "Notes")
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

	Friend Function GetProjectsRecordCount() As Integer
		Return GetRecordCount("Projects")
	End Function

	Friend Function CheckForProjectRecord() As Boolean
		Return CheckForRecord("Projects", udtProject.Name)
	End Function

	''' <summary>
	''' Every field of udtProject as column, value pairs for InsertRecord and UpdateRecord. A blank
	''' Start or Finish is written as NULL.
	''' </summary>
	Private Function ProjectFields() As Object()
		With udtProject
			Return {"Name", .Name, "Active", .Active, "Type", .Type, "Start", DateOrNull(.Start),
				"Finish", DateOrNull(.Finish), "Pattern", .Pattern, "ProjectSize", .ProjectSize,
				"Fabric1", .Fabric1, "Fabric2", .Fabric2, "Color", .Color, "Inspiration", .Inspiration,
				"Description", .Description, "Embellishment", .Embellishment, "Cost", .Cost, "Notes", .Notes,
				"Image1", .Image1, "Image2", .Image2, "Image3", .Image3, "Image4", .Image4, "Upgraded", .Upgraded}
		End With
	End Function

	Friend Sub SaveProjectRecord()
		InsertRecord("Projects", ProjectFields())
	End Sub

	Friend Sub UpdateProjectRecord()
		UpdateRecord("Projects", ProjectFields())
	End Sub

	''' <summary>Deletes the record named udtProject.Name and rebuilds the tree.</summary>
	Friend Sub DeleteProjectRecord()
		DeleteRecord("Projects", udtProject.Name)
		LoadProjectsListBox()
	End Sub

	'**************************************************************** Project types (udtProject.Type) **************************************************************************

	Friend Function CheckForProjectTypeRecord() As Boolean
		Return CheckForRecord("ProjectTypes", udtProject.Type)
	End Function

	Friend Sub SaveProjectTypeRecord()
		SaveLookupRecord("ProjectTypes", udtProject.Type)
		LoadProjectTypesCombo()
	End Sub

	Friend Sub DeleteProjectTypeRecord()
		DeleteRecord("ProjectTypes", udtProject.Type)
		LoadProjectTypesCombo()
	End Sub

End Module
