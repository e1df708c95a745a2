' Builds DevExpress rich-text reports, one method per materials table, and saves each as an
' OpenXml (.docx) file when a file name is given. Each Active...Word method creates a document
' server and points the shared doc at its Document. It then adds styles, loads one SQL Server
' Compact table into a DataTable and walks every row. A row is written when its Active field is
' non-null and true (or, in all but the Sources report, the view is "Show All") and when each
' filter column matches its udtShow value or that value is "All". For each such row, ClearRecords
' blanks the matching shared udt record and the row's Name is copied in. A loader then fills the
' record, and the sections allowed by the udt...Settings flags and non-empty fields are written in
' a fixed order. Because the record, color and vendor structures are shared, each row overwrites
' what the previous row left there.
#Region "Source Information"
#Region "System"
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Windows.Forms
#End Region
#Region "DevExpress"
Imports DevExpress.XtraRichEdit
#End Region
#End Region
''' <summary>
''' The methods here keep no state of their own besides iIndent. They read and write the shared udt
''' records and doc, so one report must finish before another starts, or their rows would be written
''' into the wrong document.
''' </summary>
Module modActiveTables
    ''' <summary>
    ''' Fixed at 0 and passed as the indent argument to every InsertSectionDivider call in this
    ''' module. All dividers in every report share this one value, so a change here moves them all
    ''' together.
    ''' </summary>
    Private ReadOnly iIndent As Integer = 0

    '**************************************************************** Embroidery Active Tables Word File Code **************************************************************************
    Friend Sub ActiveEmbroideryWord(ByVal sFileName As String)
        ' Builds the Embroidery report. sFileName is the output path; when it is empty the whole
        ' document is still built row by row but never written, and Finally disposes the server
        ' with it. The connection is never opened by hand: SqlCeDataAdapter.Fill opens a closed
        ' connection for the query and closes it again afterwards.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        ' Receives every row of the table from Fill. It is created at its declaration, so it
        ' exists even when the Try fails early, and Finally disposes it in every case.
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        ' X runs in step with the For Each. It starts at 0 and rises by one at the end of every
        ' pass, so Rows(X) is the row the loop is already on. A Continue For or any other jump
        ' added inside the loop would skip the increment and make the two drift apart.
        Dim X As Integer = 0
        ' Holds the palette size only for the greater-than-zero test; the table calls below read
        ' udtColor.NumColors directly.
        Dim iResult As Integer
        ' Declared without New so that Finally can test it for Nothing; if the constructor throws,
        ' the variable is still Nothing and there is nothing to dispose.
        Dim richEditDocumentServer As RichEditDocumentServer
        Dim daData As SqlCeDataAdapter

        ' The Try covers server creation, the query, every insert and the save. Any exception is
        ' logged and nothing is saved, and Finally still disposes the table and the server.
        Try
            ' Create the new document server.
            richEditDocumentServer = New RichEditDocumentServer()
            ' The With block is there for the final .SaveDocument call, which is the only member
            ' reached through it. Every other call in the block names doc or a helper method
            ' directly.
            With richEditDocumentServer
                ' Access the document model to manipulate with the document content.
                doc = richEditDocumentServer.Document
                ' Point is the unit in force for the cover title, the summary table and the text
                ' sections of the first record; the image section later switches the unit.
                doc.Unit = DevExpress.Office.DocumentUnit.Point

                ' Styles are added once per document, before any row is written, so they exist for
                ' every record the loop adds afterwards.
                AddParagraphStyles()
                AddCharacterStyles()

                ' The query reads every column and every row. Filtering is done afterwards in
                ' code, so the whole table is loaded even when few rows pass.
                strQuery = "SELECT * FROM Embroidery"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                ' Fill loads all rows into dtbData at once. With an empty table the loop body
                ' never runs, and a given file name still receives a document that holds only the
                ' added styles.
                daData.Fill(dtbData)
                ' The query has no ORDER BY, so rows come in whatever order the database returns
                ' them and the report is not sorted by name.
                For Each drwCurrent In dtbData.Rows
                    ' Reassigns the loop variable to Rows(X). Because X tracks the loop position,
                    ' this is the same row the For Each already supplied.
                    drwCurrent = dtbData.Rows(X)
                    ' A null Active field drops the row before any other test, even under "Show
                    ' All", because the Show All check sits inside this If. Example: Active DBNull
                    ' with ShowView "Show All" writes no record, yet the closing line feeds still
                    ' run.
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        ' VB's Or does not short-circuit, so CBool runs on every non-null Active
                        ' value. Active True passes under any view; Active False passes only when
                        ' ShowView is exactly "Show All". A value CBool cannot convert raises an
                        ' exception, which the Catch logs and which ends the whole report without
                        ' saving.
                        If CBool(drwCurrent("Active")) Or udtShow.ShowView = "Show All" Then
                            ' Each filter works the same way: the row's column text must equal the
                            ' chosen udtShow value, or that value must be "All" to switch the
                            ' filter off. Example: ShowCategory "All" lets every category through,
                            ' while any other value lets through only rows whose Category text
                            ' equals it.
                            If FieldText(drwCurrent, "Category") = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then
                                ' Company is the second filter and ColorFamily the third. A row
                                ' must pass all three, plus the Active test, before anything for
                                ' it is written.
                                If FieldText(drwCurrent, "Company") = udtShow.ShowCompany Or udtShow.ShowCompany = "All" Then
                                    If FieldText(drwCurrent, "ColorFamily") = udtShow.ShowColorFamily Or udtShow.ShowColorFamily = "All" Then
                                        ' ClearRecords runs before the name is set, so fields kept
                                        ' from the previous printed row cannot carry into this one
                                        ' when the loader does not fill them. For this report type
                                        ' it also blanks udtColor.Name.
                                        ClearRecords("Embroidery")
                                        ' The row supplies only the Name. LoadEmbroideryRecord is
                                        ' called with no arguments right after, so this assignment
                                        ' must come first and every section below reads the record
                                        ' it filled.
                                        udtEmbroidery.Name = drwCurrent("Name")
                                        LoadEmbroideryRecord()
                                        ' The cover title, the summary header and the summary
                                        ' table are written for every row that passes the filters;
                                        ' each section after them is optional.
                                        InsertCoverTitle("Embroidery Record: ", udtEmbroidery.Name)
                                        AppendLineFeedText(1)
                                        ' Each header is followed by a single line feed before its
                                        ' table, the same pattern every section header in this
                                        ' module uses.
                                        InsertHeader("SectionTitle", 1, 0, "", "Embroidery Summary")
                                        AppendLineFeedText(1)
                                        EmbroiderySummaryTable()

                                        ' A text section needs both a non-empty value and its
                                        ' settings flag. VB compares Nothing as equal to "", so a
                                        ' Nothing field is skipped like an empty one. When
                                        ' dividers are on, the divider comes before the label, so
                                        ' it separates this section from whatever was written
                                        ' before it.
                                        If udtEmbroidery.Formats <> "" And udtEmbroiderySettings.Formats Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Formats:", "", 0)
                                            AppendIndentedParagraphText(udtEmbroidery.Formats, False)
                                        End If

                                        ' The Colors flag gates two sections here: this text list
                                        ' and, further down, the color palette. Turning it off
                                        ' hides both.
                                        If udtEmbroidery.Colors <> "" And udtEmbroiderySettings.Colors Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Colors:", "", 0)
                                            AppendIndentedParagraphText(udtEmbroidery.Colors, False)
                                        End If
                                        ' Color stops have their own flag, separate from Colors,
                                        ' and appear after the color list when both are shown.
                                        If udtEmbroidery.ColorStops <> "" And udtEmbroiderySettings.ColorStops Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Color Stops:", "", 0)
                                            AppendIndentedParagraphText(udtEmbroidery.ColorStops, False)
                                        End If
                                        If udtEmbroidery.Description <> "" And udtEmbroiderySettings.Description Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Description:", "", 0)
                                            AppendIndentedParagraphText(udtEmbroidery.Description, False)
                                        End If
                                        If udtEmbroidery.Notes <> "" And udtEmbroiderySettings.Notes Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Notes:", "", 0)
                                            AppendIndentedParagraphText(udtEmbroidery.Notes, False)
                                        End If
                                        ' The palette is found by name: ColorName is copied into
                                        ' udtColor.Name and LoadColorRecord fills NumColors from
                                        ' it, so the copy must come before the load. The header is
                                        ' written before the load, so a name that yields no colors
                                        ' still gets the header and a line feed but no table.
                                        If udtEmbroidery.ColorName <> "" And udtEmbroiderySettings.Colors Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent) ' Insert a section divider
                                            InsertHeader("SectionTitle", 1, 0, "", "Color Palette: " & udtEmbroidery.ColorName)
                                            AppendLineFeedText(1)
                                            ' This overwrites udtColor.Name that ClearRecords
                                            ' blanked earlier for this row.
                                            udtColor.Name = udtEmbroidery.ColorName
                                            LoadColorRecord()
                                            ' The count read here decides whether any palette
                                            ' table is written at all.
                                            iResult = udtColor.NumColors
                                            ' Zero or a negative count writes no table.
                                            If iResult > 0 Then
                                                ' Palettes of up to five colors go in one table.
                                                ' Larger palettes are split: for 8 colors the calls
                                                ' are (5, 4, 0) and then (3, 2, 5). For 12 colors
                                                ' the second call receives all remaining 7 colors.
                                                If udtColor.NumColors <= 5 Then
                                                    ' The arguments are the color count, the count minus
                                                    ' one and a start of 0. For 3 colors this is (3, 2,
                                                    ' 0).
                                                    CreateColorPaletteTable(udtColor.NumColors, udtColor.NumColors - 1, 0)
                                                Else
                                                    ' Above five colors the first table is fixed at five
                                                    ' colors, starting at 0.
                                                    CreateColorPaletteTable(5, 4, 0)
                                                    ' The second table starts at 5, after the five
                                                    ' colors already placed, and takes every remaining
                                                    ' color, so one call may cover more than five. For 6
                                                    ' colors this is (1, 0, 5). The same split is
                                                    ' repeated in the Fabrics and Notions reports, so a
                                                    ' change to it must be made in all three.
                                                    CreateColorPaletteTable(udtColor.NumColors - 5, udtColor.NumColors - 6, 5)
                                                End If
                                            End If
                                        End If
                                        ' From here on doc measures in DevExpress Document units
                                        ' rather than points. The image section and anything added
                                        ' after it use those units.
                                        doc.Unit = DevExpress.Office.DocumentUnit.Document
                                        ' At least one image slot must be both filled and enabled.
                                        ' Example: Image1 set with its flag off and Image2 empty
                                        ' gives no Images section at all.
                                        If (udtEmbroidery.Image1 <> "" And udtEmbroiderySettings.Image1) Or (udtEmbroidery.Image2 <> "" And udtEmbroiderySettings.Image2) Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                                            InsertHeader("SectionTitle", 1, 0, "", "Images")
                                            AppendLineFeedText(1)
                                            ' The header and line feed are written before the
                                            ' images are placed, so the images follow the header
                                            ' in the document.
                                            PlaceEmbroideryImages()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' These closing steps sit outside every filter If. Each row of the table adds
                    ' three line feeds and, when dividers are on, one divider, whether or not the
                    ' row was written.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    ' X must rise on every pass, printed or not, because the next pass reads
                    ' Rows(X).
                    X += 1
                Next drwCurrent
                ' The save happens once, after every row. OpenXml writes a Word .docx file. An
                ' exception in any row jumps past this line to Catch, so this method writes no
                ' partial file.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            End With
        Catch ex As Exception
            ' GetCurrentMethod gives this method's own name, so GeneralError receives
            ' "ActiveEmbroideryWord" together with the exception.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally
            ' dtbData was created at its declaration and is never Nothing here, so it is disposed
            ' without a test.
            dtbData.Dispose()
            ' The test covers a failure in the RichEditDocumentServer constructor, when the
            ' variable was never set.
            If richEditDocumentServer IsNot Nothing Then richEditDocumentServer.Dispose()
        End Try
    End Sub

    '**************************************************************** Equipment Active Tables Word File Code **************************************************************************
    Friend Sub ActiveEquipmentWord(ByVal sFileName As String)
        ' Builds the Equipment report with the same row flow as ActiveEmbroideryWord. It has one
        ' filter, Type, and writes vendor and purchase sections in place of a color palette.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        Dim X As Integer = 0
        ' Here the server is created at its declaration, so it exists before the Try begins, and
        ' Finally can dispose it without a Nothing test.
        Dim richEditDocumentServer As New RichEditDocumentServer()
        Dim daData As SqlCeDataAdapter

        ' Create the new document server.
        With richEditDocumentServer
            ' Access the document model to manipulate with the document content.
            doc = richEditDocumentServer.Document
            ' The unit starts at Point for the first record, as in the other reports.
            doc.Unit = DevExpress.Office.DocumentUnit.Point

            AddParagraphStyles()
            AddCharacterStyles()
            ' This Try covers the query, the row loop and the save, and its Catch logs any
            ' exception by this method's name.
            Try
                strQuery = "SELECT * FROM Equipment"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                daData.Fill(dtbData)
                ' Rows are read in the order Fill returned them, and X keeps pace with the loop as
                ' in the other reports.
                For Each drwCurrent In dtbData.Rows
                    drwCurrent = dtbData.Rows(X)
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        ' Same Active rule as the other reports: null Active drops the row, True
                        ' passes, and False passes only under "Show All".
                        If CBool(drwCurrent("Active")) Or udtShow.ShowView = "Show All" Then
                            ' Type is the only column filter for equipment. Example: ShowType
                            ' "All" lets every row through that passes the Active test.
                            If FieldText(drwCurrent, "Type") = udtShow.ShowType Or udtShow.ShowType = "All" Then
                                ' Blanks udtEquipment, including Price, Quantity and QtyLeft,
                                ' which are reset to "0".
                                ClearRecords("Equipment")
                                ' The row's Name is the only value taken from the query;
                                ' LoadEquipmentRecord fills the rest of the record.
                                udtEquipment.Name = drwCurrent("Name")
                                LoadEquipmentRecord()
                                InsertCoverTitle("Equipment Record: ", udtEquipment.Name)
                                AppendLineFeedText(1)
                                InsertHeader("SectionTitle", 1, 0, "", "Equipment Summary")
                                AppendLineFeedText(1)
                                ' The summary table is written for every equipment row that passes
                                ' the filters.
                                EquipmentSummaryTable()


                                ' Description, Dimensions, Accessories and Notes follow one rule:
                                ' each is written only when its text is non-empty and its settings
                                ' flag is on.
                                If udtEquipment.Description <> "" And udtEquipmentSettings.Description Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    InsertTextWithLabel("Description:", "", 0)
                                    AppendIndentedParagraphText(udtEquipment.Description, False)
                                End If
                                If udtEquipment.Dimensions <> "" And udtEquipmentSettings.Dimensions Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)    ' Insert a section divider
                                    InsertTextWithLabel("Dimensions:", "", 0)
                                    AppendIndentedParagraphText(udtEquipment.Dimensions, False)
                                End If
                                If udtEquipment.Accessories <> "" And udtEquipmentSettings.Accessories Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    InsertTextWithLabel("Accessories:", "", 0)
                                    AppendIndentedParagraphText(udtEquipment.Accessories, False)
                                End If
                                If udtEquipment.Notes <> "" And udtEquipmentSettings.Notes Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    InsertTextWithLabel("Notes:", "", 0)
                                    AppendIndentedParagraphText(udtEquipment.Notes, False)
                                End If
                                ' Source holds a vendor name. It is copied into udtVendor.Name and
                                ' LoadVendorRecord fills the vendor before CreateVendorTable
                                ' writes it. ClearRecords("Equipment") does not blank udtVendor,
                                ' so the vendor from an earlier row stays there until the next
                                ' load.
                                If udtEquipment.Source <> "" And udtEquipmentSettings.Source Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    ' Must precede LoadVendorRecord, which is called with no
                                    ' arguments and so reads its key from the shared vendor
                                    ' record.
                                    udtVendor.Name = udtEquipment.Source
                                    LoadVendorRecord()
                                    InsertHeader("SectionTitle", 1, 0, "", "Source Details")
                                    AppendLineFeedText(1)
                                    CreateVendorTable()
                                End If
                                ' The purchase section needs Quantity to be non-empty and its flag
                                ' to be on.
                                If udtEquipment.Quantity <> "" And udtEquipmentSettings.Quantity Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")
                                    AppendLineFeedText(1)
                                    ' The "Equipment" argument picks which record the purchase
                                    ' table is built from.
                                    CreatePurchaseTable("Equipment")
                                End If
                                ' The switch to Document units comes just before the image
                                ' section, as in the other reports.
                                doc.Unit = DevExpress.Office.DocumentUnit.Document
                                ' Two image slots, each counting only when both filled and
                                ' enabled; either one is enough to write the Images section.
                                If (udtEquipment.Image1 <> "" And udtEquipmentSettings.Image1) Or (udtEquipment.Image2 <> "" And udtEquipmentSettings.Image2) Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                                    InsertHeader("SectionTitle", 1, 0, "", "Images")
                                    AppendLineFeedText(1)
                                    PlaceEquipmentImages()
                                End If

                            End If
                        End If
                    End If
                    ' Runs for every row, printed or not: three line feeds and, when dividers are
                    ' on, a divider.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    X += 1
                Next drwCurrent
                ' Saved once after the loop, and only when a file name was given.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            Catch ex As Exception
                Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(strProcName, ex)
            Finally
                dtbData.Dispose()
                ' No Nothing test is needed here, because the server was created before the Try
                ' and always exists when Finally runs.
                richEditDocumentServer.Dispose()
            End Try
        End With
    End Sub

    '**************************************************************** Fabrics Active Tables Word File Code **************************************************************************
    Friend Sub ActiveFabricsWord(ByVal sFileName As String)
        ' Builds the Fabrics report. Its filters are Construction and ColorFamily, and it adds a
        ' details table, vendor and purchase sections and a color palette to the text sections.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        Dim X As Integer = 0
        Dim iResult As Integer
        Dim richEditDocumentServer As RichEditDocumentServer
        Dim daData As SqlCeDataAdapter
        ' Set to the row count after Fill and read nowhere else in this method.
        Dim iCount As Integer

        ' This Catch takes only SqlException. Any other exception, such as an error from the
        ' document calls, reaches the caller. Finally still disposes the table and the server in
        ' that case.
        Try
            ' Create the new document server.
            richEditDocumentServer = New RichEditDocumentServer()
            With richEditDocumentServer
                ' Access the document model to manipulate with the document content.
                doc = richEditDocumentServer.Document
                doc.Unit = DevExpress.Office.DocumentUnit.Point

                AddParagraphStyles()
                AddCharacterStyles()

                ' Reads every row of the Fabrics table; the filters below are applied in code.
                strQuery = "SELECT * FROM Fabrics"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                daData.Fill(dtbData)
                iCount = dtbData.Rows.Count
                ' Each pass reads Rows(X), which matches the current loop position because X rises
                ' at the end of every pass.
                For Each drwCurrent In dtbData.Rows
                    drwCurrent = dtbData.Rows(X)
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        If CBool(drwCurrent("Active")) Or udtShow.ShowView = "Show All" Then
                            ' Construction is read from udtShow.ShowConstruction, the same field
                            ' the Notions report filters on.
                            If FieldText(drwCurrent, "Construction") = udtShow.ShowConstruction Or udtShow.ShowConstruction = "All" Then
                                ' ColorFamily uses udtShow.ShowColorFamily, the field the
                                ' Embroidery and Notions reports also read.
                                If FieldText(drwCurrent, "ColorFamily") = udtShow.ShowColorFamily Or udtShow.ShowColorFamily = "All" Then
                                    ' Blanks udtFabric and udtColor.Name. Width, Weight and the
                                    ' selvage fields are reset to "0", while the stretch fields
                                    ' are reset to "".
                                    ClearRecords("Fabrics")
                                    udtFabric.Name = drwCurrent("Name")
                                    LoadFabricRecord()
                                    InsertCoverTitle("Fabric Record: ", udtFabric.Name)
                                    AppendLineFeedText(1)
                                    InsertHeader("SectionTitle", 1, 0, "", "Fabric Summary")
                                    AppendLineFeedText(1)
                                    FabricsSummaryTable()
                                    ' The details table is written when any one of the six
                                    ' measurement flags is on; this test reads only the settings,
                                    ' not the record's values. Example: only VStretch on still
                                    ' writes the Fabric Details header and table.
                                    If udtFabricSettings.Width = True Or
                                     udtFabricSettings.Weight = True Or
                                     udtFabricSettings.TopSelvage = True Or
                                     udtFabricSettings.BottomSelvage = True Or
                                     udtFabricSettings.HStretch = True Or
                                     udtFabricSettings.VStretch = True Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertHeader("SectionTitle", 1, 0, "", "Fabric Details")
                                        AppendLineFeedText(1)
                                        ' Written after the summary and before the text sections,
                                        ' so details come second in each fabric record.
                                        FabricsDetailsTable()
                                    End If
                                    ' Each text section here needs both non-empty text and its
                                    ' flag, with the divider written before the label.
                                    If udtFabric.Description <> "" And udtFabricSettings.Description Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Description:", "", 0)
                                        AppendIndentedParagraphText(udtFabric.Description, False)
                                    End If
                                    If udtFabric.Fibers <> "" And udtFabricSettings.Fibers Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Fiber Content:", "", 0)
                                        AppendIndentedParagraphText(udtFabric.Fibers, False)
                                    End If
                                    If udtFabric.Colors <> "" And udtFabricSettings.Colors Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Colors:", "", 0)
                                        AppendIndentedParagraphText(udtFabric.Colors, False)
                                    End If
                                    If udtFabric.Care <> "" And udtFabricSettings.Care Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Care:", "", 0)
                                        AppendIndentedParagraphText(udtFabric.Care, False)
                                    End If
                                    ' The vendor is looked up by the fabric's Source name through
                                    ' the shared udtVendor, as in the Equipment report.
                                    If udtFabric.Source <> "" And udtFabricSettings.Source Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        udtVendor.Name = udtFabric.Source
                                        LoadVendorRecord()
                                        InsertHeader("SectionTitle", 1, 0, "", "Source Details")
                                        AppendLineFeedText(1)
                                        CreateVendorTable()
                                    End If
                                    ' The purchase table is built for "Fabrics", so it reads the
                                    ' fabric record's purchase fields.
                                    If udtFabric.Quantity <> "" And udtFabricSettings.Quantity Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")
                                        AppendLineFeedText(1)
                                        CreatePurchaseTable("Fabrics")
                                    End If
                                    ' This palette is gated only on ColorName, with no settings
                                    ' flag. A fabric with a named palette shows it whatever
                                    ' udtFabricSettings.Colors holds.
                                    If udtFabric.ColorName <> "" Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent) ' Insert a section divider
                                        InsertHeader("SectionTitle", 1, 0, "", "Color Palette: " & udtFabric.ColorName)
                                        AppendLineFeedText(1)
                                        udtColor.Name = udtFabric.ColorName
                                        ' NumColors is set by this load and decides how many
                                        ' tables follow.
                                        LoadColorRecord()
                                        iResult = udtColor.NumColors
                                        If iResult > 0 Then
                                            ' Up to five colors go in one table. More than five
                                            ' are split, for example 7 colors give (5, 4, 0) then
                                            ' (2, 1, 5).
                                            If udtColor.NumColors <= 5 Then
                                                ' For 4 colors this is (4, 3, 0), a single table.
                                                CreateColorPaletteTable(udtColor.NumColors, udtColor.NumColors - 1, 0)
                                            Else
                                                CreateColorPaletteTable(5, 4, 0)
                                                ' The second table always starts at the sixth color,
                                                ' index 5.
                                                CreateColorPaletteTable(udtColor.NumColors - 5, udtColor.NumColors - 6, 5)
                                            End If
                                        End If
                                    End If
                                    ' Document units apply from here on, including to any later
                                    ' fabric rows.
                                    doc.Unit = DevExpress.Office.DocumentUnit.Document
                                    ' Either of the two image slots, filled and enabled, writes
                                    ' the Images section.
                                    If (udtFabric.Image1 <> "" And udtFabricSettings.Image1) Or (udtFabric.Image2 <> "" And udtFabricSettings.Image2) Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                                        InsertHeader("SectionTitle", 1, 0, "", "Images")
                                        AppendLineFeedText(1)
                                        PlaceFabricImages()
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The closing line feeds and divider run for every row, filtered or not.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    X += 1
                Next drwCurrent
                ' Only reached when no exception came from the loop; an exception from the
                ' document calls leaves this method before the save.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            End With
        Catch ex As SqlException
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally
            dtbData.Dispose()
            ' Disposes the server only when its constructor succeeded.
            If richEditDocumentServer IsNot Nothing Then richEditDocumentServer.Dispose()
        End Try
    End Sub

    '**************************************************************** Notions Active Tables Word File Code **************************************************************************
    Friend Sub ActiveNotionsWord(ByVal sFileName As String)
        ' Builds the Notions report. Its filters reuse the Construction and ColorFamily selections
        ' that the Fabrics report reads, and its sections are details, text, vendor, purchase,
        ' palette and images.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        Dim X As Integer = 0
        Dim iResult As Integer
        Dim richEditDocumentServer As RichEditDocumentServer
        Dim daData As SqlCeDataAdapter

        Try
            ' Create the new document server.
            richEditDocumentServer = New RichEditDocumentServer()
            With richEditDocumentServer
                ' Access the document model to manipulate with the document content.
                doc = richEditDocumentServer.Document
                doc.Unit = DevExpress.Office.DocumentUnit.Point

                AddParagraphStyles()
                AddCharacterStyles()

                ' Reads every row of the Notions table into dtbData.
                strQuery = "SELECT * FROM Notions"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                daData.Fill(dtbData)
                For Each drwCurrent In dtbData.Rows
                    drwCurrent = dtbData.Rows(X)
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        ' Same Active rule as the others: null drops the row, True passes, False
                        ' passes only under "Show All".
                        If CBool(drwCurrent("Active")) Or udtShow.ShowView = "Show All" Then
                            ' Filters on the Construction column against udtShow.ShowConstruction,
                            ' so the same selection narrows both the Fabrics and Notions reports.
                            If FieldText(drwCurrent, "Construction") = udtShow.ShowConstruction Or udtShow.ShowConstruction = "All" Then
                                If FieldText(drwCurrent, "ColorFamily") = udtShow.ShowColorFamily Or udtShow.ShowColorFamily = "All" Then
                                    ' Blanks udtNotion and udtColor.Name. Width, Weight, Size,
                                    ' Length, Price, Quantity and QuantityLeft are reset to "0".
                                    ClearRecords("Notions")
                                    ' Only the Name comes from the query row; LoadNotionsRecord
                                    ' fills the rest.
                                    udtNotion.Name = drwCurrent("Name")
                                    LoadNotionsRecord()
                                    InsertCoverTitle("Notion Record: ", udtNotion.Name)
                                    AppendLineFeedText(1)
                                    InsertHeader("SectionTitle", 1, 0, "", "Notion Summary")
                                    AppendLineFeedText(1)
                                    NotionsSummaryTable()
                                    ' Any one of the four measurement flags writes the details
                                    ' header and table, whatever values the record holds.
                                    If udtNotionSettings.Width = True Or
                                        udtNotionSettings.Weight = True Or
                                        udtNotionSettings.Size = True Or
                                        udtNotionSettings.Length = True Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertHeader("SectionTitle", 1, 0, "", "Notion Details")
                                        AppendLineFeedText(1)
                                        NotionsDetailsTable()
                                    End If
                                    ' Description, Fibers, Colors and Care each need non-empty
                                    ' text and their own flag.
                                    If udtNotion.Description <> "" And udtNotionSettings.Description Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Description:", "", 0)
                                        AppendIndentedParagraphText(udtNotion.Description, False)
                                    End If
                                    If udtNotion.Fibers <> "" And udtNotionSettings.Fibers Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Fiber Content:", "", 0)
                                        AppendIndentedParagraphText(udtNotion.Fibers, False)
                                    End If
                                    If udtNotion.Colors <> "" And udtNotionSettings.Colors Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Colors:", "", 0)
                                        AppendIndentedParagraphText(udtNotion.Colors, False)
                                    End If
                                    If udtNotion.Care <> "" And udtNotionSettings.Care Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertTextWithLabel("Care:", "", 0)
                                        AppendIndentedParagraphText(udtNotion.Care, False)
                                    End If
                                    ' Source is a vendor name; the vendor is loaded into the
                                    ' shared udtVendor before its table is written.
                                    If udtNotion.Source <> "" And udtNotionSettings.Source Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        udtVendor.Name = udtNotion.Source
                                        LoadVendorRecord()
                                        InsertHeader("SectionTitle", 1, 0, "", "Source Details")
                                        AppendLineFeedText(1)
                                        CreateVendorTable()
                                    End If
                                    If udtNotion.Quantity <> "" And udtNotionSettings.Quantity Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                        InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")
                                        AppendLineFeedText(1)
                                        CreatePurchaseTable("Notions")
                                    End If
                                    ' As in the Embroidery report, the palette here also needs the
                                    ' Colors flag, so turning Colors off hides both the color text
                                    ' and the palette.
                                    If udtNotion.ColorName <> "" And udtNotionSettings.Colors Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent) ' Insert a section divider
                                        InsertHeader("SectionTitle", 1, 0, "", "Color Palette: " & udtNotion.ColorName)
                                        AppendLineFeedText(1)
                                        udtColor.Name = udtNotion.ColorName
                                        LoadColorRecord()
                                        iResult = udtColor.NumColors
                                        If iResult > 0 Then
                                            ' Up to five colors go in one table. For 9 colors the
                                            ' calls are (5, 4, 0) and then (4, 3, 5).
                                            If udtColor.NumColors <= 5 Then
                                                ' For 5 colors, the largest single table, this is
                                                ' (5, 4, 0).
                                                CreateColorPaletteTable(udtColor.NumColors, udtColor.NumColors - 1, 0)
                                            Else
                                                CreateColorPaletteTable(5, 4, 0)
                                                CreateColorPaletteTable(udtColor.NumColors - 5, udtColor.NumColors - 6, 5)
                                            End If
                                        End If
                                    End If
                                    ' Switches to Document units for the images and for everything
                                    ' written after them.
                                    doc.Unit = DevExpress.Office.DocumentUnit.Document
                                    If (udtNotion.Image1 <> "" And udtNotionSettings.Image1) Or (udtNotion.Image2 <> "" And udtNotionSettings.Image2) Then
                                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                                        InsertHeader("SectionTitle", 1, 0, "", "Images")
                                        AppendLineFeedText(1)
                                        PlaceNotionsImages()
                                    End If

                                End If
                            End If
                        End If
                    End If
                    ' These steps run for every row of the table, including rows the filters
                    ' skipped.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    X += 1
                Next drwCurrent
                ' The save runs after the loop ends without an exception.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            End With
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Receives "ActiveNotionsWord" as the name together with the exception.
            GeneralError(strProcName, ex)
        Finally
            dtbData.Dispose()
            If richEditDocumentServer IsNot Nothing Then richEditDocumentServer.Dispose()
        End Try
    End Sub

    '**************************************************************** Patterns Active Tables Word File Code **************************************************************************
    Friend Sub ActivePatternsWord(ByVal sFileName As String)
        ' Builds the Patterns report. It uses three filters (Company, Category and BodyType) and
        ' writes source, fabric and notion lists with their detail tables, description, notes and
        ' up to four images.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        Dim X As Integer = 0
        Dim richEditDocumentServer As RichEditDocumentServer
        Dim daData As SqlCeDataAdapter

        Try
            ' Create the new document server.
            richEditDocumentServer = New RichEditDocumentServer()
            With richEditDocumentServer
                ' Access the document model to manipulate with the document content.
                doc = richEditDocumentServer.Document
                doc.Unit = DevExpress.Office.DocumentUnit.Point

                AddParagraphStyles()
                AddCharacterStyles()

                ' Reads every row of the Patterns table.
                strQuery = "SELECT * FROM Patterns"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                daData.Fill(dtbData)
                For Each drwCurrent In dtbData.Rows
                    drwCurrent = dtbData.Rows(X)
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        ' A row with Active False still passes when ShowView is "Show All".
                        If CBool(drwCurrent("Active")) Or udtShow.ShowView = "Show All" Then
                            ' Company is tested first here, then Category, then BodyType; a row
                            ' must pass all three.
                            If FieldText(drwCurrent, "Company") = udtShow.ShowCompany Or udtShow.ShowCompany = "All" Then
                                If FieldText(drwCurrent, "Category") = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then
                                    ' BodyType is the third filter, read from
                                    ' udtShow.ShowBodyType.
                                    If FieldText(drwCurrent, "BodyType") = udtShow.ShowBodyType Or udtShow.ShowBodyType = "All" Then
                                        ' Blanks udtPattern. The fabric widths and quantities are
                                        ' reset to "0", and the four notion fields are reset to
                                        ' "".
                                        ClearRecords("Patterns")
                                        udtPattern.Name = drwCurrent("Name")
                                        LoadPatternRecord()
                                        InsertCoverTitle("Pattern Record: ", udtPattern.Name)
                                        AppendLineFeedText(1)
                                        InsertHeader("SectionTitle", 1, 0, "", "Pattern Summary")
                                        AppendLineFeedText(1)
                                        PatternsSummaryTable()
                                        ' The vendor section comes first in a pattern record,
                                        ' right after the summary.
                                        If udtPattern.Source <> "" And udtPatternSettings.Source Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            udtVendor.Name = udtPattern.Source
                                            LoadVendorRecord()
                                            InsertHeader("SectionTitle", 1, 0, "", "Source Details")
                                            AppendLineFeedText(1)
                                            CreateVendorTable()
                                        End If
                                        If udtPattern.Fabrics <> "" And udtPatternSettings.Fabrics Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Fabrics:", "", 0)
                                            AppendIndentedParagraphText(udtPattern.Fabrics, False)
                                        End If
                                        ' The fabric details table is written when any of the four
                                        ' width and quantity flags is on; the record's values are
                                        ' not tested here.
                                        If udtPatternSettings.Width1 = True Or
                                        udtPatternSettings.Qty1 = True Or
                                        udtPatternSettings.Width2 = True Or
                                        udtPatternSettings.Qty2 = True Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertHeader("SectionTitle", 1, 0, "", "Fabric Details")
                                            AppendLineFeedText(1)
                                            PatternsFabricDetailsTable()
                                        End If
                                        ' The Notions text list comes before the notions details
                                        ' table, in the same way as the Fabrics text list and
                                        ' fabric details above.
                                        If udtPattern.Notions <> "" And udtPatternSettings.Notions Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Notions:", "", 0)
                                            AppendIndentedParagraphText(udtPattern.Notions, False)
                                        End If
                                        ' Any one of the four notion flags writes the notions
                                        ' details table.
                                        If udtPatternSettings.Zippers = True Or
                                        udtPatternSettings.Buttons = True Or
                                        udtPatternSettings.Hooks = True Or
                                        udtPatternSettings.Snaps = True Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertHeader("SectionTitle", 1, 0, "", "Notions Details")
                                            AppendLineFeedText(1)
                                            PatternsNotionsDetailsTable()
                                        End If
                                        ' Description and Notes each need non-empty text and their
                                        ' flag.
                                        If udtPattern.Description <> "" And udtPatternSettings.Description Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Description:", "", 0)
                                            AppendIndentedParagraphText(udtPattern.Description, False)
                                        End If
                                        If udtPattern.Notes <> "" And udtPatternSettings.Notes Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                            InsertTextWithLabel("Notes:", "", 0)
                                            AppendIndentedParagraphText(udtPattern.Notes, False)
                                        End If
                                        doc.Unit = DevExpress.Office.DocumentUnit.Document
                                        ' The Images section depends only on the four image
                                        ' fields, with no settings flags. Any one non-empty slot
                                        ' is enough. Example: only Image3 set still writes the
                                        ' header and calls PlacePatternsImages.
                                        If udtPattern.Image1 <> "" Or
                                            udtPattern.Image2 <> "" Or
                                            udtPattern.Image3 <> "" Or
                                            udtPattern.Image4 <> "" Then
                                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                                            InsertHeader("SectionTitle", 1, 0, "", "Images")
                                            AppendLineFeedText(1)
                                            ' Called after the header and line feed, so the images
                                            ' follow them.
                                            PlacePatternsImages()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The closing steps run for every row, printed or not.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    X += 1
                Next drwCurrent
                ' One save after all rows, when a file name was given.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            End With
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally
            dtbData.Dispose()
            If richEditDocumentServer IsNot Nothing Then richEditDocumentServer.Dispose()
        End Try
    End Sub

    '**************************************************************** Projects Active Tables Word File Code **************************************************************************
    Friend Sub ActiveProjectsWord(ByVal sFileName As String)
        ' Builds the Projects report. It uses the Type filter and writes the summary, the
        ' Inspiration, Description and Embellishment texts, and up to four images.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        Dim X As Integer = 0
        Dim richEditDocumentServer As RichEditDocumentServer
        Dim daData As SqlCeDataAdapter

        Try
            ' Create the new document server.
            richEditDocumentServer = New RichEditDocumentServer()
            With richEditDocumentServer
                ' Access the document model to manipulate with the document content.
                doc = richEditDocumentServer.Document
                doc.Unit = DevExpress.Office.DocumentUnit.Point

                AddParagraphStyles()
                AddCharacterStyles()

                ' Reads every row of the Projects table.
                strQuery = "SELECT * FROM Projects"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                daData.Fill(dtbData)
                For Each drwCurrent In dtbData.Rows
                    drwCurrent = dtbData.Rows(X)
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        ' Null Active drops the row; False passes only under "Show All".
                        If CBool(drwCurrent("Active")) Or udtShow.ShowView = "Show All" Then
                            ' Reads udtShow.ShowType, the same filter field the Equipment report
                            ' uses.
                            If FieldText(drwCurrent, "Type") = udtShow.ShowType Or udtShow.ShowType = "All" Then
                                ' Blanks udtProject before its Name is set. Inspiration is reset
                                ' to "0", not "", so if the loader leaves that field untouched it
                                ' still passes the non-empty test below.
                                ClearRecords("Projects")
                                udtProject.Name = drwCurrent("Name")
                                LoadProjectRecord()
                                InsertCoverTitle("Project Record: ", udtProject.Name)
                                AppendLineFeedText(1)
                                InsertHeader("SectionTitle", 1, 0, "", "Project Summary")
                                AppendLineFeedText(1)
                                ProjectsSummaryTable()
                                ' Needs Inspiration non-empty and its flag on.
                                If udtProject.Inspiration <> "" And udtProjectSettings.Inspiration Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    InsertTextWithLabel("Inspiration:", "", 0)
                                    AppendIndentedParagraphText(udtProject.Inspiration, False)
                                End If
                                If udtProject.Description <> "" And udtProjectSettings.Description Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    InsertTextWithLabel("Description:", "", 0)
                                    AppendIndentedParagraphText(udtProject.Description, False)
                                End If
                                If udtProject.Embellishment <> "" And udtProjectSettings.Embellishment Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                    InsertTextWithLabel("Embellishment:", "", 0)
                                    AppendIndentedParagraphText(udtProject.Embellishment, False)
                                End If
                                ' Document units apply to the images and whatever follows them.
                                doc.Unit = DevExpress.Office.DocumentUnit.Document
                                ' As in the Patterns report, images depend only on the four fields
                                ' being non-empty, not on settings flags.
                                If udtProject.Image1 <> "" Or
                                            udtProject.Image2 <> "" Or
                                            udtProject.Image3 <> "" Or
                                            udtProject.Image4 <> "" Then
                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                                    InsertHeader("SectionTitle", 1, 0, "", "Images")
                                    AppendLineFeedText(1)
                                    PlaceProjectsImages()
                                End If
                            End If
                        End If
                    End If
                    ' Every row adds these line feeds and, when dividers are on, a divider.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    X += 1
                Next drwCurrent
                ' Saved once after the loop, when a name was given.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            End With
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally
            dtbData.Dispose()
            If richEditDocumentServer IsNot Nothing Then richEditDocumentServer.Dispose()
        End Try
    End Sub

    '**************************************************************** Publications Active Tables Word File Code **************************************************************************
    Friend Sub ActivePublicationWord(ByVal sFileName As String)
        ' Builds the publications report from the Books table. It applies five filters, then
        ' writes the summary, source, description and up to four images.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        Dim X As Integer = 0
        Dim richEditDocumentServer As RichEditDocumentServer
        Dim daData As SqlCeDataAdapter

        Try
            ' Create the new document server.
            richEditDocumentServer = New RichEditDocumentServer()
            With richEditDocumentServer
                ' Access the document model to manipulate with the document content.
                doc = richEditDocumentServer.Document
                doc.Unit = DevExpress.Office.DocumentUnit.Point

                AddParagraphStyles()
                AddCharacterStyles()

                ' The table is Books, while ClearRecords is called with "Publications"; both name
                ' the udtBook record.
                strQuery = "SELECT * FROM Books"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                daData.Fill(dtbData)
                For Each drwCurrent In dtbData.Rows
                    drwCurrent = dtbData.Rows(X)
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        ' Same Active rule: True passes, and False passes only under "Show All".
                        If CBool(drwCurrent("Active")) Or udtShow.ShowView = "Show All" Then
                            ' Category is the first of five column filters, each switched off by
                            ' "All".
                            If FieldText(drwCurrent, "Category") = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then
                                ' The Authors column is compared with udtShow.ShowAuthor as a
                                ' whole string, so a row matches only when its full Authors text
                                ' equals the selection.
                                If FieldText(drwCurrent, "Authors") = udtShow.ShowAuthor Or udtShow.ShowAuthor = "All" Then
                                    If FieldText(drwCurrent, "Publisher") = udtShow.ShowPublisher Or udtShow.ShowPublisher = "All" Then
                                        ' Subject is read from udtShow.ShowSubject.
                                        If FieldText(drwCurrent, "Subject") = udtShow.ShowSubject Or udtShow.ShowSubject = "All" Then
                                            ' The Format column is compared with
                                            ' udtShow.ShowFormats; a row must pass all five
                                            ' filters to be written.
                                            If FieldText(drwCurrent, "Format") = udtShow.ShowFormats Or udtShow.ShowFormats = "All" Then
                                                ' Blanks udtBook, including its Source, which
                                                ' decides the vendor section below.
                                                ClearRecords("Publications")
                                                udtBook.Name = drwCurrent("Name")
                                                LoadBookRecord()
                                                InsertCoverTitle("Publication Record: ", udtBook.Name)
                                                AppendLineFeedText(1)
                                                InsertHeader("SectionTitle", 1, 0, "", "Publication Summary")
                                                AppendLineFeedText(1)
                                                ' Written for every book that passes all the
                                                ' filters.
                                                PublicationsSummaryTable()
                                                ' The vendor is loaded by the book's Source name
                                                ' before its table is written.
                                                If udtBook.Source <> "" And udtBookSettings.Source Then
                                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                                    udtVendor.Name = udtBook.Source
                                                    LoadVendorRecord()
                                                    InsertHeader("SectionTitle", 1, 0, "", "Source Details")
                                                    AppendLineFeedText(1)
                                                    CreateVendorTable()
                                                End If
                                                If udtBook.Description <> "" And udtBookSettings.Description Then
                                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)   ' Insert a section divider
                                                    InsertTextWithLabel("Description:", "", 0)
                                                    AppendIndentedParagraphText(udtBook.Description, False)
                                                End If
                                                ' Switches to Document units before the images.
                                                doc.Unit = DevExpress.Office.DocumentUnit.Document
                                                ' Any of the four image fields, when non-empty,
                                                ' writes the Images section; no settings flags are
                                                ' read.
                                                If udtBook.Image1 <> "" Or
                                                        udtBook.Image2 <> "" Or
                                                        udtBook.Image3 <> "" Or
                                                        udtBook.Image4 <> "" Then
                                                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                                                    InsertHeader("SectionTitle", 1, 0, "", "Images")
                                                    AppendLineFeedText(1)
                                                    PlacePublicationsImages()
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The closing line feeds and divider run for every row, including filtered
                    ' ones.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    X += 1
                Next drwCurrent
                ' Saved as OpenXml after all rows, when a file name was given.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            End With
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally
            dtbData.Dispose()
            If richEditDocumentServer IsNot Nothing Then richEditDocumentServer.Dispose()
        End Try
    End Sub

    '**************************************************************** Sources Active Tables Word File Code **************************************************************************
    Friend Sub ActiveSourcesWord(ByVal sFileName As String)
        ' Builds the vendor report from the Sources table. It has no column filters and no cover
        ' title: each active vendor gets a header and a summary table.
        Dim connMaterials As New SqlCeConnection(gsMaterialsData)
        Dim strQuery As String
        Dim dtbData As New DataTable
        Dim drwCurrent As DataRow
        Dim X As Integer = 0
        Dim richEditDocumentServer As RichEditDocumentServer
        Dim daData As SqlCeDataAdapter

        Try
            ' Create the new document server.
            richEditDocumentServer = New RichEditDocumentServer()
            With richEditDocumentServer
                ' Access the document model to manipulate with the document content.
                doc = richEditDocumentServer.Document
                doc.Unit = DevExpress.Office.DocumentUnit.Point

                AddParagraphStyles()
                AddCharacterStyles()

                ' Reads every vendor row.
                strQuery = "SELECT * FROM Sources"
                daData = New SqlCeDataAdapter(strQuery, connMaterials)
                daData.Fill(dtbData)
                For Each drwCurrent In dtbData.Rows
                    drwCurrent = dtbData.Rows(X)
                    ' A null Active field skips the row.
                    If Not DBNull.Value.Equals(drwCurrent("Active")) Then
                        ' There is no "Show All" test here. Inactive vendors are left out whatever
                        ' ShowView holds.
                        If CBool(drwCurrent("Active")) Then
                            ' Blanks every udtVendor field, so no detail from the previous vendor
                            ' survives into this one.
                            ClearRecords("Sources")
                            ' The Name set here is the key that LoadVendorRecord uses to fill the
                            ' record.
                            udtVendor.Name = drwCurrent("Name")
                            LoadVendorRecord()
                            ' Unlike the other reports, no cover title is written; the header
                            ' starts each vendor entry.
                            InsertHeader("SectionTitle", 1, 0, "", "Vendor Summary")
                            AppendLineFeedText(1)
                            SourcesSummaryTable()
                        End If
                    End If
                    ' Each vendor row adds three line feeds and, when dividers are on, a divider,
                    ' including inactive ones.
                    AppendLineFeedText(1)
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(2, iIndent)
                    AppendLineFeedText(1)
                    AppendLineFeedText(1)
                    X += 1
                Next drwCurrent
                ' One save after the loop, when a file name was given.
                If sFileName <> "" Then Call .SaveDocument(sFileName, DocumentFormat.OpenXml)
            End With
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally
            dtbData.Dispose()
            ' Disposes the server only if its constructor succeeded.
            If richEditDocumentServer IsNot Nothing Then richEditDocumentServer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Resets one shared record to blank values before a loader fills it. sReportType must match a
    ''' Case string exactly; any other value matches nothing and leaves every record as it was. Text
    ''' fields become "" and numeric-looking fields "0", all stored as strings.
    ''' </summary>
    Friend Sub ClearRecords(ByVal sReportType As String)
        ' The case names follow the report types passed by the Active...Word methods.
        ' "Publications" blanks udtBook, although that report reads the Books table.
        Select Case sReportType
            ' The Embroidery case clears the design's text and image fields and also
            ' udtColor.Name.
            Case "Embroidery"
                udtEmbroidery.Name = ""
                udtEmbroidery.Category = ""
                udtEmbroidery.Company = ""
                udtEmbroidery.Artist = ""
                udtEmbroidery.ColorName = ""
                udtEmbroidery.Colors = ""
                udtEmbroidery.ColorStops = ""
                udtEmbroidery.Dimensions = ""
                udtEmbroidery.StitchCount = ""
                udtEmbroidery.Formats = ""
                udtEmbroidery.Description = ""
                udtEmbroidery.Notes = ""
                ' The palette name is cleared with the record, so a palette left by the previous
                ' row is not kept by name.
                udtColor.Name = ""
                udtEmbroidery.Image1 = ""
                udtEmbroidery.Image2 = ""
            ' Equipment clears its identity and text fields. Price, Quantity and QtyLeft become
            ' "0".
            Case "Equipment"
                udtEquipment.Name = ""
                udtEquipment.Storage = ""
                udtEquipment.Type = ""
                udtEquipment.Mfg = ""
                udtEquipment.Model = ""
                udtEquipment.Serial = ""
                udtEquipment.Description = ""
                udtEquipment.Dimensions = ""
                udtEquipment.Accessories = ""
                udtEquipment.Image1 = ""
                udtEquipment.Image2 = ""
                ' Numeric-looking fields are set to the string "0", not to "", so a non-empty test
                ' on them passes after a clear.
                udtEquipment.Price = "0"
                udtEquipment.Quantity = "0"
                udtEquipment.QtyLeft = "0"
            ' Fabrics clears its text fields, and its measurements and purchase fields become "0".
            ' HStretch and VStretch become "".
            Case "Fabrics"
                udtFabric.Name = ""
                udtFabric.Construction = ""
                udtFabric.Direction = ""
                udtFabric.SpreadType = ""
                udtFabric.Storage = ""
                udtFabric.Width = "0"
                udtFabric.Weight = "0"
                udtFabric.TopSelvage = "0"
                udtFabric.BottomSelvage = "0"
                udtFabric.HStretch = ""
                udtFabric.VStretch = ""
                udtFabric.Description = ""
                udtFabric.Fibers = ""
                udtFabric.Care = ""
                udtFabric.Colors = ""
                ' As in the Embroidery and Notions cases, the shared color name is cleared along
                ' with the record.
                udtColor.Name = ""
                udtFabric.ColorName = ""
                udtFabric.Image1 = ""
                udtFabric.Image2 = ""
                udtFabric.Price = "0"
                udtFabric.Quantity = "0"
                udtFabric.Units = ""
                udtFabric.QuantityLeft = "0"
            ' Patterns clears all text and four image fields. Width1, Qty1, Width2 and Qty2 become
            ' "0".
            Case "Patterns"
                udtPattern.Name = ""
                udtPattern.Num = ""
                udtPattern.Company = ""
                udtPattern.Category = ""
                udtPattern.BodyType = ""
                udtPattern.Storage = ""
                udtPattern.SizeRange = ""
                udtPattern.Source = ""
                udtPattern.Fabrics = ""
                udtPattern.Notions = ""
                udtPattern.Description = ""
                udtPattern.Width1 = "0"
                udtPattern.Qty1 = "0"
                udtPattern.Width2 = "0"
                udtPattern.Qty2 = "0"
                udtPattern.Zippers = ""
                udtPattern.Buttons = ""
                udtPattern.Hooks = ""
                udtPattern.Snaps = ""
                udtPattern.Image1 = ""
                udtPattern.Image2 = ""
                udtPattern.Image3 = ""
                udtPattern.Image4 = ""
            ' Projects clears its fields. Fabric2, Cost, Color and Inspiration are set to "0", and
            ' ProjectSize is set twice to "".
            Case "Projects"
                udtProject.Name = ""
                udtProject.Type = ""
                udtProject.Pattern = ""
                udtProject.ProjectSize = ""
                udtProject.Start = ""
                udtProject.Finish = ""
                udtProject.ProjectSize = ""
                udtProject.Fabric1 = ""
                udtProject.Fabric2 = "0"
                udtProject.Cost = "0"
                udtProject.Color = "0"
                udtProject.Inspiration = "0"
                udtProject.Embellishment = ""
                udtProject.Description = ""
                udtProject.Notes = ""
                udtProject.Image1 = ""
                udtProject.Image2 = ""
                udtProject.Image3 = ""
                udtProject.Image4 = ""
            ' Clears every udtBook field, including Source and the four images.
            Case "Publications"
                udtBook.Name = ""
                udtBook.Name2 = ""
                udtBook.Category = ""
                udtBook.Authors = ""
                udtBook.Publisher = ""
                udtBook.Subject = ""
                udtBook.Format = ""
                udtBook.PubDate = ""
                udtBook.Cost = ""
                udtBook.ISBN = ""
                udtBook.Loaned = ""
                udtBook.Storage = ""
                udtBook.Source = ""
                udtBook.Description = ""
                udtBook.Notes = ""
                udtBook.Image1 = ""
                udtBook.Image2 = ""
                udtBook.Image3 = ""
                udtBook.Image4 = ""
            ' Notions clears its text fields and udtColor.Name, and its measurements and purchase
            ' fields become "0".
            Case "Notions"
                udtNotion.Name = ""
                udtNotion.Construction = ""
                udtNotion.Type = ""
                udtNotion.Storage = ""
                udtNotion.Width = "0"
                udtNotion.Weight = "0"
                udtNotion.Size = "0"
                udtNotion.Length = "0"
                udtNotion.Description = ""
                udtNotion.Fibers = ""
                udtNotion.Colors = ""
                udtNotion.ColorName = ""
                udtColor.Name = ""
                udtNotion.Care = ""
                udtNotion.Image1 = ""
                udtNotion.Image2 = ""
                udtNotion.Price = "0"
                udtNotion.Quantity = "0"
                udtNotion.Units = ""
                udtNotion.QuantityLeft = "0"
            ' Clears udtVendor. The Equipment, Fabrics, Notions, Patterns and Publications reports
            ' also fill udtVendor through LoadVendorRecord, but they call their own case, so
            ' udtVendor is not blanked first in those reports.
            Case "Sources"
                udtVendor.DateEntered = ""
                udtVendor.Name = ""
                udtVendor.ContactName = ""
                udtVendor.Address1 = ""
                udtVendor.Address2 = ""
                udtVendor.City = ""
                udtVendor.Zip = ""
                udtVendor.State = ""
                udtVendor.Country = ""
                udtVendor.Telephone = ""
                udtVendor.Fax = ""
                udtVendor.Email = ""
                udtVendor.URL = ""
                udtVendor.Notes = ""
        End Select
    End Sub

End Module
