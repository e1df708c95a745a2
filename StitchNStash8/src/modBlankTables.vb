' Builds blank, printable record sheets in the shared RichEdit document doc, one Friend Sub per
' kind of record: fabric, notion, publication, embroidery, equipment, pattern and project. Each
' sub appends a new table at the end of doc and writes one label row per field through
' AddTableCells, growing the table a row at a time and calling InsertHeader or InsertCoverTitle
' between rows for titles. The module fields sLabel and sData carry each row's text into
' AddTableCells, and values stay empty except an Active row on sheets that have one. After all
' rows exist, a second pass styles every cell, and exceptions go to GeneralError.
Imports DevExpress.XtraRichEdit.API.Native
Imports StitchNStash8.modGlobals
Imports StitchNStash8.modMainMenu
Imports DevExpress.XtraRichEdit.Commands
Imports SNSValidateData
Imports DevExpress.XtraRichEdit.Utils
Imports StitchNStash8.modErrorCodes
Imports StitchNStash8.modStructures
Imports System.Math
Imports System.Reflection
Imports DevExpress.XtraRichEdit.Fields
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports System.Drawing

''' <summary>
''' Each sub keeps its table and row counter in locals, so only sLabel and sData survive from one
''' sheet to the next.
''' </summary>
Module modBlankTables

    ''' <summary>
    ''' Label text for the row being written. Each field sets it just before AddTableCells, which
    ''' takes it together with sData, so between calls it holds the last label of the last sheet
    ''' written.
    ''' </summary>
    Private sLabel As String
    ''' <summary>
    ''' Value text for the row being written. It is shared by every method and keeps its last value
    ''' between calls. The Active rows set it to GetYesNo(udtFabric.Active), and every sheet resets
    ''' it to "" before writing its fields.
    ''' </summary>
    Private sData As String

    ''' <summary>
    ''' Fabric sheet with 23 rows in four sections: details, characteristics, vendor and purchase.
    ''' Section titles come from InsertHeader, there is no cover title, and only the final Active
    ''' row carries a value.
    ''' </summary>
    Friend Sub PrintBlankFabricRecord()

        ' Inclusive upper bound of the column index in the styling loop, so columns 0 and 1 are
        ' visited in every row.
        Dim lNumCols As Integer = 1
        ' Copied from lRowIdx once the last field is written, because the styling loop reuses
        ' lRowIdx as its own counter and would otherwise lose the last index.
        Dim lNumRows As Integer

        ' Starts at 0, the default for an Integer local, and always indexes the row that
        ' AddTableCells fills next.
        Dim lRowIdx As Integer
        Dim lColIdx As Integer

        Try

            Dim tableCount As Integer = doc.Tables.Count

            ' Adds a one-row, one-column table at the current end of doc, so each sheet lands
            ' after whatever the document already holds. Row 0 exists from the start, which is why
            ' the first field is written without an InsertAfter.
            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing

            Dim newRow As TableRow

            ' Clears whatever the previous sheet left, such as an Active value, so every row
            ' before Active is written with an empty value.
            sData = ""

            ' *** Fabric Info ***
            InsertHeader("SectionTitle", 1, 0, "", "Fabric Details")

            ' The first field fills row 0, which the table already has. Construction lands in
            ' row 0 and the last field in row 22.
            sLabel = "Construction:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Each later field first adds a row after the current one and then moves the index
            ' onto it, so the index handed to AddTableCells always names a row that exists. No
            ' insert follows the last field, which keeps the row count equal to the field count
            ' with no trailing empty row.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Direction:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Color Family:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Layout Type:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Storage:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Description:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Fiber Content:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Care:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Colors:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' *** Characteristics ***
            InsertHeader("SectionTitle", 1, 0, "", "Fabric Characteristics")

            ' InsertHeader takes no table or row index, so a section title does not move lRowIdx.
            ' Width still goes into row 9, right after Colors in row 8.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Width:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Weight:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Top Selvage:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Bottom Selvage:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Horizontal_Stretch:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Vertical Stretch:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            'These items need their own row
            InsertHeader("SectionTitle", 1, 0, "", "Vendor Details")

            ' The vendor header leaves the index alone, so Name, Location and Telephone take rows
            ' 15 to 17.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Name:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Location:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Telephone:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' *** Purchase ***
            InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")

            ' Purchase fields take rows 18 to 21, leaving row 22 for Active.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity Left:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Price:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Date Purchased:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Active:"
            ' The value comes from udtFabric.Active. sData keeps it after this method returns, until
            ' the next sheet clears it.
            sData = GetYesNo(udtFabric.Active)
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The styling pass runs only after every row exists and is grouped between BeginUpdate
            ' and EndUpdate. The field writes above happen outside that block.
            table.BeginUpdate()

            ' lRowIdx now indexes the last filled row. Here that is 22, so the table has rows 0 to
            ' 22.
            lNumRows = lRowIdx

            ' Both bounds are inclusive. For this sheet that is 23 rows times 2 columns, or 46
            ' cells.
            For lRowIdx = 0 To lNumRows
                ' Column 0 and column 1 of each row get identical formatting. The loop reads
                ' Cells(1) of every row, so each row must have a second cell by now, even though
                ' Create made the table one column wide.
                For lColIdx = 0 To lNumCols
                    cell = table.Rows(lRowIdx).Cells(lColIdx)

                    ' Every cell gets the same SetTableCells arguments and then
                    ' ChangeCellLineStyle with 0, so sections and columns are not formatted
                    ' differently.
                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next

            table.EndUpdate()

        Catch ex As Exception
            ' GetCurrentMethod gives this sub's own name, here PrintBlankFabricRecord, so
            ' GeneralError can report which sheet failed. Rows written before the exception stay
            ' in the document.
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            ' The exception is handed to GeneralError and not rethrown, so the caller sees the sub
            ' return normally.
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Notion sheet with 19 rows, indexes 0 to 18, in details, characteristics, vendor and purchase
    ''' sections. It has no cover title and no Active row, so every value cell is written with the
    ''' empty sData.
    ''' </summary>
    Friend Sub PrintBlankNotionRecord()

        Dim lNumCols As Integer = 1
        Dim lNumRows As Integer

        Dim lRowIdx As Integer
        Dim lColIdx As Integer

        Try
            Dim tableCount As Integer = doc.Tables.Count

            ' Same starting shape as the other sheets: one row and one column, appended at the end
            ' of doc.
            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing

            Dim newRow As TableRow

            sData = ""

            ' The section title is requested before Construction is written into row 0.
            InsertHeader("SectionTitle", 1, 0, "", "Notion Details")

            sLabel = "Construction:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Insert, then advance: Type lands in row 1, and the same two steps repeat for every
            ' field after it.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Type:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Color Family:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Storage:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Description:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Fiber Content:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Colors:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Care:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' *** Characteristics ***
            InsertHeader("SectionTitle", 1, 0, "", "Notion Characteristics")

            ' The characteristics header does not shift indexes, so Width goes into row 8 after
            ' Care in row 7.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Width:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Weight:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Size:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Length:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            'These items need their own row
            InsertHeader("SectionTitle", 1, 0, "", "Vendor Details")

            ' Vendor rows take indexes 12 to 14.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Name:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Location:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Telephone:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' This title comes after Telephone in row 14, and Quantity through Date Purchased then
            ' take rows 15 to 18.
            InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity Left:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Price:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Date Purchased:"
            ' Date Purchased is the last field, in row 18, and no row is inserted after it.
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' With 18 saved here, the loop below visits rows 0 through 18, which is 19 rows times
            ' columns 0 and 1, or 38 cells.
            lNumRows = lRowIdx

            For lRowIdx = 0 To lNumRows
                For lColIdx = 0 To lNumCols
                    cell = table.Rows(lRowIdx).Cells(lColIdx)

                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next

            table.EndUpdate()

        Catch ex As Exception
            ' Reported under the name PrintBlankNotionRecord.
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Publication sheet: a cover title, 14 publication fields, three vendor rows and Active, for
    ''' 18 rows with indexes 0 to 17. Unlike the fabric sheet, it calls InsertCoverTitle and has no
    ''' section header before the first field.
    ''' </summary>
    Friend Sub PrintBlankBookRecord()

        Dim lNumCols As Integer = 1
        Dim lNumRows As Integer

        Dim lRowIdx As Integer
        Dim lColIdx As Integer

        Try

            Dim tableCount As Integer = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing

            Dim newRow As TableRow

            ' Only the Active row at the end sets a value, so every row before it is written
            ' empty.
            sData = ""

            ' The table was already created on the line above, so the cover title is requested
            ' after the table exists but before any row is written.
            InsertCoverTitle("Publication Record", "")

            ' Title fills the table's initial row 0 without an insert.
            sLabel = "Title:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Category:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Authors:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Publisher:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Subject:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Format:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Date/Issue:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Cost:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "ISBN:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Loaned To:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Storage:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Source:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Description:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Notes:"
            ' Notes ends the publication block in row 13.
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            'These items need their own row
            InsertHeader("SectionTitle", 1, 0, "", "Vendor Details")

            ' Vendor Name goes into row 14, because the header before it leaves the index
            ' unchanged.
            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Name:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Location:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Telephone:"
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Active:"
            ' The value comes from udtFabric.Active here as well, the same source the fabric sheet
            ' reads.
            sData = GetYesNo(udtFabric.Active)
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' Saved as 17, so the styling loop covers rows 0 to 17, which is 36 cells.
            lNumRows = lRowIdx

            For lRowIdx = 0 To lNumRows
                For lColIdx = 0 To lNumCols
                    cell = table.Rows(lRowIdx).Cells(lColIdx)

                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next

            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Embroidery sheet: a cover title, a details section of 12 fields and three vendor rows, for
    ''' 15 rows with indexes 0 to 14. There is no Active row, so every value is empty.
    ''' </summary>
    Friend Sub PrintBlankEmbroideryRecord()

        Dim lNumCols As Integer = 1
        Dim lNumRows As Integer

        Dim lRowIdx As Integer
        Dim lColIdx As Integer

        Try

            Dim tableCount As Integer = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing

            Dim newRow As TableRow

            sData = ""

            ' The cover title and then the Embroidery Details header are both requested after the
            ' table was created and before row 0 is written.
            InsertCoverTitle("Embroidery Record", "")

            InsertHeader("SectionTitle", 1, 0, "", "Embroidery Details")

            sLabel = "Category:"

            ' Category fills row 0, which the table already has.
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Color Family:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Company:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Artist:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Source:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Dimensions:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Stitch Count:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Formats:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Colors:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Color Stops:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Description:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Notes:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Vendor Details comes after Notes in row 11, and Name, Location and Telephone follow
            ' in rows 12 to 14.
            InsertHeader("SectionTitle", 1, 0, "", "Vendor Details")

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Name:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Location:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Telephone:"

            ' Telephone in row 14 is the last field, so nothing is inserted after it.
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' lNumRows becomes 14, so the loop styles 15 rows, or 30 cells.
            lNumRows = lRowIdx

            For lRowIdx = 0 To lNumRows
                For lColIdx = 0 To lNumCols
                    cell = table.Rows(lRowIdx).Cells(lColIdx)

                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next

            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Equipment sheet: a cover title, 10 detail fields, the vendor and purchase sections and
    ''' Active, for 18 rows with indexes 0 to 17.
    ''' </summary>
    Friend Sub PrintBlankEquipmentRecord()

        Dim lNumCols As Integer = 1
        Dim lNumRows As Integer

        Dim lRowIdx As Integer
        Dim lColIdx As Integer

        Try

            Dim tableCount As Integer = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing

            Dim newRow As TableRow

            sData = ""

            ' The cover title and the Equipment Details header are both requested before Storage
            ' is written into row 0.
            InsertCoverTitle("Equipment Record", "")

            InsertHeader("SectionTitle", 1, 0, "", "Equipment Details")

            sLabel = "Storage:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Type:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Manufacturer:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Model:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Serial Number:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Warranty:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Description:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Dimensions:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Accessories:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Notes:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Notes sits in row 9, and the vendor rows follow in rows 10 to 12.
            InsertHeader("SectionTitle", 1, 0, "", "Vendor Details")

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Name:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1


            sLabel = "Location:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Telephone:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' Purchase fields take rows 13 to 16, and Active takes row 17.
            InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity Left:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Price:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1


            sLabel = "Date Purchased:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1


            sLabel = "Active:"

            ' Active reads udtFabric.Active here too, and it is the only row on this sheet with a
            ' value.
            sData = GetYesNo(udtFabric.Active)

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' Saved as 17, giving 18 rows and 36 cells in the loop.
            lNumRows = lRowIdx

            For lRowIdx = 0 To lNumRows
                For lColIdx = 0 To lNumCols
                    cell = table.Rows(lRowIdx).Cells(lColIdx)

                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next

            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Pattern sheet with 19 detail fields, three vendor rows and Active, for 23 rows with indexes
    ''' 0 to 22, as many rows as the fabric sheet.
    ''' </summary>
    Friend Sub PrintBlankPatternRecord()

        Dim lNumCols As Integer = 1
        Dim lNumRows As Integer

        Dim lRowIdx As Integer
        Dim lColIdx As Integer

        Try

            Dim tableCount As Integer = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing

            Dim newRow As TableRow

            sData = ""

            InsertCoverTitle("Pattern Record", "")

            InsertHeader("SectionTitle", 1, 0, "", "Pattern Details")

            ' Number fills row 0 after the cover title and the Pattern Details header.
            sLabel = "Number:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Company:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Category:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Body Type:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Storage:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Size Range:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Source:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Fabrics:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Notions:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Description:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Notes:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            ' Width and Quantity are written twice in a row, in rows 11 to 14, giving two blank
            ' pairs with identical labels. Removing one pair would shift every later index down by
            ' two.
            sLabel = "Width:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Width:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Quantity:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Zippers:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1


            sLabel = "Buttons:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Hooks:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Snaps:"

            ' Snaps ends the details in row 18.
            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            ' The vendor header does not move the index, so Name goes into row 19.
            InsertHeader("SectionTitle", 1, 0, "", "Vendor Details")

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Name:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Location:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Telephone:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Active:"

            ' Active, in row 22, reads udtFabric.Active like the other sheets that have an Active
            ' row.
            sData = GetYesNo(udtFabric.Active)

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' lNumRows becomes 22, so 23 rows and 46 cells are styled.
            lNumRows = lRowIdx

            For lRowIdx = 0 To lNumRows
                For lColIdx = 0 To lNumCols
                    cell = table.Rows(lRowIdx).Cells(lColIdx)

                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next

            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name

            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Project sheet: a cover title and one Project Details section of 13 fields plus Active, for
    ''' 14 rows with indexes 0 to 13. It has no vendor or purchase section.
    ''' </summary>
    Friend Sub PrintBlankProjectRecord()

        Dim lNumCols As Integer = 1
        Dim lNumRows As Integer

        Dim lRowIdx As Integer
        Dim lColIdx As Integer

        Try

            Dim tableCount As Integer = doc.Tables.Count

            Dim table As Table = doc.Tables.Create(doc.Range.End, 1, 1)
            Dim cell As TableCell = Nothing

            Dim newRow As TableRow

            sData = ""

            InsertCoverTitle("Project Record", "")

            InsertHeader("SectionTitle", 1, 0, "", "Project Details")

            ' Type fills row 0, the row the table starts with.
            sLabel = "Type:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Start:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Finish:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Pattern:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Size:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Fabric:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            ' Fabric is written twice, in rows 5 and 6, so the sheet has two blank fabric lines
            ' under the same label.
            sLabel = "Fabric:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Color:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Cost:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            ' The label keeps its space before the colon and is passed to AddTableCells exactly as
            ' written.
            sLabel = "Inspiration :"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Description:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Embellishment:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)


            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Notes:"

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)


            newRow = table.Rows.InsertAfter(lRowIdx)
            lRowIdx += 1

            sLabel = "Active:"

            ' Active, in row 13, is the only row with a value and reads udtFabric.Active.
            sData = GetYesNo(udtFabric.Active)

            AddTableCells(table, lRowIdx, "StepLabel", "TableBodyStyle", sLabel, sData)

            table.BeginUpdate()

            ' Saved as 13, so rows 0 to 13 are styled, which is 28 cells.
            lNumRows = lRowIdx

            For lRowIdx = 0 To lNumRows
                For lColIdx = 0 To lNumCols
                    cell = table.Rows(lRowIdx).Cells(lColIdx)

                    SetTableCells(cell, 0.3F, Color.White)
                    ChangeCellLineStyle(cell, 0)
                Next
            Next

            ' EndUpdate closes the styling block opened before the loop. It is reached only if no
            ' cell access above threw.
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
End Module
