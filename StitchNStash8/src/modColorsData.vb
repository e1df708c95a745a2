''' <summary>
''' Reads and writes the ColorPalettes table (a name, a count and ten colour, code and name slots)
''' and fills the Color Palettes screen's list. LoadColorRecord touches no control, because the
''' stash screens and the report modules call it too.
''' </summary>
Module modColorsData

	''' <summary>Points cboColor(), txtColorCodes() and txtColorNames() at frmColors' slots 0 to 9.</summary>
	Friend Sub LoadColorArrays()
		With frmColors
			cboColor = New DevExpress.XtraEditors.ColorEdit() {.cboColor0, .cboColor1, .cboColor2, .cboColor3, .cboColor4, .cboColor5, .cboColor6, .cboColor7, .cboColor8, .cboColor9}
			txtColorCodes = New FocusedTextBox.FocusedTextBox() {.txtCode0, .txtCode1, .txtCode2, .txtCode3, .txtCode4, .txtCode5, .txtCode6, .txtCode7, .txtCode8, .txtCode9}
			txtColorNames = New FocusedTextBox.FocusedTextBox() {.txtName0, .txtName1, .txtName2, .txtName3, .txtName4, .txtName5, .txtName6, .txtName7, .txtName8, .txtName9}
		End With
	End Sub

	''' <summary>Fills lstPalettes with every palette name.</summary>
	Friend Sub LoadColorsListBox()
		Dim recSet As DataTable = GetDataTable("SELECT Name FROM ColorPalettes ORDER BY Name")
		' Clearing the list raises its SelectedIndexChanged, which would empty udtColor.Name.
		Dim sName As String = udtColor.Name
		With frmColors.lstPalettes
			.Items.Clear()
			For Each dr As DataRow In recSet.Rows
				.Items.Add(FieldText(dr, "Name"))
			Next
		End With
		udtColor.Name = sName
	End Sub

	''' <summary>
	''' Fills udtColor.NumColors, Color(), ColorCode() and ColorName() from the palette named
	''' udtColor.Name; a palette that is not found gives NumColors 0.
	''' </summary>
	Friend Sub LoadColorRecord()
		Dim dr As DataRow = GetRecordRow("ColorPalettes", udtColor.Name)
		udtColor.NumColors = 0
		If dr Is Nothing Then Exit Sub
		If Not DBNull.Value.Equals(dr.Item("NumColors")) Then udtColor.NumColors = CInt(dr.Item("NumColors"))
		For i As Integer = 0 To 9
			' Colours are stored as ARGB values; an empty slot gives Color.Empty.
			If DBNull.Value.Equals(dr.Item("Color" & i)) Then
				udtColor.Color(i) = Color.Empty
			Else
				udtColor.Color(i) = Color.FromArgb(CInt(dr.Item("Color" & i)))
			End If
			udtColor.ColorCode(i) = FieldText(dr, "ColorCode" & i)
			udtColor.ColorName(i) = FieldText(dr, "ColorName" & i)
		Next
	End Sub

	''' <summary>Column, value pairs of udtColor; slots past NumColors are written empty.</summary>
	Private Function ColorFields() As Object()
		Dim oFields As New List(Of Object) From {"Name", udtColor.Name, "NumColors", udtColor.NumColors}
		For i As Integer = 0 To 9
			Dim bUsed As Boolean = i < udtColor.NumColors
			oFields.AddRange(New Object() {"Color" & i, If(bUsed, CObj(udtColor.Color(i).ToArgb), DBNull.Value),
				"ColorCode" & i, If(bUsed, CObj(udtColor.ColorCode(i)), DBNull.Value),
				"ColorName" & i, If(bUsed, CObj(udtColor.ColorName(i)), DBNull.Value)})
		Next
		Return oFields.ToArray
	End Function

	Friend Function CheckForColorName() As Boolean
		Return CheckForRecord("ColorPalettes", udtColor.Name)
	End Function

	Friend Sub SaveColorRecord()
		InsertRecord("ColorPalettes", ColorFields())
		LoadColorsListBox()
	End Sub

	Friend Sub UpdateColorRecord()
		UpdateRecord("ColorPalettes", ColorFields())
		LoadColorsListBox()
	End Sub

	''' <summary>Deletes the palette named udtColor.Name; records that use it keep the name.</summary>
	Friend Sub DeleteColorPalette()
		DeleteRecord("ColorPalettes", udtColor.Name)
		LoadColorsListBox()
	End Sub

End Module
