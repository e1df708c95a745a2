' Builds a Word (OpenXml) report for the current fabric in a DevExpress RichEditDocumentServer,
' with helper routines writing into the shared doc in order: styles, cover title, summary table,
' then optional sections. Each optional section is added only when the fabric has data for it and
' its udtFabricSettings flag is set, and it gets a preceding divider when udtGuideText asks for
' one. The vendor and palette sections fill the shared udtVendor and udtColor records from the
' fabric before building their tables. The file is saved only when a name is given.
Option Strict On
Option Explicit On

Module modActiveReportSummaries
    ''' <summary>
    ''' Always 0 and read-only, so every divider in this report is placed without indentation.
    ''' </summary>
    Private ReadOnly iIndent As Integer = 0
    ''' <summary>
    ''' Reads udtFabric, udtFabricSettings and udtGuideText, so these must be filled before the
    ''' call; an empty sFileName builds the document without saving it.
    ''' </summary>
    Friend Sub ActiveFabricsRecordsWord(sFileName As String)

        Try

            Using DocumentServer As New DevExpress.XtraRichEdit.RichEditDocumentServer()
            ' The helper routines take no document argument and write into the shared doc, so it
            ' is pointed at this server's document before any of them runs.
            doc = DocumentServer.Document
            ' Sizes passed to the table and header helpers from here on are read as inches, until
            ' the unit is switched back before the images.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            '  Place paragraph and character text styles in the document
            AddParagraphStyles()
            AddCharacterStyles()
            '  Create the document Title Page
            InsertCoverTitle("Fabric Record: ", udtFabric.Name)

            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, 0, "", "Fabric Summary")

            AppendLineFeedText(1)
            '   add a summary of the selected fabrics
            FabricsSummaryTable()

            ' The details table is added when any one of the six measurement flags is set,
            ' whatever the fabric's values are.
            If udtFabricSettings.Width = True Or udtFabricSettings.Weight = True Or udtFabricSettings.TopSelvage = True _
                Or udtFabricSettings.BottomSelvage = True Or udtFabricSettings.HStretch = True _
                Or udtFabricSettings.VStretch = True Then

                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Fabric Details")

                AppendLineFeedText(1)
                '   add the details of the selected fabrics
                FabricsDetailsTable()

            End If

            ' Each text section needs both a non-empty value and its flag; in Visual Basic a value
            ' of Nothing compares equal to "", so it is skipped too.
            If udtFabric.Description <> "" And udtFabricSettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtFabric.Description, False)

            End If

            If udtFabric.Fibers <> "" And udtFabricSettings.Fibers = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Fiber Content:", "", 0)
                AppendIndentedParagraphText(udtFabric.Fibers, False)

            End If
            If udtFabric.Colors <> "" And udtFabricSettings.Colors = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Colors:", "", 0)
                AppendIndentedParagraphText(udtFabric.Colors, False)
            End If
            If udtFabric.Care <> "" And udtFabricSettings.Care = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Care:", "", 0)
                AppendIndentedParagraphText(udtFabric.Care, False)
            End If

            If udtFabric.Source <> "" And udtFabricSettings.Source = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                '   add source detail
                udtVendor.Name = udtFabric.Source
                LoadVendorRecord()
                InsertHeader("SectionTitle", 1, 0, "", "Source Details")
                AppendLineFeedText(1)
                CreateVendorTable()

            End If

            If udtFabric.Quantity <> "" And udtFabricSettings.Quantity = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                '  add purchase details
                InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")
                AppendLineFeedText(1)
                CreatePurchaseTable("Fabrics")

            End If

            ' Unlike the other sections, the palette has no settings flag and appears whenever the
            ' fabric names a colour.
            If udtFabric.ColorName <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                '  add the color palette
                InsertHeader("SectionTitle", 1, 0, "", "Color Palette: " & udtFabric.ColorName)
                AppendLineFeedText(1)
                udtColor.Name = udtFabric.ColorName
                LoadColorRecord()
                Dim iNumSections As Integer
                iNumSections = udtColor.NumColors
                ' A palette with zero colours keeps its heading but gets no table.
                If iNumSections > 0 Then

                    ' Up to five colours fit in one table; more are split across two. For 8
                    ' colours the calls are (5, 4, 0) and then (3, 2, 5).
                    If udtColor.NumColors <= 5 Then
                        CreateColorPaletteTable(udtColor.NumColors, udtColor.NumColors - 1, 0)
                    Else
                        CreateColorPaletteTable(5, 4, 0)
                        CreateColorPaletteTable(udtColor.NumColors - 5, udtColor.NumColors - 6, 5)
                    End If
                End If
            End If
            ' Image sizes from here on are taken in document units rather than inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            ' And binds tighter than Or, so this reads as (Image1 present and enabled) or (Image2
            ' present and enabled); one usable image is enough to add the section.
            If udtFabric.Image1 <> "" And udtFabricSettings.Image1 = True _
                Or udtFabric.Image2 <> "" And udtFabricSettings.Image2 = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Images")
                AppendLineFeedText(1)
                PlaceFabricImages()

            End If

            AppendLineFeedText(1)

            ' The save must stay inside the Using block, since the server is disposed at End
            ' Using.
            If sFileName <> "" Then
                '  save the Word document if user enters file name
                DocumentServer.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End If
            End Using

        Catch excError As Exception
            ' An exception thrown before this point skips the save; the current method's name is
            ' passed to GeneralError with the exception.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, excError)

        End Try
    End Sub


End Module
