' Builds Word (.docx) record sheets for the current embroidery, equipment, fabric, notion,
' pattern, project, publication or vendor record, and maps purchase fields by record type. Each
' report method creates a RichEditDocumentServer and points the shared doc at its document. It
' then sets inches as the unit, adds styles, and appends a cover title, a summary table and a
' series of optional sections in a fixed order, saving as OpenXml at the end. Content comes from
' module-wide udt records and their udt...Settings flags, and udtGuideText.IncludeSectionDividers
' decides whether a divider goes before each optional section. Vendor and colour sections write
' into udtVendor.Name and udtColor.Name before loading, so printing a report changes those shared
' records. Errors in any report go to GeneralError rather than to the caller.
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting.Native.WebClientUIControl
Imports DevExpress.XtraRichEdit.Model

Module modReportSummaries
    ''' <summary>
    ''' Indent passed as the second argument of every InsertSectionDivider call in this module; it
    ''' is ReadOnly and always 0, so all dividers use the same indent.
    ''' </summary>
    Private ReadOnly iIndent As Integer = 0
    '========================================================================================================
    Friend Sub EmbroideryRecordsWord(sFileName As String)
        ' Writes the current udtEmbroidery record as a Word document to sFileName, including only
        ' the sections that udtEmbroiderySettings enables and whose text is not empty. The palette
        ' section loads udtColor from ColorName and draws its swatches, and images come last. Any
        ' exception is reported through GeneralError and the method returns normally, so a caller
        ' cannot tell from the call whether the file was written.
        Dim iColorCount As Integer
        Try
            ' The server lives only inside this Using block, so the save has to happen before End
            ' Using disposes it.
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            ' None of the calls below is given the document as an argument, and doc is set here
            ' before the first of them.
            doc = richEdit1.Document
            ' Inches stay in force for the styles, text and tables until the switch just before
            ' the image section.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            ' The cover title and summary table are always written, whatever the settings; only
            ' the sections after them are optional.
            InsertCoverTitle("Embroidery Record: ", udtEmbroidery.Name)
            AppendLineFeedText(1)

            ' Every section heading in this module uses the "SectionTitle" style with the same 1,
            ' 0 and "" arguments, followed by one line feed.
            InsertHeader("SectionTitle", 1, (0), "", "Embroidery Summary")
            AppendLineFeedText(1)
            EmbroiderySummaryTable()

            ' Each optional section needs both a non-empty field and its setting. VB's And does
            ' not short-circuit, so both sides are always evaluated, and a field that is Nothing
            ' compares equal to "" in VB, so it counts as empty. The divider, when enabled, goes
            ' before the label so it separates this section from whatever was written above.
            If udtEmbroidery.Formats <> "" And udtEmbroiderySettings.Formats = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Formats:", "", 0)
                AppendIndentedParagraphText(udtEmbroidery.Formats, False)
            End If

            If udtEmbroidery.Colors <> "" And udtEmbroiderySettings.Colors = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Colors:", "", 0)
                AppendIndentedParagraphText(udtEmbroidery.Colors, False)
            End If

            If udtEmbroidery.ColorStops <> "" And udtEmbroiderySettings.ColorStops = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Color Stops:", "", 0)
                AppendIndentedParagraphText(udtEmbroidery.ColorStops, False)
            End If

            If udtEmbroidery.Description <> "" And udtEmbroiderySettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtEmbroidery.Description, False)
            End If

            If udtEmbroidery.Notes <> "" And udtEmbroiderySettings.Notes = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtEmbroidery.Notes, False)
            End If

            ' The palette uses the same Colors setting as the Colors text above, so turning that
            ' setting off hides both.
            If udtEmbroidery.ColorName <> "" And udtEmbroiderySettings.Colors = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Color Palette: " & udtEmbroidery.ColorName)
                AppendLineFeedText(1)

                ' ColorName is copied into udtColor.Name before LoadColorRecord runs, so the
                ' shared udtColor is changed by this report and the palette tables are drawn only
                ' after the load.
                udtColor.Name = udtEmbroidery.ColorName
                LoadColorRecord()

                ' NumColors is read after the load; a count of zero or below skips the palette
                ' tables but leaves the heading already inserted.
                iColorCount = udtColor.NumColors
                ' Palettes are drawn at most five colours to a table. Up to five colours make one
                ' table; for 3 colours the call is (3, 2, 0). With more than five, the first table
                ' takes five colours and a second takes the rest from index 5; for 8 colours the
                ' calls are (5, 4, 0) then (3, 2, 5). Only these two tables are built, whatever
                ' the count.
                If iColorCount > 0 Then
                    If udtColor.NumColors <= 5 Then
                        CreateColorPaletteTable(udtColor.NumColors, (udtColor.NumColors - 1), 0)
                    Else
                        CreateColorPaletteTable(5, 4, 0)
                        CreateColorPaletteTable(udtColor.NumColors - 5, udtColor.NumColors - 6, 5)
                    End If
                End If
            End If
            ' Units switch to DocumentUnit.Document before the images, so any size used while the
            ' images are placed is in document units (1/300 inch) rather than inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            ' And binds tighter than Or, so this reads (Image1 set and enabled) Or (Image2 set and
            ' enabled); one usable image is enough to add the heading and call
            ' PlaceEmbroideryImages.
            If udtEmbroidery.Image1 <> "" And udtEmbroiderySettings.Image1 = True Or _
               udtEmbroidery.Image2 <> "" And udtEmbroiderySettings.Image2 = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Images")
                AppendLineFeedText(1)
                PlaceEmbroideryImages()
            End If
            ' A final blank line ends the document, whether or not images were added.
            AppendLineFeedText(1)

            ' An empty file name skips the save. The save is the last step, so an exception raised
            ' earlier means no file is written.
            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            ' GetCurrentMethod.Name yields this method's own name, e.g. "EmbroideryRecordsWord",
            ' for the error report. By the time the Catch runs, the Using block has already
            ' disposed the server.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub EquipmentRecordsWord(sFileName As String)
        ' Same layout as the embroidery report, here for udtEquipment, with no palette but with
        ' Source and Purchase sections built from other records. Sections appear in the order of
        ' the If blocks below.
        Try
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            doc = richEdit1.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertCoverTitle("Equipment Record: ", udtEquipment.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, (0), "", "Equipment Summary")
            AppendLineFeedText(1)
            EquipmentSummaryTable()

            If udtEquipment.Description <> "" And udtEquipmentSettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtEquipment.Description, False)
            End If

            If udtEquipment.Dimensions <> "" And udtEquipmentSettings.Dimensions = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Dimensions:", "", 0)
                AppendIndentedParagraphText(udtEquipment.Dimensions, False)
            End If

            If udtEquipment.Accessories <> "" And udtEquipmentSettings.Accessories = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Accessories:", "", 0)
                AppendIndentedParagraphText(udtEquipment.Accessories, False)
            End If

            If udtEquipment.Notes <> "" And udtEquipmentSettings.Notes = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtEquipment.Notes, False)
            End If

            If udtEquipment.Source <> "" And udtEquipmentSettings.Source = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                ' udtVendor.Name is overwritten with this record's Source before LoadVendorRecord,
                ' and the Source Details table is created only after that load.
                udtVendor.Name = udtEquipment.Source
                LoadVendorRecord()
                InsertHeader("SectionTitle", 1, (0), "", "Source Details")
                AppendLineFeedText(1)
                CreateVendorTable()
            End If

            ' The purchase section depends on Quantity alone, so a record with a price or date but
            ' an empty Quantity gets no Purchase Details. "Equipment" is one of the three Case
            ' labels in PurchaseDetails at the end of this module; a different spelling would
            ' match none of them.
            If udtEquipment.Quantity <> "" And udtEquipmentSettings.Quantity = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Purchase Details")
                AppendLineFeedText(1)
                CreatePurchaseTable("Equipment")
            End If
            ' Back to document units for the image section, as in the other reports.
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            If udtEquipment.Image1 <> "" And udtEquipmentSettings.Image1 = True Or _
               udtEquipment.Image2 <> "" And udtEquipmentSettings.Image2 = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Images")
                AppendLineFeedText(1)
                PlaceEquipmentImages()
            End If
            AppendLineFeedText(1)

            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub FabricsRecordsWord(sFileName As String)
        ' Fabric report: after the summary come a Fabric Details table, then the text, source and
        ' purchase sections, then the palette and images.
        Dim iColorCount As Integer
        Try
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            doc = richEdit1.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertCoverTitle("Fabric Record: ", udtFabric.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, (0), "", "Fabric Summary")
            AppendLineFeedText(1)
            FabricsSummaryTable()

            ' The details table is added when any one of the six measurement settings is on. The
            ' field values are not checked here, so with Width enabled and empty the table is
            ' still created.
            If udtFabricSettings.Width = True Or _
               udtFabricSettings.Weight = True Or _
               udtFabricSettings.TopSelvage = True Or _
               udtFabricSettings.BottomSelvage = True Or _
               udtFabricSettings.HStretch = True Or _
               udtFabricSettings.VStretch = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Fabric Details")
                AppendLineFeedText(1)
                FabricsDetailsTable()
            End If

            If udtFabric.Description <> "" And udtFabricSettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtFabric.Description, False)
            End If

            If udtFabric.Fibers <> "" And udtFabricSettings.Fibers = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Fiber Content:", "", 0)
                AppendIndentedParagraphText(udtFabric.Fibers, False)
            End If

            If udtFabric.Colors <> "" And udtFabricSettings.Colors = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Colors:", "", 0)
                AppendIndentedParagraphText(udtFabric.Colors, False)
            End If

            If udtFabric.Care <> "" And udtFabricSettings.Care = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Care:", "", 0)
                AppendIndentedParagraphText(udtFabric.Care, False)
            End If

            If udtFabric.Source <> "" And udtFabricSettings.Source = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                udtVendor.Name = udtFabric.Source
                LoadVendorRecord()
                InsertHeader("SectionTitle", 1, (0), "", "Source Details")
                AppendLineFeedText(1)
                CreateVendorTable()
            End If

            If udtFabric.Quantity <> "" And udtFabricSettings.Quantity = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Purchase Details")
                AppendLineFeedText(1)
                ' "Fabrics" matches the fabric Case label in PurchaseDetails.
                CreatePurchaseTable("Fabrics")
            End If

            ' Unlike the embroidery and notion reports, this palette depends only on ColorName
            ' being non-empty; no udtFabricSettings flag is consulted.
            If udtFabric.ColorName <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Color Palette: " & udtFabric.ColorName)
                AppendLineFeedText(1)

                udtColor.Name = udtFabric.ColorName
                LoadColorRecord()

                ' For 6 colours the two calls are (5, 4, 0) and (1, 0, 5); for exactly 5, only (5,
                ' 4, 0) is made.
                iColorCount = udtColor.NumColors
                If iColorCount > 0 Then
                    If udtColor.NumColors <= 5 Then
                        CreateColorPaletteTable(udtColor.NumColors, (udtColor.NumColors - 1), 0)
                    Else
                        CreateColorPaletteTable(5, 4, 0)
                        CreateColorPaletteTable(udtColor.NumColors - 5, udtColor.NumColors - 6, 5)
                    End If
                End If
            End If
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            If udtFabric.Image1 <> "" And udtFabricSettings.Image1 = True Or _
               udtFabric.Image2 <> "" And udtFabricSettings.Image2 = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Images")
                AppendLineFeedText(1)
                PlaceFabricImages()
            End If
            AppendLineFeedText(1)

            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub NotionsRecordsWord(sFileName As String)
        ' Notion report, built like the fabric report but with Size and Length among the detail
        ' settings. Unlike the fabric palette, its palette also needs udtNotionSettings.Colors.
        Dim iColorCount As Integer
        Try
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            doc = richEdit1.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertCoverTitle("Notion Record: ", udtNotion.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, (0), "", "Notion Summary")
            AppendLineFeedText(1)
            NotionsSummaryTable()

            ' Any one of the four settings adds the Notion Details table, regardless of what the
            ' fields contain.
            If udtNotionSettings.Width = True Or _
               udtNotionSettings.Weight = True Or _
               udtNotionSettings.Size = True Or _
               udtNotionSettings.Length = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Notion Details")
                AppendLineFeedText(1)
                NotionsDetailsTable()
            End If

            If udtNotion.Description <> "" And udtNotionSettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtNotion.Description, False)
            End If

            If udtNotion.Fibers <> "" And udtNotionSettings.Fibers = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Fiber Content:", "", 0)
                AppendIndentedParagraphText(udtNotion.Fibers, False)
            End If

            If udtNotion.Colors <> "" And udtNotionSettings.Colors = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Colors:", "", 0)
                AppendIndentedParagraphText(udtNotion.Colors, False)
            End If

            If udtNotion.Care <> "" And udtNotionSettings.Care = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Care:", "", 0)
                AppendIndentedParagraphText(udtNotion.Care, False)
            End If

            If udtNotion.Source <> "" And udtNotionSettings.Source = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                udtVendor.Name = udtNotion.Source
                LoadVendorRecord()
                InsertHeader("SectionTitle", 1, (0), "", "Source Details")
                AppendLineFeedText(1)
                CreateVendorTable()
            End If

            If udtNotion.Quantity <> "" And udtNotionSettings.Quantity = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Purchase Details")
                AppendLineFeedText(1)
                ' "Notions" matches the notion Case label in PurchaseDetails.
                CreatePurchaseTable("Notions")
            End If

            If udtNotion.ColorName <> "" And udtNotionSettings.Colors = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Color Palette: " & udtNotion.ColorName)
                AppendLineFeedText(1)

                udtColor.Name = udtNotion.ColorName
                LoadColorRecord()

                iColorCount = udtColor.NumColors
                ' A count of 1 gives the single call (1, 0, 0); a count of 10 gives (5, 4, 0) then
                ' (5, 4, 5).
                If iColorCount > 0 Then
                    If udtColor.NumColors <= 5 Then
                        CreateColorPaletteTable(udtColor.NumColors, (udtColor.NumColors - 1), 0)
                    Else
                        CreateColorPaletteTable(5, 4, 0)
                        CreateColorPaletteTable(udtColor.NumColors - 5, udtColor.NumColors - 6, 5)
                    End If
                End If
            End If
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            If udtNotion.Image1 <> "" And udtNotionSettings.Image1 = True Or _
               udtNotion.Image2 <> "" And udtNotionSettings.Image2 = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Images")
                AppendLineFeedText(1)
                PlaceNotionsImages()
            End If
            AppendLineFeedText(1)

            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub PatternsRecordsWord(sFileName As String)
        ' Pattern report: source, fabric and notion lists with their details tables, then
        ' description, notes and up to four images. No palette and no purchase section are written
        ' for patterns.
        Try
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            doc = richEdit1.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertCoverTitle("Pattern Record: ", udtPattern.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, (0), "", "Pattern Summary")
            AppendLineFeedText(1)
            PatternsSummaryTable()

            ' Here the Source Details section comes directly after the summary, earlier than in
            ' the equipment, fabric and notion reports.
            If udtPattern.Source <> "" And udtPatternSettings.Source = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                udtVendor.Name = udtPattern.Source
                LoadVendorRecord()
                InsertHeader("SectionTitle", 1, (0), "", "Source Details")
                AppendLineFeedText(1)
                CreateVendorTable()
            End If

            If udtPattern.Fabrics <> "" And udtPatternSettings.Fabrics = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Fabrics:", "", 0)
                AppendIndentedParagraphText(udtPattern.Fabrics, False)
            End If

            ' Fabric Details
            If udtPatternSettings.Width1 = True Or _
               udtPatternSettings.Qty1 = True Or _
               udtPatternSettings.Width2 = True Or _
               udtPatternSettings.Qty2 = True Then
                ' This block is entered when any of Width1, Qty1, Width2 or Qty2 is enabled,
                ' without checking the values; the divider, if enabled, is still placed first.
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Fabric Details")
                AppendLineFeedText(1)
                PatternsFabricDetailsTable()
            End If


            If udtPattern.Notions <> "" And udtPatternSettings.Notions = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Notions:", "", 0)
                AppendIndentedParagraphText(udtPattern.Notions, False)
            End If

            ' Notion Details
            If udtPatternSettings.Zippers = True Or _
               udtPatternSettings.Buttons = True Or _
               udtPatternSettings.Hooks = True Or _
               udtPatternSettings.Snaps = True Then
                ' Enabling any one of Zippers, Buttons, Hooks or Snaps is enough for the Notions
                ' Details table.
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Notions Details")
                AppendLineFeedText(1)
                PatternsNotionsDetailsTable()
            End If

            If udtPattern.Description <> "" And udtPatternSettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtPattern.Description, False)
            End If

            If udtPattern.Notes <> "" And udtPatternSettings.Notes = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtPattern.Notes, False)
            End If
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            ' The image section here depends only on the four image fields; udtPatternSettings is
            ' not consulted, so any non-empty Image1 to Image4 adds it.
            If udtPattern.Image1 <> "" Or _
               udtPattern.Image2 <> "" Or udtPattern.Image3 <> "" Or udtPattern.Image4 <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Images")
                AppendLineFeedText(1)
                PlacePatternsImages()
            End If
            AppendLineFeedText(1)

            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub ProjectsRecordsWord(sFileName As String)
        ' Project report: summary, then Inspiration, Description and Embellishment text, then
        ' images when any of the four image fields is set. There is no source, purchase or palette
        ' section.
        Try
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            doc = richEdit1.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertCoverTitle("Project Record: ", udtProject.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, (0), "", "Project Summary")
            AppendLineFeedText(1)
            ProjectsSummaryTable()

            If udtProject.Inspiration <> "" And udtProjectSettings.Inspiration = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Inspiration:", "", 0)
                AppendIndentedParagraphText(udtProject.Inspiration, False)
            End If

            If udtProject.Description <> "" And udtProjectSettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtProject.Description, False)
            End If

            If udtProject.Embellishment <> "" And udtProjectSettings.Embellishment = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Embellishment:", "", 0)
                AppendIndentedParagraphText(udtProject.Embellishment, False)
            End If
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            ' As in the pattern and publication reports, the images depend only on the four fields
            ' being non-empty, with no setting flag.
            If udtProject.Image1 <> "" Or _
               udtProject.Image2 <> "" Or udtProject.Image3 <> "" Or udtProject.Image4 <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Images")
                AppendLineFeedText(1)
                PlaceProjectsImages()
            End If
            AppendLineFeedText(1)

            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub PublicationsRecordsWord(sFileName As String)
        ' Publication report for udtBook: summary, optional vendor Source Details, description and
        ' images.
        Try
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            doc = richEdit1.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertCoverTitle("Publication Record: ", udtBook.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, (0), "", "Publication Summary")
            AppendLineFeedText(1)
            PublicationsSummaryTable()

            If udtBook.Source <> "" And udtBookSettings.Source = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                ' udtBook.Source replaces udtVendor.Name before LoadVendorRecord, so
                ' udtVendor.Name is changed by printing this report.
                udtVendor.Name = udtBook.Source
                LoadVendorRecord()
                InsertHeader("SectionTitle", 1, (0), "", "Source Details")
                AppendLineFeedText(1)
                CreateVendorTable()
            End If

            If udtBook.Description <> "" And udtBookSettings.Description = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtBook.Description, False)
            End If
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            If udtBook.Image1 <> "" Or _
               udtBook.Image2 <> "" Or udtBook.Image3 <> "" Or udtBook.Image4 <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(2, iIndent)
                End If
                InsertHeader("SectionTitle", 1, (0), "", "Images")
                AppendLineFeedText(1)
                PlacePublicationsImages()
            End If
            AppendLineFeedText(1)

            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub SourcesRecordsWord(sFileName As String)
        ' Vendor report: no cover title and no optional sections, only a section heading and the
        ' summary table. doc.Unit stays in inches to the end, since there is no image section to
        ' switch it.
        Try
            Using richEdit1 As New DevExpress.XtraRichEdit.RichEditDocumentServer()

            doc = richEdit1.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertHeader("SectionTitle", 1, (0), "", "Vendor Summary")
            AppendLineFeedText(1)
            SourcesSummaryTable()

            AppendLineFeedText(1)

            If sFileName <> "" Then
                ' Save the document
                richEdit1.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            End Using
        Catch ex As Exception
            ' As in every report here, a failure ends up in GeneralError, and if it happens before
            ' SaveDocument no file is written.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    '========================================================================================================
    Friend Sub PurchaseDetails(sReportType As String, ByRef sQty As String, ByRef sUnits As String, ByRef sQtyLeft As String, ByRef sPrice As String, ByRef sDate As String)
        ' Fills the five ByRef outputs with the purchase fields of the record type named by
        ' sReportType. Only the exact strings "Fabrics", "Notions" and "Equipment" match a Case.
        ' Any other value matches none, so each output keeps whatever the caller passed in. All
        ' outputs are strings copied from the current udt records, with no parsing.
        Select Case sReportType
            Case "Fabrics"
                sQty = udtFabric.Quantity
                sUnits = udtFabric.Units
                sQtyLeft = udtFabric.QuantityLeft
                sPrice = udtFabric.Price
                sDate = udtFabric.DatePurchased
            Case "Notions"
                sQty = udtNotion.Quantity
                sUnits = udtNotion.Units
                sQtyLeft = udtNotion.QuantityLeft
                sPrice = udtNotion.Price
                sDate = udtNotion.DatePurchased
            Case "Equipment"
                sQty = udtEquipment.Quantity
                ' Equipment records carry no units, so sUnits is set to "" rather than left at the
                ' caller's value.
                sUnits = ""
                ' The equipment record names its remaining quantity QtyLeft, where fabrics and
                ' notions use QuantityLeft.
                sQtyLeft = udtEquipment.QtyLeft
                sPrice = udtEquipment.Price
                sDate = udtEquipment.DatePurchased
        End Select
    End Sub

End Module
