#Region "Imports"
Imports System.IO
Imports System.Data.SqlServerCe
#End Region
''' <summary>
''' Writes the HTML summary pages that LoadSummaries shows on a screen's Summary tab: one page for
''' the open record (Print*RecordHTML, PrintVendorHTML), or one for every record that passes the
''' screen's filters (PrintActive*HTML). A page lists each field that holds a value, the colour
''' palette and the photos, laid out like the blank sheets of modBlankHTML and styled by the same
''' style.css. Pages are written to the file the caller names, &lt;program&gt;\&lt;Kind&gt;\&lt;Name&gt;.html.
''' </summary>
Module modActiveHTML
    ''' <summary>
    ''' The page being built. StartPage clears it, so one page never carries text of another.
    ''' </summary>
    Private sBodyText As String = ""
    ''' <summary>
    ''' Relative to the page, which sits in a folder beside Contents (as the blank sheets do).
    ''' </summary>
    Private ReadOnly sCSS As String = "../Contents/HTML/css/style.css"

#Region "open record"
    ''' <summary>
    ''' Builds the page from udtFabric exactly as it stands, so the caller must have loaded the open
    ''' record first; StartPage, the record, then WritePage is the order every page follows.
    ''' </summary>
    Friend Sub PrintFabricRecordHTML(ByVal sFile As String)
        StartPage("Fabric Record")
        AddFabricRecord()
        WritePage(sFile)
    End Sub

    ''' <summary>
    ''' Same three steps as the fabric page, reading udtNotion.
    ''' </summary>
    Friend Sub PrintNotionRecordHTML(ByVal sFile As String)
        StartPage("Notion Record")
        AddNotionRecord()
        WritePage(sFile)
    End Sub

    ''' <summary>
    ''' Same three steps, reading udtEmbroidery.
    ''' </summary>
    Friend Sub PrintEmbroideryRecordHTML(ByVal sFile As String)
        StartPage("Embroidery Record")
        AddEmbroideryRecord()
        WritePage(sFile)
    End Sub

    ''' <summary>
    ''' Same three steps, reading udtEquipment.
    ''' </summary>
    Friend Sub PrintEquipmentRecordHTML(ByVal sFile As String)
        StartPage("Equipment Record")
        AddEquipmentRecord()
        WritePage(sFile)
    End Sub

    ''' <summary>
    ''' Same three steps, reading udtPattern.
    ''' </summary>
    Friend Sub PrintPatternRecordHTML(ByVal sFile As String)
        StartPage("Pattern Record")
        AddPatternRecord()
        WritePage(sFile)
    End Sub

    ''' <summary>
    ''' Same three steps, reading udtBook; the title says Publication although the record is
    ''' udtBook.
    ''' </summary>
    Friend Sub PrintBookRecordHTML(ByVal sFile As String)
        StartPage("Publication Record")
        AddBookRecord()
        WritePage(sFile)
    End Sub

    ''' <summary>
    ''' Same three steps, reading udtProject.
    ''' </summary>
    Friend Sub PrintProjectRecordHTML(ByVal sFile As String)
        StartPage("Project Record")
        AddProjectRecord()
        WritePage(sFile)
    End Sub

    ''' <summary>
    ''' Same three steps, reading udtVendor; a source page carries no vendor section of its own, so
    ''' udtVendor is read but never swapped here.
    ''' </summary>
    Friend Sub PrintVendorHTML(ByVal sFile As String)
        StartPage("Source Record")
        AddVendorRecord()
        WritePage(sFile)
    End Sub
#End Region

#Region "active records"
    ' Each routine loads every record that passes the screen's filters into the shared record
    ' (ClearRecords, then the record loader) and appends it. The open record is put back at the end,
    ' so the screen keeps the record it shows.
    Friend Sub PrintActiveFabricRecordsHTML(ByVal sFile As String)
        ' The screen's open fabric is kept here so the Finally can put it back even when a load or
        ' the write throws part way.
        Dim udtOpen As NewMaterial = udtFabric
        Try
            StartPage("Fabric Records")
            ' The filters are udtShow's current choices for this screen, given to GetFilteredTable
            ' as column and value pairs; the records come in the order of the table it returns.
            For Each sName As String In GetNames(GetFilteredTable("Fabrics", "Construction", udtShow.ShowConstruction, "ColorFamily", udtShow.ShowColorFamily))
                ' The record is cleared before each load, and only then is the name the loader
                ' looks up set.
                ClearRecords("Fabrics")
                udtFabric.Name = sName
                LoadFabricRecord()
                AddFabricRecord()
            Next
            ' Runs even when no record passes the filters, giving a page that holds only the head
            ' and the end.
            WritePage(sFile)
        Finally
            ' Puts back the record the screen had open, whether the loop ended or threw.
            udtFabric = udtOpen
        End Try
    End Sub

    Friend Sub PrintActiveNotionRecordHTML(ByVal sFile As String)
        Dim udtOpen As NewNotion = udtNotion
        Try
            StartPage("Notion Records")
            ' The Notions screen also filters on Type (as the gallery does).
            For Each sName As String In GetNames(GetFilteredTable("Notions", "Construction", udtShow.ShowConstruction, "Type", udtShow.ShowType,
                                                       "ColorFamily", udtShow.ShowColorFamily))
                ' Same per-record cycle as fabrics, with Notions as both the clear key and the
                ' table.
                ClearRecords("Notions")
                udtNotion.Name = sName
                LoadNotionsRecord()
                AddNotionRecord()
            Next
            WritePage(sFile)
        Finally
            udtNotion = udtOpen
        End Try
    End Sub

    Friend Sub PrintActiveEmbroideryRecordHTML(ByVal sFile As String)
        Dim udtOpen As NewEmbroidery = udtEmbroidery
        Try
            StartPage("Embroidery Records")
            ' Embroidery filters on Category, Company and ColorFamily, in that pairing.
            For Each sName As String In GetNames(GetFilteredTable("Embroidery", "Category", udtShow.ShowCategory, "Company", udtShow.ShowCompany,
                                                       "ColorFamily", udtShow.ShowColorFamily))
                ClearRecords("Embroidery")
                udtEmbroidery.Name = sName
                LoadEmbroideryRecord()
                AddEmbroideryRecord()
            Next
            WritePage(sFile)
        Finally
            udtEmbroidery = udtOpen
        End Try
    End Sub

    Friend Sub PrintActiveEquipmentRecordHTML(ByVal sFile As String)
        Dim udtOpen As NewEquipInfo = udtEquipment
        Try
            StartPage("Equipment Records")
            ' Equipment filters on Type alone.
            For Each sName As String In GetNames(GetFilteredTable("Equipment", "Type", udtShow.ShowType))
                ClearRecords("Equipment")
                udtEquipment.Name = sName
                LoadEquipmentRecord()
                AddEquipmentRecord()
            Next
            WritePage(sFile)
        Finally
            udtEquipment = udtOpen
        End Try
    End Sub

    Friend Sub PrintActivePatternRecordHTML(ByVal sFile As String)
        Dim udtOpen As NewPatternInfo = udtPattern
        Try
            StartPage("Pattern Records")
            ' Patterns filter on Company, Category and BodyType.
            For Each sName As String In GetNames(GetFilteredTable("Patterns", "Company", udtShow.ShowCompany, "Category", udtShow.ShowCategory,
                                                       "BodyType", udtShow.ShowBodyType))
                ClearRecords("Patterns")
                udtPattern.Name = sName
                LoadPatternRecord()
                AddPatternRecord()
            Next
            WritePage(sFile)
        Finally
            udtPattern = udtOpen
        End Try
    End Sub

    Friend Sub PrintActiveBookRecordHTML(ByVal sFile As String)
        Dim udtOpen As NewBook = udtBook
        Try
            StartPage("Publication Records")
            ' The table is Books, while ClearRecords and the images folder use the kind name
            ' Publications.
            For Each sName As String In GetNames(GetFilteredTable("Books", "Category", udtShow.ShowCategory, "Authors", udtShow.ShowAuthor,
                                                       "Publisher", udtShow.ShowPublisher, "Subject", udtShow.ShowSubject,
                                                       "Format", udtShow.ShowFormats))
                ClearRecords("Publications")
                udtBook.Name = sName
                LoadBookRecord()
                AddBookRecord()
            Next
            WritePage(sFile)
        Finally
            udtBook = udtOpen
        End Try
    End Sub

    Friend Sub PrintActiveProjectRecordHTML(ByVal sFile As String)
        Dim udtOpen As NewProjectInfo = udtProject
        Try
            StartPage("Project Records")
            ' Projects filter on Type alone.
            For Each sName As String In GetNames(GetFilteredTable("Projects", "Type", udtShow.ShowType))
                ClearRecords("Projects")
                udtProject.Name = sName
                LoadProjectRecord()
                AddProjectRecord()
            Next
            WritePage(sFile)
        Finally
            udtProject = udtOpen
        End Try
    End Sub

    Friend Sub PrintActiveVendorsHTML(ByVal sFile As String)
        Dim udtOpen As NewVendor = udtVendor
        Try
            StartPage("Source Records")
            ' Sources have no view: only active sources are listed (as ActiveSourcesWord does).
            For Each sName As String In GetNames(GetDataTable("SELECT * FROM Sources WHERE Active = 1 ORDER BY Name"))
                ClearRecords("Sources")
                udtVendor.Name = sName
                LoadVendorRecord()
                AddVendorRecord()
            Next
            WritePage(sFile)
        Finally
            udtVendor = udtOpen
        End Try
    End Sub

    ''' <summary>The Name of each row of recSet, in its order.</summary>
    Private Function GetNames(ByVal recSet As DataTable) As List(Of String)
        ' An empty table gives an empty list, so the caller's loop writes no records.
        Dim lstNames As New List(Of String)
        For Each drwCurrent As DataRow In recSet.Rows
            ' CStr of a DBNull Name throws InvalidCastException; the caller's Finally still
            ' restores the open record.
            lstNames.Add(CStr(drwCurrent("Name")))
        Next
        Return lstNames
    End Function
#End Region

#Region "records"
    ''' <summary>
    ''' Section order is details, characteristics, vendor, purchase, palette, images; AddSection
    ''' drops any section whose values are all empty, dividers and title included.
    ''' </summary>
    Private Sub AddFabricRecord()
        With udtFabric
            StartRecord("Fabric Record: " & .Name)
            ' No divider here, because StartRecord has already drawn the blue one under the record
            ' title.
            AddSection("", "Fabric Details", "Construction:", .Construction, "Direction:", .Direction,
                       "Color Family:", .ColorFamily, "Layout Type:", .SpreadType, "Storage:", .Storage,
                       "Description:", .Description, "Fiber Content:", .Fibers, "Care:", .Care, "Colors:", .Colors,
                       "Active:", GetYesNo(.Active))
            ' With only Width set, say "60", this section writes the gold divider, the title and a
            ' single Width row.
            AddSection(gsGoldDividerSM, "Fabric Characteristics", "Width:", .Width, "Weight:", .Weight,
                       "Length:", .Length, "Size:", .Size, "Top Selvage:", .TopSelvage, "Bottom Selvage:", .BottomSelvage,
                       "Horizontal Stretch:", .HStretch, "Vertical Stretch:", .VStretch)
            ' Sits between the two fabric sections and swaps udtVendor for the source only while
            ' it writes.
            AddVendorSection(.Source)
            AddSection(gsBlueDividerSM, "Purchase Details", "Quantity:", .Quantity, "Quantity Left:", .QuantityLeft,
                       "Units:", .Units, "Price:", .Price, "Date Purchased:", .DatePurchased)
            AddPaletteSection(.ColorName)
            ' Only photos present in Fabrics\Images are shown; a name with no file is skipped
            ' silently.
            AddImageSection("Fabrics", .Image1, .Image2)
        End With
        EndRecord()
    End Sub

    ''' <summary>
    ''' Same layout as a fabric, without Direction, Layout Type, selvages or stretch.
    ''' </summary>
    Private Sub AddNotionRecord()
        With udtNotion
            StartRecord("Notion Record: " & .Name)
            AddSection("", "Notion Details", "Construction:", .Construction, "Type:", .Type,
                       "Color Family:", .ColorFamily, "Storage:", .Storage, "Description:", .Description,
                       "Fiber Content:", .Fibers, "Colors:", .Colors, "Care:", .Care, "Active:", GetYesNo(.Active))
            AddSection(gsGoldDividerSM, "Notion Characteristics", "Width:", .Width, "Weight:", .Weight,
                       "Size:", .Size, "Length:", .Length)
            AddVendorSection(.Source)
            AddSection(gsBlueDividerSM, "Purchase Details", "Quantity:", .Quantity, "Quantity Left:", .QuantityLeft,
                       "Units:", .Units, "Price:", .Price, "Date Purchased:", .DatePurchased)
            AddPaletteSection(.ColorName)
            AddImageSection("Notions", .Image1, .Image2)
        End With
        EndRecord()
    End Sub

    Private Sub AddEmbroideryRecord()
        With udtEmbroidery
            StartRecord("Embroidery Record: " & .Name)
            AddSection("", "Embroidery Details", "Category:", .Category, "Color Family:", .ColorFamily,
                       "Company:", .Company, "Artist:", .Artist, "Source:", .Source, "Dimensions:", .Dimensions,
                       "Stitch Count:", .StitchCount, "Formats:", .Formats, "Colors:", .Colors,
                       "Color Stops:", .ColorStops, "Price:", .Price, "Active:", GetYesNo(.Active))
            ' Description and Notes each get their own titleless gray section, so each divider
            ' appears only when that text is non-empty.
            AddSection(gsGrayDivider, "", "Description:", .Description)
            AddSection(gsGrayDivider, "", "Notes:", .Notes)
            ' Source is listed both as a detail row above and as a vendor section here.
            AddVendorSection(.Source)
            AddPaletteSection(.ColorName)
            AddImageSection("Embroidery", .Image1, .Image2)
        End With
        EndRecord()
    End Sub

    ''' <summary>
    ''' Equipment has no palette, and its quantity left is the QtyLeft field.
    ''' </summary>
    Private Sub AddEquipmentRecord()
        With udtEquipment
            StartRecord("Equipment Record: " & .Name)
            AddSection("", "Equipment Details", "Storage:", .Storage, "Type:", .Type, "Manufacturer:", .Mfg,
                       "Model:", .Model, "Serial Number:", .Serial, "Warranty:", .Warranty,
                       "Description:", .Description, "Dimensions:", .Dimensions, "Accessories:", .Accessories,
                       "Notes:", .Notes, "Active:", GetYesNo(.Active))
            AddVendorSection(.Source)
            AddSection(gsBlueDividerSM, "Purchase Details", "Quantity:", .Quantity, "Quantity Left:", .QtyLeft,
                       "Price:", .Price, "Date Purchased:", .DatePurchased)
            AddImageSection("Equipment", .Image1, .Image2)
        End With
        EndRecord()
    End Sub

    Private Sub AddPatternRecord()
        With udtPattern
            StartRecord("Pattern Record: " & .Name)
            AddSection("", "Pattern Details", "Number:", .Num, "Company:", .Company, "Category:", .Category,
                       "Body Type:", .BodyType, "Storage:", .Storage, "Size Range:", .SizeRange, "Source:", .Source,
                       "Price:", .Price, "Fabrics:", .Fabrics, "Notions:", .Notions, "Active:", GetYesNo(.Active))
            ' Labels repeat for the two fabrics; each pair is tested alone, so Width1 "45" with
            ' Qty1 "" shows only one Width row.
            AddSection(gsGoldDividerSM, "Fabric Details", "Width:", .Width1, "Quantity:", .Qty1,
                       "Width:", .Width2, "Quantity:", .Qty2)
            AddSection(gsGreenDividerSM, "Notions Details", "Zippers:", .Zippers, "Buttons:", .Buttons,
                       "Hooks:", .Hooks, "Snaps:", .Snaps)
            AddSection(gsGrayDivider, "", "Description:", .Description)
            AddSection(gsGrayDivider, "", "Notes:", .Notes)
            AddVendorSection(.Source)
            ' Patterns, publications and projects pass four images; fabrics, notions, embroidery
            ' and equipment pass two.
            AddImageSection("Patterns", .Image1, .Image2, .Image3, .Image4)
        End With
        EndRecord()
    End Sub

    Private Sub AddBookRecord()
        With udtBook
            StartRecord("Publication Record: " & .Name)
            ' The heading above uses Name, while Name2 is listed as the Title row.
            AddSection("", "Publication Details", "Title:", .Name2, "Category:", .Category, "Authors:", .Authors,
                       "Publisher:", .Publisher, "Subject:", .Subject, "Format:", .Format, "Date/Issue:", .PubDate,
                       "Cost:", .Cost, "ISBN:", .ISBN, "Loaned To:", .Loaned, "Storage:", .Storage,
                       "Source:", .Source, "Active:", GetYesNo(.Active))
            AddSection(gsGrayDivider, "", "Description:", .Description)
            AddSection(gsGrayDivider, "", "Notes:", .Notes)
            AddVendorSection(.Source)
            AddImageSection("Publications", .Image1, .Image2, .Image3, .Image4)
        End With
        EndRecord()
    End Sub

    Private Sub AddProjectRecord()
        With udtProject
            StartRecord("Project Record: " & .Name)
            AddSection("", "Project Details", "Type:", .Type, "Start:", .Start, "Finish:", .Finish,
                       "Pattern:", .Pattern, "Size:", .ProjectSize, "Fabric:", .Fabric1, "Fabric:", .Fabric2,
                       "Color:", .Color, "Cost:", .Cost, "Active:", GetYesNo(.Active))
            ' The four long texts share one titleless gray section, so its divider appears if any
            ' one of them is non-empty.
            AddSection(gsGrayDivider, "", "Inspiration:", .Inspiration, "Description:", .Description,
                       "Embellishment:", .Embellishment, "Notes:", .Notes)
            AddImageSection("Projects", .Image1, .Image2, .Image3, .Image4)
        End With
        EndRecord()
    End Sub

    Private Sub AddVendorRecord()
        With udtVendor
            StartRecord("Source Record: " & .Name)
            ' Both address lines carry the label Address; an empty second line is simply left out.
            AddSection("", "Source Details", "Name:", .Name, "Date Created:", .DateEntered, "Contact:", .ContactName,
                       "Address:", .Address1, "Address:", .Address2, "City:", .City, "State/Province:", .State,
                       "Zip/Postal Code:", .Zip, "Country:", .Country, "Telephone:", .Telephone, "Fax:", .Fax,
                       "eMail:", .Email, "Website:", .URL, "Active:", GetYesNo(.VendorActive))
            AddSection(gsGrayDivider, "", "Notes:", .Notes)
        End With
        EndRecord()
    End Sub
#End Region

#Region "page parts"
    ''' <summary>
    ''' Emptying sBodyText first makes the head the first text of every page.
    ''' </summary>
    Private Sub StartPage(ByVal sTitle As String)
        sBodyText = ""
        InsertHTMLHeadHTML(sTitle, sCSS, sBodyText)
    End Sub

    ''' <summary>
    ''' EndHTMLDoc closes the document in sBodyText before it is written.
    ''' </summary>
    Private Sub WritePage(ByVal sFile As String)
        EndHTMLDoc(sBodyText)
        ' Append is False, so an existing file is overwritten; the writer uses UTF-8 with no byte
        ' order mark, and Using closes it even if the write throws.
        Using outfile As New StreamWriter(sFile, False)
            outfile.WriteLine(sBodyText)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the record's table with its title and the blue divider; EndRecord closes it.
    ''' </summary>
    Private Sub StartRecord(ByVal sTitle As String)
        ' The title is escaped; the "3" matches the colspan="3" rows that headings, palettes and
        ' images span.
        InsertTableHeadingHTML(HtmlText(sTitle), gsBlueDividerSM, "3", sBodyText)
    End Sub

    ''' <summary>
    ''' Closes the table StartRecord opened; the spacer keeps records apart when a page holds many.
    ''' </summary>
    Private Sub EndRecord()
        sBodyText &= "</table>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
    End Sub

    ''' <summary>
    ''' Appends a "label: value" row for each pair in sFields whose value is not empty. When at least
    ''' one row is written, the divider and the section title (either may be "") go above them.
    ''' </summary>
    Private Sub AddSection(ByVal sDivider As String, ByVal sTitle As String, ByVal ParamArray sFields() As String)
        ' Rows are gathered apart from sBodyText so the heading can be written only once it is
        ' known that at least one row exists.
        Dim sRows As String = ""

        ' Steps over label and value pairs; with five items the bound is 3, so pairs (0,1) and
        ' (2,3) are read and item 4 is ignored; no items means no rows.
        For iIndex As Integer = 0 To sFields.Length - 2 Step 2
            ' VB compares Nothing as equal to "", so a value of Nothing is skipped as well.
            If sFields(iIndex + 1) <> "" Then
                sRows &= "<tr>" & vbCrLf
                sRows &= "<td>" & vbCrLf
                ' Labels go in unescaped, as they are literals here; only the value passes through
                ' HtmlText.
                sRows &= "<div class=""textLabel300"">" & sFields(iIndex) & "</div>" & vbCrLf
                sRows &= "</td>" & vbCrLf
                sRows &= "<td>" & vbCrLf
                sRows &= "<div class=""textData400"">" & HtmlText(sFields(iIndex + 1)) & "</div>" & vbCrLf
                sRows &= "</td>" & vbCrLf
                sRows &= "</tr>" & vbCrLf
            End If
        Next
        ' An all-empty section adds nothing, not even its divider or title.
        If sRows <> "" Then
            AddHeading(sDivider, sTitle)
            sBodyText &= sRows
        End If
    End Sub

    ''' <summary>
    ''' Each part is optional: the divider is written as raw HTML between spacers, the title escaped
    ''' in the textTabs style.
    ''' </summary>
    Private Sub AddHeading(ByVal sDivider As String, ByVal sTitle As String)
        If sDivider <> "" Then
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "<div>" & sDivider & "</div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If
        If sTitle <> "" Then
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            sBodyText &= "<div class=""textTabs"">" & HtmlText(sTitle) & "</div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' The source's name, place and telephone. udtVendor is given back afterwards, as the Sources
    ''' screen may hold its own record in it.
    ''' </summary>
    Private Sub AddVendorSection(ByVal sSource As String)
        ' A record with no source gets no vendor section.
        If sSource = "" Then Exit Sub
        ' Kept so the record the Sources screen holds can be put back once the section is written.
        Dim udtOpen As NewVendor = udtVendor

        ' Clearing, then setting Name, then loading is the same cycle the active-record loops use.
        ClearRecords("Sources")
        udtVendor.Name = sSource
        LoadVendorRecord()
        With udtVendor
            ' The location joins the non-empty parts, so City "Leeds", State "" and Country "UK"
            ' give "Leeds, UK"; with all three empty the value is "" and the row is dropped.
            AddSection(gsRedDividerSM, "Vendor Details", "Name:", .Name,
                       "Location:", String.Join(", ", New String() {.City, .State, .Country}.Where(Function(s) s <> "")),
                       "Telephone:", .Telephone)
        End With
        ' Gives back the saved record.
        udtVendor = udtOpen
    End Sub

    ''' <summary>
    ''' A row of colour swatches, each with its code and name, for the palette sColorName.
    ''' </summary>
    Private Sub AddPaletteSection(ByVal sColorName As String)
        ' No palette name, no section.
        If sColorName = "" Then Exit Sub

        ' Loads the palette into udtColor, which is left holding it afterwards.
        udtColor.Name = sColorName
        LoadColorRecord()
        ' A palette that loads with no colours writes nothing, not even its heading.
        If udtColor.NumColors <= 0 Then Exit Sub
        AddHeading(gsGreenDividerSM, "Color Palette: " & sColorName)
        ' The swatches sit in a table nested inside one full-width cell, so all of them share a
        ' single row.
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""3"">" & vbCrLf
        sBodyText &= "<table>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        ' Reads entries 0 through NumColors - 1 of the Color, ColorCode and ColorName lists
        ' together.
        For iIndex As Integer = 0 To udtColor.NumColors - 1
            sBodyText &= "<td>" & vbCrLf
            ' ColorTranslator.ToHtml gives a known colour's name or else #RRGGBB, so FromArgb(255,
            ' 0, 0) becomes "#FF0000"; alpha is dropped.
            sBodyText &= "<div style=""background-color:" & ColorTranslator.ToHtml(udtColor.Color(iIndex)) &
                         "; width:60px; height:30px; border:1px solid gray;"">&nbsp;</div>" & vbCrLf
            ' Code and name are joined by one space before escaping, so an empty code leaves a
            ' leading space.
            sBodyText &= "<div class=""textCaption"">" & HtmlText(udtColor.ColorCode(iIndex) & " " & udtColor.ColorName(iIndex)) & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
        Next
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "</table>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

    ''' <summary>
    ''' The photos of the record that are on disk (the display copies in &lt;Kind&gt;\Images), linked
    ''' relative to the page so that the page works from any folder beside the kind's folder.
    ''' </summary>
    Private Sub AddImageSection(ByVal sKind As String, ByVal ParamArray sImages() As String)
        Dim sRows As String = ""

        ' Images are written in the order given; an empty name is skipped.
        For Each sImage As String In sImages
            ' Existence is tested with the backslash path on disk, while the link below uses
            ' forward slashes relative to the page.
            If sImage <> "" AndAlso File.Exists(gsSystemPath & "\" & sKind & "\Images\" & sImage) Then
                sRows &= "<tr>" & vbCrLf
                sRows &= "<td colspan=""3"">" & vbCrLf
                ' Only the file name is escaped, so "red fabric.jpg" becomes "red%20fabric.jpg";
                ' the kind folder name is used as is.
                sRows &= "<div><img src=""../" & sKind & "/Images/" & Uri.EscapeDataString(sImage) & """ alt="""" /></div>" & vbCrLf
                sRows &= "<div>&nbsp;</div>" & vbCrLf
                sRows &= "</td>" & vbCrLf
                sRows &= "</tr>" & vbCrLf
            End If
        Next
        If sRows <> "" Then
            ' Heading and rows appear only when at least one photo was found.
            AddHeading(gsGrayDividerSM, "Images")
            sBodyText &= sRows
        End If
    End Sub

    ''' <summary>
    ''' Record text as HTML: markup characters escaped and line breaks kept.
    ''' </summary>
    Private Function HtmlText(ByVal sText As String) As String
        ' Encoding comes before the replacements so the inserted br tags are not escaped; CrLf is
        ' replaced before a lone Lf, so "a" CrLf "b" gives one break, not two, and a lone Cr is
        ' left as is.
        Return Net.WebUtility.HtmlEncode(sText).Replace(vbCrLf, "<br />").Replace(vbLf, "<br />")
    End Function
#End Region

End Module
