Imports DevExpress.XtraEditors

''' <summary>
''' The Books table (the Publications screen) and its BookCategories, BookAuthors, BookPublishers,
''' BookSubjects and BookFormats lists. Records are keyed by Name (udtBook.Name); the record members
''' fill or write udtBook and touch no control, since the report modules call them too.
''' </summary>
Module modBooksData

	' frmPublications' tree and list combos, set by LoadPublicationArrays.
	Private tvPublications As TreeView
	Private cboCategory As ComboBoxEdit
	Private cboShowCategory As ComboBoxEdit
	Private cboAuthor As ComboBoxEdit
	Private cboShowAuthors As ComboBoxEdit
	Private cboPublisher As ComboBoxEdit
	Private cboShowPublisher As ComboBoxEdit
	Private cboSubject As ComboBoxEdit
	Private cboShowSubject As ComboBoxEdit
	Private cboFormat As ComboBoxEdit
	Private cboShowFormat As ComboBoxEdit

	''' <summary>Points the module-level control references at frmPublications' controls.</summary>
	Friend Sub LoadPublicationArrays()
		' The picture, print and editor references in modControlArrays are shared by every screen,
		' so this reassigns them to frmPublications' controls. Whichever screen's Load*Arrays ran
		' last owns them. Until this runs, the combo fields here are Nothing, and LoadLookupCombo
		' then skips them and fills nothing.
		picPhoto1 = frmPublications.picPhoto1
		picPhoto2 = frmPublications.picPhoto2
		picPhoto3 = frmPublications.picPhoto3
		picPhoto4 = frmPublications.picPhoto4
		webPrint = frmPublications.webPrint
		rtfEdit = frmPublications.rtfEdit
		cboVendors = frmPublications.cboVendors
		tvPublications = frmPublications.tvPublications
		cboCategory = frmPublications.cboCategory
		cboShowCategory = frmPublications.cboShowCategory
		cboAuthor = frmPublications.cboAuthor
		cboShowAuthors = frmPublications.cboShowAuthors
		cboPublisher = frmPublications.cboPublisher
		cboShowPublisher = frmPublications.cboShowPublisher
		cboSubject = frmPublications.cboSubject
		cboShowSubject = frmPublications.cboShowSubject
		cboFormat = frmPublications.cboFormat
		cboShowFormat = frmPublications.cboShowFormat
	End Sub

	''' <summary>Rebuilds the tree with the view, category, author, publisher, subject and format filters of udtShow.</summary>
	Friend Sub LoadBooksListBox()
		' Each column, filter pair adds a condition in which a filter of "All" or Nothing passes
		' every row. The detail order sets each child node's image: Name2 2, Authors 3, Publisher
		' 4, PubDate 5, Category 6, Subject 7, Format 8, ISBN 9. A book with an empty Publisher
		' gets no Publisher child, but its Category child still uses image 6.
		LoadRecordTree(tvPublications, GetFilteredTable("Books", "Category", udtShow.ShowCategory, "Authors", udtShow.ShowAuthor,
			"Publisher", udtShow.ShowPublisher, "Subject", udtShow.ShowSubject, "Format", udtShow.ShowFormats),
			"Name2", "Authors", "Publisher", "PubDate", "Category", "Subject", "Format", "ISBN")
	End Sub

	Friend Sub LoadBookCategoriesCombo()
		' cboCategory gets the names ordered by Name. cboShowCategory gets "All" followed by the
		' same names.
		LoadLookupCombo("BookCategories", cboCategory, cboShowCategory)
	End Sub

	Friend Sub LoadBookAuthorsCombo()
		LoadLookupCombo("BookAuthors", cboAuthor, cboShowAuthors)
	End Sub

	Friend Sub LoadBookPublishersCombo()
		LoadLookupCombo("BookPublishers", cboPublisher, cboShowPublisher)
	End Sub

	Friend Sub LoadBookSubjectsCombo()
		LoadLookupCombo("BookSubjects", cboSubject, cboShowSubject)
	End Sub

	Friend Sub LoadBookFormatsCombo()
		LoadLookupCombo("BookFormats", cboFormat, cboShowFormat)
	End Sub

	Friend Sub LoadBookSettings()
		' The structure goes in and comes back boxed, so the result must be assigned back. With no
		' row of ID 0, udtBookSettings is returned unchanged.
		udtBookSettings = LoadPrintSettings("BookPrintSettings", udtBookSettings)
	End Sub

	''' <summary>Fills every field of udtBook from the row named udtBook.Name.</summary>
	Friend Sub LoadBookRecord()
		' Any error goes to GeneralError rather than to the caller, and udtBook may then be only
		' partly filled.
		Try
			Dim dr As DataRow = GetRecordRow("Books", udtBook.Name)
			' A name that is not found leaves every field of udtBook as it was, including values
			' from an earlier record.
			If dr Is Nothing Then Exit Sub
			With udtBook
				' DBNull columns give False here and "" in the FieldText lines. Name itself is not
				' read back because it is the key that was looked up.
				.Active = FieldBool(dr, "Active")
				.Name2 = FieldText(dr, "Name2")
				.Authors = FieldText(dr, "Authors")
				.Publisher = FieldText(dr, "Publisher")
				.PubDate = FieldText(dr, "PubDate")
				.Cost = FieldText(dr, "Cost")
				.Storage = FieldText(dr, "Storage")
				.Loaned = FieldText(dr, "Loaned")
				.Category = FieldText(dr, "Category")
				.Notes = FieldText(dr, "Notes")
				.Source = FieldText(dr, "Source")
				.Subject = FieldText(dr, "Subject")
				.ISBN = FieldText(dr, "ISBN")
				.Description = FieldText(dr, "Description")
				.Format = FieldText(dr, "Format")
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

	Friend Function GetBookRecordCount() As Integer
		' Counts every row in Books, whatever the Active flag or the udtShow filters.
		Return GetRecordCount("Books")
	End Function

	Friend Function CheckForBookRecord() As Boolean
		' Matches Name exactly through a parameter.
		Return CheckForRecord("Books", udtBook.Name)
	End Function

	''' <summary>Every field of udtBook as column, value pairs for InsertRecord and UpdateRecord.</summary>
	Private Function BookFields() As Object()
		With udtBook
			' There are 21 pairs (42 items), in the same columns LoadBookRecord reads plus Name.
			' UpdateRecord leaves "Name" out of SET and uses it as the WHERE key. A changed
			' udtBook.Name therefore updates the row with the new name, not the old one.
			Return {"Name", .Name, "Active", .Active, "Name2", .Name2, "Authors", .Authors, "Publisher", .Publisher,
				"PubDate", .PubDate, "Cost", .Cost, "Storage", .Storage, "Loaned", .Loaned, "Category", .Category,
				"Notes", .Notes, "Source", .Source, "Subject", .Subject, "ISBN", .ISBN, "Description", .Description,
				"Format", .Format, "Image1", .Image1, "Image2", .Image2, "Image3", .Image3, "Image4", .Image4,
				"Upgraded", .Upgraded}
		End With
	End Function

	Friend Sub SaveBookRecord()
		' SQL errors are reported by ExecuteSQL through GeneralError and are not raised. Unlike
		' DeleteBookRecord, this does not rebuild the tree.
		InsertRecord("Books", BookFields())
	End Sub

	Friend Sub UpdateBookRecord()
		' If no row has this Name, zero rows change and nothing signals it.
		UpdateRecord("Books", BookFields())
	End Sub

	''' <summary>Deletes the record named udtBook.Name and rebuilds the tree.</summary>
	Friend Sub DeleteBookRecord()
		DeleteRecord("Books", udtBook.Name)
		' The rebuilt tree uses the current udtShow filters.
		LoadBooksListBox()
	End Sub

	'**************************************************************** Categories, authors, publishers, subjects, formats **************************************************************************

	Friend Function CheckForBookCategoryRecord() As Boolean
		' The whole Category text is the lookup key.
		Return CheckForRecord("BookCategories", udtBook.Category)
	End Function

	Friend Sub SaveBookCategoryRecord()
		' SaveLookupRecord inserts without checking for an existing entry. The combos are reloaded
		' so the new name appears.
		SaveLookupRecord("BookCategories", udtBook.Category)
		LoadBookCategoriesCombo()
	End Sub

	Friend Sub DeleteBookCategoryRecord()
		' Books rows that use this category keep the text. Only the lookup entry and the combo
		' lists lose it.
		DeleteRecord("BookCategories", udtBook.Category)
		LoadBookCategoriesCombo()
	End Sub

	Friend Function CheckForBookAuthorRecord() As Boolean
		' The whole Authors text is one lookup entry, even when it names several people.
		Return CheckForRecord("BookAuthors", udtBook.Authors)
	End Function

	Friend Sub SaveBookAuthorRecord()
		SaveLookupRecord("BookAuthors", udtBook.Authors)
		LoadBookAuthorsCombo()
	End Sub

	Friend Sub DeleteBookAuthorRecord()
		DeleteRecord("BookAuthors", udtBook.Authors)
		LoadBookAuthorsCombo()
	End Sub

	Friend Function CheckForBookPublisherRecord() As Boolean
		Return CheckForRecord("BookPublishers", udtBook.Publisher)
	End Function

	Friend Sub SaveBookPublisherRecord()
		SaveLookupRecord("BookPublishers", udtBook.Publisher)
		LoadBookPublishersCombo()
	End Sub

	Friend Sub DeleteBookPublisherRecord()
		DeleteRecord("BookPublishers", udtBook.Publisher)
		LoadBookPublishersCombo()
	End Sub

	Friend Function CheckForBookSubjectsRecord() As Boolean
		Return CheckForRecord("BookSubjects", udtBook.Subject)
	End Function

	Friend Sub SaveBookSubjectsRecord()
		SaveLookupRecord("BookSubjects", udtBook.Subject)
		LoadBookSubjectsCombo()
	End Sub

	Friend Sub DeleteBookSubjectsRecord()
		DeleteRecord("BookSubjects", udtBook.Subject)
		LoadBookSubjectsCombo()
	End Sub

	Friend Function CheckForBookFormatRecord() As Boolean
		Return CheckForRecord("BookFormats", udtBook.Format)
	End Function

	Friend Sub SaveBookFormatRecord()
		SaveLookupRecord("BookFormats", udtBook.Format)
		LoadBookFormatsCombo()
	End Sub

	Friend Sub DeleteBookFormatRecord()
		DeleteRecord("BookFormats", udtBook.Format)
		LoadBookFormatsCombo()
	End Sub

End Module
