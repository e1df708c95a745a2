Imports DevExpress.XtraEditors

''' <summary>
''' Reads and writes the Sources table (vendors), fills the Sources screen's list and the vendor
''' combo of the stash screen that is open. LoadVendorRecord and the other record members touch no
''' control, because the report modules call them too.
''' </summary>
Module modVendorsData

	' The vendor combo of the stash screen that loaded last; each screen's Load*Arrays sets it, so
	' frmVendors can refresh it when it closes over that screen.
	Friend cboVendors As ComboBoxEdit
	' The summary controls of the screen that Sources was opened over, given back on its Done.
	Private oHostWebPrint As WebBrowser
	Private oHostRtfEdit As DevExpress.XtraRichEdit.RichEditControl

	''' <summary>Points the summary controls at the Sources screen.</summary>
	Friend Sub LoadSourceArrays()
		oHostWebPrint = webPrint
		oHostRtfEdit = rtfEdit
		webPrint = frmVendors.webPrint
		rtfEdit = frmVendors.rtfEdit
	End Sub

	''' <summary>Fills lstVendors with every source, or only the active ones (udtShow.ShowAllVendors).</summary>
	Friend Sub LoadVendorsListBox()
		Dim recSet As DataTable = GetDataTable("SELECT Name FROM Sources WHERE (@ShowAll = 1 OR Active = 1) ORDER BY Name", "@ShowAll", If(udtShow.ShowAllVendors, 1, 0))
		' Clearing the list raises its SelectedIndexChanged, which would empty udtVendor.Name.
		Dim sName As String = udtVendor.Name
		With frmVendors.lstVendors
			.Items.Clear()
			For Each dr As DataRow In recSet.Rows
				.Items.Add(FieldText(dr, "Name"))
			Next
		End With
		udtVendor.Name = sName
	End Sub

	''' <summary>
	''' Fills the open stash screen's vendor combo with the active sources. Called by frmVendors
	''' and frmReport on Done too: the summary controls they borrowed are then pointed back at that screen.
	''' </summary>
	Friend Sub LoadVendorsComboBox()
		If webPrint IsNot Nothing AndAlso webPrint.IsDisposed Then
			webPrint = oHostWebPrint
			rtfEdit = oHostRtfEdit
		End If
		If cboVendors Is Nothing OrElse cboVendors.IsDisposed Then Exit Sub
		Dim sNames As New List(Of String)
		For Each dr As DataRow In GetDataTable("SELECT Name FROM Sources WHERE Active = 1 ORDER BY Name").Rows
			sNames.Add(FieldText(dr, "Name"))
		Next
		LoadFixedCombo(cboVendors, sNames.ToArray)
	End Sub

	'**************************************************************** Source records **************************************************************************

	''' <summary>Fills udtVendor from the row named udtVendor.Name; no control is touched.</summary>
	Friend Sub LoadVendorRecord()
		Dim dr As DataRow = GetRecordRow("Sources", udtVendor.Name)
		If dr Is Nothing Then Exit Sub
		With udtVendor
			.VendorActive = FieldBool(dr, "Active")
			.DateEntered = FieldDate(dr, "DateEntered")
			.ContactName = FieldText(dr, "ContactName")
			.Address1 = FieldText(dr, "Address1")
			.Address2 = FieldText(dr, "Address2")
			.City = FieldText(dr, "City")
			.Zip = FieldText(dr, "Zip")
			.State = FieldText(dr, "State")
			.Country = FieldText(dr, "Country")
			.Telephone = FieldText(dr, "Telephone")
			.Fax = FieldText(dr, "Fax")
			.Email = FieldText(dr, "Email")
			.URL = FieldText(dr, "URL")
			.Notes = FieldText(dr, "Notes")
		End With
	End Sub

	''' <summary>Column, value pairs of every udtVendor field, for Save and Update.</summary>
	Private Function VendorFields() As Object()
		With udtVendor
			Return New Object() {"Name", .Name, "Active", .VendorActive, "DateEntered", DateOrNull(.DateEntered),
				"ContactName", .ContactName, "Address1", .Address1, "Address2", .Address2, "City", .City, "Zip", .Zip,
				"State", .State, "Country", .Country, "Telephone", .Telephone, "Fax", .Fax, "Email", .Email,
				"URL", .URL, "Notes", .Notes}
		End With
	End Function

	Friend Function GetVendorRecordCount() As Integer
		Return GetRecordCount("Sources")
	End Function

	Friend Function CheckForVendorRecord() As Boolean
		Return CheckForRecord("Sources", udtVendor.Name)
	End Function

	Friend Sub SaveVendorRecord()
		InsertRecord("Sources", VendorFields())
		LoadVendorsListBox()
	End Sub

	Friend Sub UpdateVendorRecord()
		UpdateRecord("Sources", VendorFields())
		LoadVendorsListBox()
	End Sub

	Friend Sub DeleteVendorRecord()
		DeleteRecord("Sources", udtVendor.Name)
		LoadVendorsListBox()
	End Sub

End Module
