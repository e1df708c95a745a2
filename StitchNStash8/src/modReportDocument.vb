Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' The document helpers the report builders call. Each builder points doc at its new document
''' first, and every helper writes into doc: a paragraph helper fills the empty last paragraph and
''' closes it, so the document always ends with an empty paragraph, where the next table or text
''' goes. Fonts, sizes and colours come from udtGuideText.
''' </summary>
Module modReportDocument

    ''' <summary>
    ''' The document being built. The builders set it to their document server's document.
    ''' </summary>
    Friend doc As Document

    ''' <summary>
    ''' The paragraph style of the section headings ("SectionTitle").
    ''' </summary>
    Friend Sub AddParagraphStyles()
        Dim style As ParagraphStyle = doc.ParagraphStyles.CreateNew()
        style.Name = "SectionTitle"
        style.FontName = udtGuideText.sSectionTitleFont
        style.FontSize = udtGuideText.SectionTitleFontSize
        style.ForeColor = udtGuideText.cSectionTitleColor
        style.Bold = True
        doc.ParagraphStyles.Add(style)
    End Sub

    ''' <summary>
    ''' The character styles of labels ("StepLabel", bold), table text ("TableBodyStyle") and body
    ''' text ("BodyStyle").
    ''' </summary>
    Friend Sub AddCharacterStyles()
        AddCharacterStyle("StepLabel", udtGuideText.sStepLabelFont, udtGuideText.StepLabelFontSize, udtGuideText.cStepLabelColor, True)
        AddCharacterStyle("TableBodyStyle", udtGuideText.sTableBodyFont, udtGuideText.TableBodyFontSize, udtGuideText.cTableBodyColor, False)
        AddCharacterStyle("BodyStyle", udtGuideText.sBodyFont, udtGuideText.BodyFontSize, udtGuideText.cBodyColor, False)
    End Sub

    Private Sub AddCharacterStyle(sName As String, sFont As String, nSize As Single, cColor As Color, bBold As Boolean)
        Dim style As CharacterStyle = doc.CharacterStyles.CreateNew()
        style.Name = sName
        style.FontName = sFont
        style.FontSize = nSize
        style.ForeColor = cColor
        style.Bold = bBold
        doc.CharacterStyles.Add(style)
    End Sub

    ''' <summary>
    ''' Writes sText into the last paragraph and closes it. Returns the range of the text.
    ''' </summary>
    Private Function AppendParagraph(sText As String) As DocumentRange
        Dim range As DocumentRange = doc.AppendText(sText)
        doc.AppendText(ControlChars.CrLf)
        Return range
    End Function

    ''' <summary>
    ''' The record's title line, e.g. "Fabric Record: " and the fabric's name, in the section title
    ''' font, larger and bold.
    ''' </summary>
    Friend Sub InsertCoverTitle(ByVal sTitle As String, ByVal sName As String)
        Dim range As DocumentRange = AppendParagraph(sTitle & sName)
        Dim cp As CharacterProperties = doc.BeginUpdateCharacters(range)
        cp.FontName = udtGuideText.sSectionTitleFont
        cp.FontSize = udtGuideText.SectionTitleFontSize + 6
        cp.ForeColor = udtGuideText.cSectionTitleColor
        cp.Bold = True
        doc.EndUpdateCharacters(cp)
    End Sub

    ''' <summary>
    ''' A heading paragraph in the paragraph style sStyle, indented by iIndent (in the document's
    ''' unit). sPrefix goes before the text; iLevel is the heading level (always 1).
    ''' </summary>
    Friend Sub InsertHeader(ByVal sStyle As String, ByVal iLevel As Integer, ByVal iIndent As Integer,
                            ByVal sPrefix As String, ByVal sText As String)
        Dim range As DocumentRange = AppendParagraph(sPrefix & sText)
        Dim pp As ParagraphProperties = doc.BeginUpdateParagraphs(range)
        pp.Style = doc.ParagraphStyles(sStyle)
        pp.LeftIndent = iIndent
        doc.EndUpdateParagraphs(pp)
    End Sub

    ''' <summary>
    ''' A line across the page, iWeight points thick, in the divider colour: single, or double when
    ''' iSectionDividerStyle is 2. The paragraph takes the divider font size.
    ''' </summary>
    Friend Sub InsertSectionDivider(ByVal iWeight As Integer, ByVal iIndent As Integer)
        Dim range As DocumentRange = AppendParagraph(" ")
        Dim cp As CharacterProperties = doc.BeginUpdateCharacters(range)
        cp.FontSize = udtGuideText.SectionDividerFontSize
        doc.EndUpdateCharacters(cp)
        Dim pp As ParagraphProperties = doc.BeginUpdateParagraphs(range)
        pp.LeftIndent = iIndent
        pp.BottomBorder.LineStyle = If(udtGuideText.iSectionDividerStyle = 2, BorderLineStyle.Double, BorderLineStyle.Single)
        pp.BottomBorder.LineColor = udtGuideText.cSectionDividerColor
        pp.BottomBorder.LineWidth = iWeight
        doc.EndUpdateParagraphs(pp)
    End Sub

    ''' <summary>
    ''' A label paragraph (StepLabel), followed on the same line by sText (BodyStyle) when given.
    ''' </summary>
    Friend Sub InsertTextWithLabel(ByVal sLabel As String, Optional ByVal sText As String = "",
                                   Optional ByVal iIndent As Integer = 0)
        Dim labelRange As DocumentRange = doc.AppendText(sLabel)
        Dim textRange As DocumentRange = Nothing
        If sText <> "" Then textRange = doc.AppendText(" " & sText)
        doc.AppendText(ControlChars.CrLf)
        SetCharacterStyles(labelRange, "StepLabel")
        If textRange IsNot Nothing Then SetCharacterStyles(textRange, "BodyStyle")
        ParagraphAlignmentStyle(labelRange, ParagraphAlignment.Left, iIndent)
    End Sub

    ''' <summary>
    ''' Body text indented a quarter of an inch; each line break in sText starts a paragraph.
    ''' bBullet is False at every call and adds nothing.
    ''' </summary>
    Friend Sub AppendIndentedParagraphText(ByVal sText As String, ByVal bBullet As Boolean)
        Dim range As DocumentRange = AppendParagraph(sText)
        SetCharacterStyles(range, "BodyStyle")
        ' The indent is given in inches whatever unit the builder works in.
        Dim unit As DevExpress.Office.DocumentUnit = doc.Unit
        doc.Unit = DevExpress.Office.DocumentUnit.Inch
        Dim pp As ParagraphProperties = doc.BeginUpdateParagraphs(range)
        pp.LeftIndent = 0.25F
        doc.EndUpdateParagraphs(pp)
        doc.Unit = unit
    End Sub

    ''' <summary>
    ''' Appends iLines empty paragraphs.
    ''' </summary>
    Friend Sub AppendLineFeedText(ByVal iLines As Integer)
        For i As Integer = 1 To iLines
            doc.AppendText(ControlChars.CrLf)
        Next
    End Sub

    ''' <summary>
    ''' Writes sLabel into cell 0 and sData (which may be Nothing) into cell 1 of row iRow, in the
    ''' character styles given.
    ''' </summary>
    Friend Sub AddTableCells(ByVal tbl As Table, ByVal iRow As Integer, ByVal sLabelStyle As String,
                             ByVal sDataStyle As String, ByVal sLabel As String, ByVal sData As String)
        Dim range As DocumentRange = doc.InsertText(tbl.Rows(iRow).Cells(0).Range.Start, sLabel)
        SetCharacterStyles(range, sLabelStyle)
        range = doc.InsertText(tbl.Rows(iRow).Cells(1).Range.Start, If(sData, ""))
        SetCharacterStyles(range, sDataStyle)
    End Sub

    ''' <summary>
    ''' Shades the cell with cBack and gives its row a least height of nHeight points. The builders
    ''' pass the same numbers whether their document is in inches or points, so the height is
    ''' always read in points.
    ''' </summary>
    Friend Sub SetTableCells(ByVal cell As TableCell, ByVal nHeight As Single, ByVal cBack As Color)
        cell.BackgroundColor = cBack
        Dim unit As DevExpress.Office.DocumentUnit = doc.Unit
        doc.Unit = DevExpress.Office.DocumentUnit.Point
        cell.Height = nHeight
        cell.HeightType = HeightType.AtLeast
        doc.Unit = unit
    End Sub

    ''' <summary>
    ''' Sets the four borders of the cell to the line style iStyle (0 none, 1 single, 2 double,
    ''' 3 dotted).
    ''' </summary>
    Friend Sub ChangeCellLineStyle(ByVal cell As TableCell, ByVal iStyle As Integer)
        cell.Borders.LeftBorder.LineStyle = CType(iStyle, BorderLineStyle)
        cell.Borders.TopBorder.LineStyle = CType(iStyle, BorderLineStyle)
        cell.Borders.RightBorder.LineStyle = CType(iStyle, BorderLineStyle)
        cell.Borders.BottomBorder.LineStyle = CType(iStyle, BorderLineStyle)
    End Sub

    Friend Sub SetCharacterStyles(ByVal range As DocumentRange, ByVal sStyle As String)
        Dim cp As CharacterProperties = doc.BeginUpdateCharacters(range)
        cp.Style = doc.CharacterStyles(sStyle)
        doc.EndUpdateCharacters(cp)
    End Sub

    ''' <summary>
    ''' Aligns the paragraphs of the range and indents them by iIndent (in the document's unit).
    ''' </summary>
    Friend Sub ParagraphAlignmentStyle(ByVal range As DocumentRange, ByVal align As ParagraphAlignment,
                                       ByVal iIndent As Integer)
        Dim pp As ParagraphProperties = doc.BeginUpdateParagraphs(range)
        pp.Alignment = align
        pp.LeftIndent = iIndent
        doc.EndUpdateParagraphs(pp)
    End Sub

    ''' <summary>
    ''' The picture 475 wide (the builders are in document units here: 475/300 inch), with its
    ''' height in proportion, and the caption in a paragraph below it.
    ''' </summary>
    Friend Sub PlaceImageWithCaptionBelowNoTable475(ByVal sFile As String, ByVal sCaption As String)
        Dim image As DocumentImage = doc.Images.Append(DocumentImageSource.FromFile(sFile))
        SetImageWidth(image, 475)
        doc.AppendText(ControlChars.CrLf)
        SetCharacterStyles(AppendParagraph(sCaption), "BodyStyle")
    End Sub

    ''' <summary>
    ''' Two pictures side by side in a table without borders, each 475 wide, with their captions
    ''' in the row below. A picture whose file is missing is left out. The pictures go into doc, so
    ''' the control the callers pass is not needed.
    ''' </summary>
    Friend Sub PlaceImagesTwoWithCaptionWORD(ByVal ctl As DevExpress.XtraRichEdit.RichEditControl,
                                             ByVal sFile1 As String, ByVal sFile2 As String,
                                             ByVal sCaption1 As String, ByVal sCaption2 As String)
        Dim tbl As Table = doc.Tables.Create(doc.Range.End, 2, 2, AutoFitBehaviorType.AutoFitToWindow)
        tbl.BeginUpdate()
        Dim sFiles As String() = {sFile1, sFile2}
        For i As Integer = 0 To 1
            If System.IO.File.Exists(sFiles(i)) Then
                SetImageWidth(doc.Images.Insert(tbl.Rows(0).Cells(i).Range.Start, DocumentImageSource.FromFile(sFiles(i))), 475)
            End If
        Next
        AddTableCells(tbl, 1, "BodyStyle", "BodyStyle", sCaption1, sCaption2)
        For iRow As Integer = 0 To 1
            For iCol As Integer = 0 To 1
                ChangeCellLineStyle(tbl.Rows(iRow).Cells(iCol), 0)
            Next
        Next
        tbl.EndUpdate()
    End Sub

    Private Sub SetImageWidth(image As DocumentImage, nWidth As Single)
        Dim size As SizeF = image.Size
        image.Size = New SizeF(nWidth, nWidth * size.Height / size.Width)
    End Sub

End Module
