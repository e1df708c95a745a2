' Appends formatted tables to the end of the document held in doc: a four-row purchase summary, a
' vendor summary of one to three rows, and a two-row colour palette. Each table is created,
' fetched again by the index it takes on creation, filled through AddTableCells or
' InsertSingleLineText, and then formatted between BeginUpdate and EndUpdate. Row captions, values
' and the last inserted range sit in module fields that every routine overwrites, so they hold
' only the most recent row's values. Errors are reported with the method name.
Imports DevExpress.Utils
Imports DevExpress.Office
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modSMTables

	''' <summary>
	''' Row height given to every cell of the purchase and vendor tables.
	''' </summary>
	Private ReadOnly nCellHeight As Single = 8.0F
	''' <summary>
	''' sLabel and sData carry the current row's caption and value into AddTableCells and are
	''' overwritten for each row.
	''' </summary>
	Private sLabel As String
	Private sData As String

#Region "TABLES"
	''' <summary>
	''' Holds the text range last inserted into a palette cell so it can be styled and aligned.
	''' </summary>
	Private range As DocumentRange = Nothing
	''' <summary>
	''' Builds a four-row label/value table for a purchase. The values come from the strings passed
	''' to PurchaseDetails for sReportType, and quantities are followed by the purchased measure.
	''' </summary>
	Friend Sub CreatePurchaseTable(ByVal sReportType As String)
		Dim iRowTotal As Integer
		Dim iColTotal As Integer = 2
		Dim rowIndex As Integer
		Dim icolIndex As Integer
		Dim sQuantityBought As String = ""
		Dim sMeasurePurchased As String = ""
		Dim sQuantityLeft As String = ""
		Dim sPrice As String = ""
		Dim sPurchaseDate As String = ""
		'-----------------------------------------------------------
		' Create 4x3 table 
		' Insert table at end of document
		'-----------------------------------------------------------
		PurchaseDetails(sReportType, sQuantityBought, sMeasurePurchased, sQuantityLeft, sPrice, sPurchaseDate)
		Try
			' Tables.Count before creation is the index the new table will take, so it is used to
			' fetch that table back.
			Dim tIndex As Integer = doc.Tables.Count
			Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 3,
												   AutoFitBehaviorType.AutoFitToWindow)
			Dim cell As TableCell = Nothing
			table = doc.Tables(tIndex)
			sLabel = "Quantity Bought:" : sData = sQuantityBought & " " & sMeasurePurchased
			AddTableCells(table, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)     'rowindex =0
			' Each new row is inserted after the current last row, and rowIndex moves to it before
			' the row is filled.
			Dim row As TableRow = table.Rows.InsertAfter(rowIndex)   'rowindex=1
			rowIndex = rowIndex + 1
			sLabel = "Quantity Left:" : sData = sQuantityLeft & " " & sMeasurePurchased
			AddTableCells(table, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)     'rowindex =1
			row = table.Rows.InsertAfter(rowIndex)   'rowindex=2
			rowIndex = rowIndex + 1
			sLabel = "Price:" : sData = sPrice
			AddTableCells(table, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)     'rowindex =2
			row = table.Rows.InsertAfter(rowIndex)   'rowindex=3
			rowIndex = rowIndex + 1
			sLabel = "Date Purchased:" : sData = sPurchaseDate
			AddTableCells(table, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)     'rowindex =3
			table.BeginUpdate()
			' Change Cell Background Color
			iRowTotal = rowIndex
			' rowIndex ends at 3, so the loop formats rows 0 to 3 and columns 0 to 2, giving every
			' cell a white background, the fixed height and line style 0.
			For lrowIndex As Integer = 0 To iRowTotal
				For icolIndex = 0 To iColTotal
					cell = table.Rows(lrowIndex).Cells(icolIndex)
					Call SetTableCells(cell, nCellHeight, Color.White)
					Call ChangeCellLineStyle(cell, 0)
				Next icolIndex
			Next lrowIndex
			table.EndUpdate()
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub

	''' <summary>
	''' Builds a vendor table. The name row is always present, while the location and telephone rows
	''' are added only when those fields are non-empty.
	''' </summary>
	Friend Sub CreateVendorTable()
		Dim iRowTotal As Integer
		Dim iColTotal As Integer = 2
		Dim rowIndex As Integer
		'-----------------------------------------------------------
		' Create table of up to 3 rows and 3 columns
		' Insert table at end of document
		'-----------------------------------------------------------
		Try
			Dim icolIndex As Integer
			Dim tIndex As Integer = doc.Tables.Count
			Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 3,
												   AutoFitBehaviorType.AutoFitToWindow)
			Dim cell As TableCell = Nothing
			table = doc.Tables(tIndex)
			sLabel = "Name:" : sData = udtVendor.Name
			AddTableCells(table, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)     'rowindex =0
			Dim row As TableRow
			' Location joins city and state with a comma, and the row appears whenever City is
			' set, even if State is blank.
			If udtVendor.City <> "" Then
				row = table.Rows.InsertAfter(rowIndex)   'rowindex=1
				rowIndex = rowIndex + 1
				sLabel = "Location:" : sData = udtVendor.City & ", " & udtVendor.State
				AddTableCells(table, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)     'rowindex =1
			End If
			If udtVendor.Telephone <> "" Then
				row = table.Rows.InsertAfter(rowIndex)   'rowindex=2
				rowIndex = rowIndex + 1
				sLabel = "Telephone:" : sData = udtVendor.Telephone
				AddTableCells(table, rowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)     'rowindex =2
			End If
			table.BeginUpdate()
			' Change Cell Background Color
			iRowTotal = rowIndex
			' rowIndex is the last row actually added, so the loop formats only existing rows. An
			' empty City with a telephone gives rows 0 and 1, with rowIndex 1.
			For lrowIndex As Integer = 0 To iRowTotal
				For icolIndex = 0 To iColTotal
					cell = table.Rows(lrowIndex).Cells(icolIndex)
					Call SetTableCells(cell, nCellHeight, Color.White)
					Call ChangeCellLineStyle(cell, 0)
				Next icolIndex
			Next lrowIndex
			table.EndUpdate()
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	''' <summary>
	''' Builds a two-row palette table: row 0 holds each colour's code and name, and row 1 holds a
	''' cell filled with that colour.
	''' </summary>
	Friend Sub CreateColorPaletteTable(ByVal iNumColors As Integer, ByVal iNumEnd As Integer,
								   ByVal iInc As Integer)
		Try
			Dim iColor As Integer = iNumColors
			Dim tIndex As Integer = doc.Tables.Count
			' The table starts with iNumColors - 1 cells per row, and one more cell is then
			' appended to row 0.
			Dim tbl As Table = doc.Tables.Create(doc.Range.End, 2, iColor - 1,
												AutoFitBehaviorType.AutoFitToWindow)
			Dim cell As TableCell = Nothing
			tbl.Rows(0).Cells.Append()         'add one column at end
			tbl = doc.Tables(tIndex)
			tbl.BeginUpdate()
			' Columns 0 to iNumEnd are filled, and iInc offsets into the udtColor arrays. With
			' iInc 10, column 0 shows colour 10 and column 2 shows colour 12.
			For colIndex As Integer = 0 To iNumEnd
				' The text is inserted at the start of the cell, and the returned range is then
				' given BodyStyle and centred.
				range = doc.InsertSingleLineText(tbl.Rows(0).Cells(colIndex).Range.Start,
					   udtColor.ColorCode(colIndex + iInc) & " " & udtColor.ColorName(colIndex + iInc))
				SetCharacterStyles(range, "BodyStyle")
				ParagraphAlignmentStyle(range, ParagraphAlignment.Center, 0)
				cell = tbl.Rows(1).Cells(colIndex)
				' The swatch cell uses height 1.0 rather than nCellHeight, and its background is
				' the colour itself.
				Call SetTableCells(cell, 1.0F, udtColor.Color(colIndex + iInc))
			Next
			tbl.EndUpdate()
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
#End Region

End Module
