' Stand-in for the DevExpress RichEdit document engine, written for this project. It holds only
' the members the program calls, written from the way its callers use them (never recalled or
' looked up). This file: saving and loading documents as .docx (an Office Open XML package
' written with a zip archive) and as RTF. Both keep what the model holds: paragraphs with
' alignment, indent and a bottom border; runs of text with font, size, bold and colour;
' pictures; the PAGE field; tables with shading, borders and row heights; styles (in .docx); page
' size, margins and the footer. Each reads at least what it writes.

Imports System.Drawing
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq
Imports DevExpress.XtraRichEdit.API.Native

Namespace DevExpress.XtraRichEdit.API.Native

    Friend Module FormatUnits
        ''' <summary>Document units (1/300 inch) to twips (1/1440 inch).</summary>
        Friend Function Tw(du As Single) As Integer
            Return CInt(Math.Round(du * 4.8F))
        End Function

        Friend Function FromTw(tw As Double) As Single
            Return CSng(tw / 4.8)
        End Function

        Friend Function Hex6(c As Color) As String
            Return c.R.ToString("X2") & c.G.ToString("X2") & c.B.ToString("X2")
        End Function

        Friend Function FromHex6(s As String) As Color?
            If s Is Nothing OrElse s.Length <> 6 OrElse s.ToLowerInvariant() = "auto" Then Return Nothing
            Dim v As Integer
            If Not Integer.TryParse(s, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, v) Then Return Nothing
            Return Color.FromArgb(255, (v >> 16) And 255, (v >> 8) And 255, v And 255)
        End Function

        ''' <summary>Picture bytes of any format GDI+ reads, kept as PNG or JPEG.</summary>
        Friend Function PictureFromBytes(bytes As Byte(), ext As String) As ImageData
            ext = ext.ToLowerInvariant().TrimStart("."c)
            If ext = "jpg" OrElse ext = "jpeg" Then Return ImageData.FromBytes(bytes, "jpeg")
            If ext = "png" Then Return ImageData.FromBytes(bytes, "png")
            Using ms As New MemoryStream(bytes), img As Image = Image.FromStream(ms)
                Return ImageData.FromImage(img)
            End Using
        End Function
    End Module

#Region "Office Open XML (.docx)"

    Friend Module OpenXmlFormat
        Private Const NsW As String = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
        Private Const NsR As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        Private Const NsWP As String = "http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"
        Private Const NsA As String = "http://schemas.openxmlformats.org/drawingml/2006/main"
        Private Const NsPic As String = "http://schemas.openxmlformats.org/drawingml/2006/picture"
        Private Const NsRels As String = "http://schemas.openxmlformats.org/package/2006/relationships"
        Private Const NsTypes As String = "http://schemas.openxmlformats.org/package/2006/content-types"
        Private Const RelBase As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships/"
        Private ReadOnly W As XNamespace = NsW

        Friend Sub Save(doc As Document, stream As Stream)
            Using zip As New ZipArchive(stream, ZipArchiveMode.Create, True)
                Dim wr As New DocxWriter(doc, zip)
                wr.Save()
            End Using
        End Sub

        Private Class DocxWriter
            Private ReadOnly _doc As Document
            Private ReadOnly _zip As ZipArchive
            Private _x As XmlWriter
            Private _rels As List(Of String())
            Private _pictures As Integer
            Private _colTw As Integer
            Private ReadOnly _media As New List(Of KeyValuePair(Of String, Byte()))()

            Friend Sub New(doc As Document, zip As ZipArchive)
                _doc = doc
                _zip = zip
            End Sub

            Friend Sub Save()
                ' Only the first section is saved, and of its headers and footers only the default
                ' footer; DevExpress writes every section with its headers and each kind of
                ' footer.
                Dim sec As Section = _doc.Sections(0)
                _colTw = Tw(Math.Max(sec.PageW - sec.MarginL - sec.MarginR, 50))
                WriteXmlPart("[Content_Types].xml", AddressOf WriteContentTypes)
                WriteRels("_rels/.rels", New List(Of String()) From {New String() {"rId1", RelBase & "officeDocument", "word/document.xml"}})
                WriteXmlPart("word/styles.xml", AddressOf WriteStyles)
                Dim docRels As New List(Of String()) From {New String() {"rIdStyles", RelBase & "styles", "styles.xml"}}
                If sec.HasFooter() Then
                    _rels = New List(Of String())()
                    WriteXmlPart("word/footer1.xml", Sub() WriteContainer("ftr", sec.Footer.Blocks))
                    WriteRels("word/_rels/footer1.xml.rels", _rels)
                    docRels.Add(New String() {"rIdFooter1", RelBase & "footer", "footer1.xml"})
                End If
                _rels = docRels
                WriteXmlPart("word/document.xml", AddressOf WriteDocument)
                WriteRels("word/_rels/document.xml.rels", _rels)
            End Sub

            Private Sub WriteXmlPart(name As String, body As Action)
                Using s As Stream = _zip.CreateEntry(name).Open()
                    _x = XmlWriter.Create(s, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                    _x.WriteStartDocument(True)
                    body()
                    _x.WriteEndDocument()
                    _x.Flush()
                    _x.Close()
                End Using
                ' A zip entry must be closed before the next opens, so pictures follow their part.
                For Each m As KeyValuePair(Of String, Byte()) In _media
                    Using s As Stream = _zip.CreateEntry(m.Key).Open()
                        s.Write(m.Value, 0, m.Value.Length)
                    End Using
                Next
                _media.Clear()
            End Sub

            Private Sub WriteRels(name As String, rels As List(Of String()))
                WriteXmlPart(name,
                    Sub()
                        _x.WriteStartElement("Relationships", NsRels)
                        For Each r As String() In rels
                            _x.WriteStartElement("Relationship", NsRels)
                            _x.WriteAttributeString("Id", r(0))
                            _x.WriteAttributeString("Type", r(1))
                            _x.WriteAttributeString("Target", r(2))
                            _x.WriteEndElement()
                        Next
                        _x.WriteEndElement()
                    End Sub)
            End Sub

            Private Sub WriteContentTypes()
                _x.WriteStartElement("Types", NsTypes)
                For Each d As String() In {New String() {"rels", "application/vnd.openxmlformats-package.relationships+xml"},
                                            New String() {"xml", "application/xml"},
                                            New String() {"png", "image/png"},
                                            New String() {"jpeg", "image/jpeg"}}
                    _x.WriteStartElement("Default", NsTypes)
                    _x.WriteAttributeString("Extension", d(0))
                    _x.WriteAttributeString("ContentType", d(1))
                    _x.WriteEndElement()
                Next
                Dim main As String = "application/vnd.openxmlformats-officedocument.wordprocessingml."
                Dim parts As New List(Of String()) From {
                    New String() {"/word/document.xml", main & "document.main+xml"},
                    New String() {"/word/styles.xml", main & "styles+xml"}}
                If _doc.Sections(0).HasFooter() Then parts.Add(New String() {"/word/footer1.xml", main & "footer+xml"})
                For Each o As String() In parts
                    _x.WriteStartElement("Override", NsTypes)
                    _x.WriteAttributeString("PartName", o(0))
                    _x.WriteAttributeString("ContentType", o(1))
                    _x.WriteEndElement()
                Next
                _x.WriteEndElement()
            End Sub

            ''' <summary>An element in the w namespace with w: attributes given as name, value pairs.</summary>
            Private Sub E(name As String, ParamArray attrs As String())
                _x.WriteStartElement("w", name, NsW)
                For i As Integer = 0 To attrs.Length - 2 Step 2
                    _x.WriteAttributeString("w", attrs(i), NsW, attrs(i + 1))
                Next
                _x.WriteEndElement()
            End Sub

            Private Sub Open(name As String)
                _x.WriteStartElement("w", name, NsW)
            End Sub

            Private Sub Close()
                _x.WriteEndElement()
            End Sub

            Private Sub WriteRoot(name As String)
                Open(name)
                _x.WriteAttributeString("xmlns", "r", Nothing, NsR)
                _x.WriteAttributeString("xmlns", "wp", Nothing, NsWP)
                _x.WriteAttributeString("xmlns", "a", Nothing, NsA)
                _x.WriteAttributeString("xmlns", "pic", Nothing, NsPic)
            End Sub

            Private Sub WriteContainer(root As String, blocks As List(Of Object))
                WriteRoot(root)
                WriteBlocks(blocks)
                Close()
            End Sub

            Private Sub WriteDocument()
                Dim sec As Section = _doc.Sections(0)
                WriteRoot("document")
                Open("body")
                WriteBlocks(_doc.Blocks)
                Open("sectPr")
                If sec.HasFooter() Then
                    Open("footerReference")
                    _x.WriteAttributeString("w", "type", NsW, "default")
                    _x.WriteAttributeString("r", "id", NsR, "rIdFooter1")
                    Close()
                End If
                E("pgSz", "w", Tw(sec.PageW).ToString(), "h", Tw(sec.PageH).ToString())
                ' The header distance is fixed at 720 twips, and the footer distance is the bottom
                ' margin capped at 150 document units. DevExpress writes the section's own header
                ' and footer offsets instead.
                E("pgMar", "top", Tw(sec.MarginT).ToString(), "right", Tw(sec.MarginR).ToString(),
                  "bottom", Tw(sec.MarginB).ToString(), "left", Tw(sec.MarginL).ToString(),
                  "header", "720", "footer", Tw(Math.Min(150, sec.MarginB)).ToString(), "gutter", "0")
                If sec.DifferentFirstPage Then E("titlePg")
                Close()
                Close()
                Close()
            End Sub

            Private Sub WriteStyles()
                Open("styles")
                Open("docDefaults") : Open("rPrDefault") : Open("rPr")
                ' In this stub the document defaults are fixed at Arial 10 pt, with no space after
                ' and single line spacing. DevExpress writes the document's own default character
                ' and paragraph properties.
                E("rFonts", "ascii", "Arial", "hAnsi", "Arial", "cs", "Arial")
                E("sz", "val", "20") : E("szCs", "val", "20")
                Close() : Close()
                Open("pPrDefault") : Open("pPr")
                E("spacing", "after", "0", "line", "240", "lineRule", "auto")
                Close() : Close() : Close()
                WriteStyle("paragraph", "Normal", "Normal", Nothing, True)
                WriteStyle("character", "DefaultParagraphFont", "Default Paragraph Font", Nothing, True)
                For Each s As ParagraphStyle In _doc.ParagraphStyles.List
                    WriteStyle("paragraph", StyleId(s), s.Name, s, False)
                Next
                For Each s As CharacterStyle In _doc.CharacterStyles.List
                    WriteStyle("character", StyleId(s), s.Name, s, False)
                Next
                Close()
            End Sub

            Private Sub WriteStyle(type As String, id As String, name As String, s As StyleBase, isDefault As Boolean)
                Open("style")
                _x.WriteAttributeString("w", "type", NsW, type)
                If isDefault Then _x.WriteAttributeString("w", "default", NsW, "1") Else _x.WriteAttributeString("w", "customStyle", NsW, "1")
                _x.WriteAttributeString("w", "styleId", NsW, id)
                E("name", "val", name)
                If s IsNot Nothing Then
                    ' Styles here keep only character formatting, and every paragraph style is
                    ' based on Normal. DevExpress also writes a style's paragraph formatting and
                    ' its actual parent style.
                    If type = "paragraph" Then E("basedOn", "val", "Normal")
                    WriteRPr(s, Nothing)
                End If
                Close()
            End Sub

            Private Sub WriteBlocks(blocks As List(Of Object))
                For Each b As Object In blocks
                    If TypeOf b Is Para Then WritePara(DirectCast(b, Para)) Else WriteTable(DirectCast(b, Table))
                Next
            End Sub

            Private Sub WritePara(p As Para)
                Open("p")
                Dim pp As ParagraphProperties = p.Props
                Dim bb As ParagraphBorder = pp.BottomBorderOrNothing
                If pp.Style IsNot Nothing OrElse pp.Alignment.HasValue OrElse pp.LeftIndentDU.HasValue OrElse bb IsNot Nothing Then
                    Open("pPr")
                    If pp.Style IsNot Nothing Then E("pStyle", "val", StyleId(pp.Style))
                    If bb IsNot Nothing Then
                        Open("pBdr")
                        E("bottom", "val", BorderVal(bb.LineStyle), "sz", Math.Max(2, CInt(bb.LineWidth * 8)).ToString(), "space", "1", "color", Hex6(bb.LineColor))
                        Close()
                    End If
                    If pp.LeftIndentDU.HasValue Then E("ind", "left", Tw(pp.LeftIndentDU.Value).ToString())
                    If pp.Alignment.HasValue Then E("jc", "val", JcOf(pp.Alignment.Value))
                    Close()
                End If
                For Each r As Run In p.Runs
                    If r.FieldCode IsNot Nothing Then
                        Open("fldSimple")
                        ' A field is written as a simple field whose shown result is always the
                        ' text 1, not the field's current result as DevExpress writes it.
                        _x.WriteAttributeString("w", "instr", NsW, " " & r.FieldCode.Trim() & " ")
                        Open("r") : WriteRPr(r.Props, r.Props.Style) : WriteT("1") : Close()
                        Close()
                    ElseIf r.Image IsNot Nothing Then
                        Open("r") : WriteRPr(r.Props, r.Props.Style) : WritePicture(r) : Close()
                    ElseIf r.Text <> "" Then
                        Open("r") : WriteRPr(r.Props, r.Props.Style) : WriteT(r.Text) : Close()
                    End If
                Next
                Close()
            End Sub

            Private Sub WriteT(text As String)
                Open("t")
                _x.WriteAttributeString("xml", "space", Nothing, "preserve")
                Dim sb As New StringBuilder()
                For Each ch As Char In text
                    ' Control characters other than tab are dropped, so a line break inside a run
                    ' is lost. DevExpress writes it as a break element.
                    If ch >= " "c OrElse ch = ControlChars.Tab Then sb.Append(ch)
                Next
                _x.WriteString(sb.ToString())
                Close()
            End Sub

            Private Sub WriteRPr(f As CharacterFormatBase, style As CharacterStyle)
                If style Is Nothing AndAlso f.FontName Is Nothing AndAlso Not f.FontSize.HasValue AndAlso Not f.Bold.HasValue AndAlso
                   Not f.ForeColor.HasValue Then Return
                Open("rPr")
                If style IsNot Nothing Then E("rStyle", "val", StyleId(style))
                If f.FontName IsNot Nothing Then E("rFonts", "ascii", f.FontName, "hAnsi", f.FontName, "cs", f.FontName)
                If f.Bold.HasValue Then E("b", "val", If(f.Bold.Value, "1", "0"))
                If f.ForeColor.HasValue Then E("color", "val", Hex6(f.ForeColor.Value))
                If f.FontSize.HasValue Then
                    E("sz", "val", CInt(f.FontSize.Value * 2).ToString())
                    E("szCs", "val", CInt(f.FontSize.Value * 2).ToString())
                End If
                Close()
            End Sub

            Private Sub WritePicture(r As Run)
                _pictures += 1
                Dim id As String = "rIdPic" & _pictures
                Dim target As String = "media/picture" & _pictures & "." & r.Image.Ext
                _media.Add(New KeyValuePair(Of String, Byte())("word/" & target, r.Image.Bytes))
                _rels.Add(New String() {id, RelBase & "image", target})
                Dim cx As String = CLng(r.ImageSize.Width * 3048).ToString(), cy As String = CLng(r.ImageSize.Height * 3048).ToString()
                Open("drawing")
                _x.WriteStartElement("wp", "inline", NsWP)
                For Each d As String In {"distT", "distB", "distL", "distR"}
                    _x.WriteAttributeString(d, "0")
                Next
                _x.WriteStartElement("wp", "extent", NsWP) : _x.WriteAttributeString("cx", cx) : _x.WriteAttributeString("cy", cy) : _x.WriteEndElement()
                _x.WriteStartElement("wp", "docPr", NsWP) : _x.WriteAttributeString("id", _pictures.ToString()) : _x.WriteAttributeString("name", "Picture " & _pictures) : _x.WriteEndElement()
                _x.WriteStartElement("a", "graphic", NsA)
                _x.WriteStartElement("a", "graphicData", NsA)
                _x.WriteAttributeString("uri", NsPic)
                _x.WriteStartElement("pic", "pic", NsPic)
                _x.WriteStartElement("pic", "nvPicPr", NsPic)
                _x.WriteStartElement("pic", "cNvPr", NsPic) : _x.WriteAttributeString("id", "0") : _x.WriteAttributeString("name", "Picture " & _pictures) : _x.WriteEndElement()
                _x.WriteStartElement("pic", "cNvPicPr", NsPic) : _x.WriteEndElement()
                _x.WriteEndElement()
                _x.WriteStartElement("pic", "blipFill", NsPic)
                _x.WriteStartElement("a", "blip", NsA) : _x.WriteAttributeString("r", "embed", NsR, id) : _x.WriteEndElement()
                _x.WriteStartElement("a", "stretch", NsA) : _x.WriteStartElement("a", "fillRect", NsA) : _x.WriteEndElement() : _x.WriteEndElement()
                _x.WriteEndElement()
                _x.WriteStartElement("pic", "spPr", NsPic)
                _x.WriteStartElement("a", "xfrm", NsA)
                _x.WriteStartElement("a", "off", NsA) : _x.WriteAttributeString("x", "0") : _x.WriteAttributeString("y", "0") : _x.WriteEndElement()
                _x.WriteStartElement("a", "ext", NsA) : _x.WriteAttributeString("cx", cx) : _x.WriteAttributeString("cy", cy) : _x.WriteEndElement()
                _x.WriteEndElement()
                _x.WriteStartElement("a", "prstGeom", NsA) : _x.WriteAttributeString("prst", "rect") : _x.WriteStartElement("a", "avLst", NsA) : _x.WriteEndElement() : _x.WriteEndElement()
                _x.WriteEndElement()
                _x.WriteEndElement() : _x.WriteEndElement() : _x.WriteEndElement() : _x.WriteEndElement()
                Close()
            End Sub

            Private Sub WriteTable(t As Table)
                Dim rows As List(Of TableRow) = t.RowList.FindAll(Function(rw) rw.CellList.Count > 0)
                If rows.Count = 0 Then Return
                Dim cols As Integer = rows.Max(Function(rw) rw.CellList.Count)
                Open("tbl")
                Open("tblPr")
                E("tblW", "w", "5000", "type", "pct")
                E("tblLayout", "type", "fixed")
                Open("tblCellMar") : E("left", "w", "108", "type", "dxa") : E("right", "w", "108", "type", "dxa") : Close()
                Close()
                Open("tblGrid")
                For c As Integer = 1 To cols
                    ' Every grid column gets an equal share of the text width between the margins,
                    ' so a saved table loses its own column widths; DevExpress writes each
                    ' column's actual width.
                    E("gridCol", "w", (_colTw \ cols).ToString())
                Next
                Close()
                For Each row As TableRow In rows
                    Open("tr")
                    If row.HeightRule <> HeightType.Auto Then
                        Open("trPr") : E("trHeight", "val", Tw(row.HeightDU).ToString(), "hRule", "atLeast") : Close()
                    End If
                    For Each cell As TableCell In row.CellList
                        Open("tc")
                        Open("tcPr")
                        E("tcW", "w", (_colTw \ row.CellList.Count).ToString(), "type", "dxa")
                        If row.CellList.Count < cols AndAlso cell Is row.CellList(row.CellList.Count - 1) Then E("gridSpan", "val", (cols - row.CellList.Count + 1).ToString())
                        Open("tcBorders")
                        Dim names As String() = {"top", "left", "bottom", "right"}
                        Dim sides As TableCellBorder() = cell.Borders.All()
                        For k As Integer = 0 To 3
                            E(names(k), "val", BorderVal(sides(k).LineStyle), "sz", Math.Max(2, CInt(sides(k).LineThickness * 8)).ToString(), "space", "0", "color", Hex6(sides(k).LineColor))
                        Next
                        Close()
                        If Not cell.BackgroundColor.IsEmpty Then E("shd", "val", "clear", "color", "auto", "fill", Hex6(cell.BackgroundColor))
                        Close()
                        WriteBlocks(cell.Blocks)
                        Close()
                    Next
                    Close()
                Next
                Close()
            End Sub
        End Class

        Private Function StyleId(s As StyleBase) As String
            Dim id As String = System.Text.RegularExpressions.Regex.Replace(If(s.Name, ""), "[^A-Za-z0-9]", "")
            If id = "" OrElse id = "Normal" OrElse id = "DefaultParagraphFont" Then id = "S" & id & Math.Abs(If(s.Name, "").GetHashCode())
            Return id
        End Function

        Private Function JcOf(a As ParagraphAlignment) As String
            ' Every alignment other than center is written as left, while DevExpress writes right
            ' and justified alignment as they are.
            Select Case a
                Case ParagraphAlignment.Center : Return "center"
                Case Else : Return "left"
            End Select
        End Function

        Private Function BorderVal(s As BorderLineStyle) As String
            Select Case s
                Case BorderLineStyle.None : Return "nil"
                Case BorderLineStyle.Double : Return "double"
                Case Else : Return "single"
            End Select
        End Function

        Private Function BorderStyleOf(v As String) As BorderLineStyle
            Select Case v
                Case Nothing, "nil", "none" : Return BorderLineStyle.None
                Case "double" : Return BorderLineStyle.Double
                Case Else : Return BorderLineStyle.Single
            End Select
        End Function

#Region "Reading"

        Private Class DocxReader
            Friend Doc As Document
            Friend Parts As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)
            Friend ParaStyles As New Dictionary(Of String, ParagraphStyle)()
            Friend CharStyles As New Dictionary(Of String, CharacterStyle)()

            Private Function Xml(name As String) As XDocument
                Return XDocument.Load(New MemoryStream(Parts(name)))
            End Function

            ''' <summary>Relationship id to part name, for the part named.</summary>
            Private Function RelsOf(part As String) As Dictionary(Of String, String)
                Dim d As New Dictionary(Of String, String)()
                Dim folder As String = Path.GetDirectoryName(part).Replace("\"c, "/"c)
                Dim relsName As String = If(folder = "", "", folder & "/") & "_rels/" & Path.GetFileName(part) & ".rels"
                If Not Parts.ContainsKey(relsName) Then Return d
                For Each r As XElement In Xml(relsName).Root.Elements()
                    Dim target As String = CStr(r.Attribute("Target"))
                    target = If(target.StartsWith("/"), target.Substring(1), If(folder = "", "", folder & "/") & target)
                    d(CStr(r.Attribute("Id"))) = target
                Next
                Return d
            End Function

            Private Shared Function Val(el As XElement, Optional attr As String = "val") As String
                If el Is Nothing Then Return Nothing
                Dim a As XAttribute = el.Attribute(W + attr)
                Return If(a Is Nothing, Nothing, a.Value)
            End Function

            Private Shared Function Num(s As String) As Double
                Dim d As Double
                Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
                Return d
            End Function

            Private Shared Function OnOff(el As XElement) As Boolean?
                If el Is Nothing Then Return Nothing
                Dim v As String = Val(el)
                Return Not (v = "0" OrElse v = "false" OrElse v = "off")
            End Function

            Friend Sub Load()
                Dim main As String = "word/document.xml"
                For Each r As XElement In Xml("_rels/.rels").Root.Elements()
                    If CStr(r.Attribute("Type")).EndsWith("/officeDocument") Then main = CStr(r.Attribute("Target")).TrimStart("/"c)
                Next
                Dim mainRels As Dictionary(Of String, String) = RelsOf(main)
                Dim docXml As XDocument = Xml(main)
                For Each target As String In mainRels.Values
                    If target.EndsWith("styles.xml", StringComparison.OrdinalIgnoreCase) AndAlso Parts.ContainsKey(target) Then ReadStyles(Xml(target))
                Next
                Dim body As XElement = docXml.Root.Element(W + "body")
                Doc.Blocks.Clear()
                ReadBlocks(body.Elements(), Doc.Blocks, mainRels)
                EndWithParagraph(Doc.Blocks)
                Dim sp As XElement = body.Element(W + "sectPr")
                If sp IsNot Nothing Then ReadSection(sp, mainRels)
            End Sub

            Private Sub EndWithParagraph(blocks As List(Of Object))
                If blocks.Count = 0 OrElse Not TypeOf blocks(blocks.Count - 1) Is Para Then blocks.Add(New Para(Doc, blocks))
            End Sub

            Private Sub ReadStyles(x As XDocument)
                For Each st As XElement In x.Root.Elements(W + "style")
                    ' Default styles are skipped and only run formatting is read from the others.
                    ' A style's paragraph properties, its basedOn parent and the docDefaults are
                    ' ignored here, though DevExpress applies them.
                    If Val(st, "default") = "1" Then Continue For
                    Dim id As String = Val(st, "styleId")
                    Dim name As String = If(Val(st.Element(W + "name")), id)
                    Dim fmt As CharacterProperties = ReadRPr(st.Element(W + "rPr"))
                    If Val(st, "type") = "paragraph" Then
                        Dim ps As New ParagraphStyle With {.Name = name}
                        ps.MergeFrom(fmt)
                        Doc.ParagraphStyles.Add(ps)
                        ParaStyles(id) = ps
                    ElseIf Val(st, "type") = "character" Then
                        Dim cs As New CharacterStyle With {.Name = name}
                        cs.MergeFrom(fmt)
                        Doc.CharacterStyles.Add(cs)
                        CharStyles(id) = cs
                    End If
                Next
            End Sub

            Private Shared Function AlignmentOf(jc As String) As ParagraphAlignment
                Select Case jc
                    Case "center" : Return ParagraphAlignment.Center
                    Case Else : Return ParagraphAlignment.Left
                End Select
            End Function

            Private Function ReadRPr(rPr As XElement) As CharacterProperties
                Dim cp As New CharacterProperties()
                If rPr Is Nothing Then Return cp
                Dim rs As String = Val(rPr.Element(W + "rStyle"))
                If rs IsNot Nothing AndAlso CharStyles.ContainsKey(rs) Then cp.Style = CharStyles(rs)
                Dim font As String = Val(rPr.Element(W + "rFonts"), "ascii")
                If font IsNot Nothing Then cp.FontName = font
                cp.Bold = OnOff(rPr.Element(W + "b"))
                cp.ForeColor = FromHex6(Val(rPr.Element(W + "color")))
                Dim sz As String = Val(rPr.Element(W + "sz"))
                If sz IsNot Nothing Then cp.FontSize = CSng(Num(sz) / 2)
                Return cp
            End Function

            Private Sub ReadBlocks(elements As IEnumerable(Of XElement), blocks As List(Of Object), rels As Dictionary(Of String, String))
                For Each el As XElement In elements
                    ' Only paragraphs, tables and the content of sdt blocks are read from a body
                    ' in this stub; anything else, such as bookmarks, is skipped.
                    Select Case el.Name.LocalName
                        Case "p" : blocks.Add(ReadPara(el, blocks, rels))
                        Case "tbl" : blocks.Add(ReadTable(el, blocks, rels))
                        Case "sdt" : If el.Element(W + "sdtContent") IsNot Nothing Then ReadBlocks(el.Element(W + "sdtContent").Elements(), blocks, rels)
                    End Select
                Next
            End Sub

            Private Function ReadPara(el As XElement, container As List(Of Object), rels As Dictionary(Of String, String)) As Para
                Dim p As New Para(Doc, container)
                Dim pPr As XElement = el.Element(W + "pPr")
                If pPr IsNot Nothing Then
                    Dim ps As String = Val(pPr.Element(W + "pStyle"))
                    If ps IsNot Nothing AndAlso ParaStyles.ContainsKey(ps) Then p.Props.Style = ParaStyles(ps)
                    Dim jc As String = Val(pPr.Element(W + "jc"))
                    If jc IsNot Nothing Then p.Props.Alignment = AlignmentOf(jc)
                    Dim ind As XElement = pPr.Element(W + "ind")
                    If ind IsNot Nothing Then
                        Dim l As String = If(Val(ind, "left"), Val(ind, "start"))
                        If l IsNot Nothing Then p.Props.LeftIndentDU = FromTw(Num(l))
                    End If
                    Dim bottom As XElement = pPr.Element(W + "pBdr")?.Element(W + "bottom")
                    If bottom IsNot Nothing Then
                        p.Props.BottomBorder.LineStyle = BorderStyleOf(Val(bottom))
                        p.Props.BottomBorder.LineWidth = CSng(Num(Val(bottom, "sz")) / 8)
                        p.Props.BottomBorder.LineColor = If(FromHex6(Val(bottom, "color")), Color.Black)
                    End If
                End If
                ReadRuns(el, p, rels)
                Return p
            End Function

            Private Sub ReadRuns(el As XElement, p As Para, rels As Dictionary(Of String, String))
                For Each c As XElement In el.Elements()
                    Select Case c.Name.LocalName
                        Case "r" : ReadRun(c, p, rels)
                        Case "hyperlink", "smartTag", "ins" : ReadRuns(c, p, rels)
                        Case "fldSimple"
                            Dim r0 As XElement = c.Element(W + "r")
                            p.Runs.Add(New Run With {.FieldCode = Val(c, "instr").Trim(), .Props = ReadRPr(r0?.Element(W + "rPr"))})
                    End Select
                Next
            End Sub

            Private Sub ReadRun(el As XElement, p As Para, rels As Dictionary(Of String, String))
                Dim props As CharacterProperties = ReadRPr(el.Element(W + "rPr"))
                For Each c As XElement In el.Elements()
                    ' Only text, tabs and pictures are read from a run. Line breaks, complex
                    ' fields and other run content are skipped here, unlike DevExpress, which
                    ' reads them.
                    Select Case c.Name.LocalName
                        Case "t" : p.Runs.Add(New Run With {.Text = c.Value, .Props = props.Clone()})
                        Case "tab" : p.Runs.Add(New Run With {.Text = ControlChars.Tab, .Props = props.Clone()})
                        Case "drawing"
                            Dim blip As XElement = c.Descendants(XNamespace.Get(NsA) + "blip").FirstOrDefault()
                            Dim ext As XElement = c.Descendants(XNamespace.Get(NsWP) + "extent").FirstOrDefault()
                            If blip Is Nothing Then Continue For
                            Dim target As String = Nothing
                            If Not rels.TryGetValue(CStr(blip.Attribute(XNamespace.Get(NsR) + "embed")), target) OrElse Not Parts.ContainsKey(target) Then Continue For
                            Dim r As New Run With {.Image = PictureFromBytes(Parts(target), Path.GetExtension(target)), .Props = props.Clone()}
                            If ext IsNot Nothing Then
                                r.ImageSize = New SizeF(CSng(Num(CStr(ext.Attribute("cx"))) / 3048), CSng(Num(CStr(ext.Attribute("cy"))) / 3048))
                            Else
                                r.ImageSize = r.Image.NaturalSize()
                            End If
                            p.Runs.Add(r)
                    End Select
                Next
            End Sub

            Private Function ReadTable(el As XElement, container As List(Of Object), rels As Dictionary(Of String, String)) As Table
                Dim t As New Table(Doc) With {.Container = container}
                For Each tr As XElement In el.Elements(W + "tr")
                    Dim row As New TableRow(t)
                    Dim h As XElement = tr.Element(W + "trPr")?.Element(W + "trHeight")
                    If h IsNot Nothing Then
                        row.HeightDU = FromTw(Num(Val(h)))
                        row.HeightRule = HeightType.AtLeast
                    End If
                    For Each tc As XElement In tr.Elements(W + "tc")
                        Dim cell As New TableCell(row)
                        Dim tcPr As XElement = tc.Element(W + "tcPr")
                        If tcPr IsNot Nothing Then
                            Dim fill As Color? = FromHex6(Val(tcPr.Element(W + "shd"), "fill"))
                            If fill.HasValue Then cell.BackgroundColor = fill.Value
                            Dim tb As XElement = tcPr.Element(W + "tcBorders")
                            If tb IsNot Nothing Then
                                Dim names As String() = {"top", "left", "bottom", "right"}
                                Dim sides As TableCellBorder() = cell.Borders.All()
                                For k As Integer = 0 To 3
                                    Dim b As XElement = If(tb.Element(W + names(k)), tb.Element(W + If(k = 1, "start", If(k = 3, "end", names(k)))))
                                    If b Is Nothing Then Continue For
                                    sides(k).LineStyle = BorderStyleOf(Val(b))
                                    If Val(b, "sz") IsNot Nothing Then sides(k).LineThickness = CSng(Num(Val(b, "sz")) / 8)
                                    sides(k).LineColor = If(FromHex6(Val(b, "color")), Color.Black)
                                Next
                            End If
                        End If
                        cell.Blocks.Clear()
                        ReadBlocks(tc.Elements(), cell.Blocks, rels)
                        If cell.Blocks.Count = 0 Then cell.Blocks.Add(New Para(Doc, cell.Blocks))
                        row.CellList.Add(cell)
                    Next
                    t.RowList.Add(row)
                Next
                Return t
            End Function

            Private Sub ReadSection(sp As XElement, rels As Dictionary(Of String, String))
                Dim sec As Section = Doc.Sections(0)
                Dim sz As XElement = sp.Element(W + "pgSz")
                If sz IsNot Nothing Then
                    sec.PageW = FromTw(Num(Val(sz, "w")))
                    sec.PageH = FromTw(Num(Val(sz, "h")))
                    sec.PaperKindValue = If(Math.Abs(Num(Val(sz, "w")) - 11906) < 40, DevExpress.Drawing.Printing.DXPaperKind.A4, DevExpress.Drawing.Printing.DXPaperKind.Letter)
                End If
                Dim mar As XElement = sp.Element(W + "pgMar")
                If mar IsNot Nothing Then
                    sec.MarginT = FromTw(Num(Val(mar, "top")))
                    sec.MarginB = FromTw(Num(Val(mar, "bottom")))
                    sec.MarginL = FromTw(Num(If(Val(mar, "left"), Val(mar, "start"))))
                    sec.MarginR = FromTw(Num(If(Val(mar, "right"), Val(mar, "end"))))
                End If
                sec.DifferentFirstPage = sp.Element(W + "titlePg") IsNot Nothing
                For Each fr As XElement In sp.Elements(W + "footerReference")
                    ' Only the default footer is read, while header references and first-page or
                    ' even footers are skipped; DevExpress reads them all.
                    If Val(fr, "type") <> "default" Then Continue For
                    Dim target As String = Nothing
                    If Not rels.TryGetValue(CStr(fr.Attribute(XNamespace.Get(NsR) + "id")), target) OrElse Not Parts.ContainsKey(target) Then Continue For
                    Dim footer As SubDocument = sec.BeginUpdateFooter()
                    footer.Blocks.Clear()
                    ReadBlocks(Xml(target).Root.Elements(), footer.Blocks, RelsOf(target))
                    EndWithParagraph(footer.Blocks)
                Next
            End Sub
        End Class

        Friend Sub Load(doc As Document, stream As Stream)
            Dim rd As New DocxReader With {.Doc = doc}
            Using zip As New ZipArchive(stream, ZipArchiveMode.Read, True)
                For Each en As ZipArchiveEntry In zip.Entries
                    Using s As Stream = en.Open(), ms As New MemoryStream()
                        s.CopyTo(ms)
                        rd.Parts(en.FullName) = ms.ToArray()
                    End Using
                Next
            End Using
            rd.Load()
        End Sub

#End Region
    End Module

#End Region

#Region "RTF"

    Friend Module RtfFormat

        Friend Sub Save(doc As Document, stream As Stream)
            Dim bytes As Byte() = Encoding.ASCII.GetBytes(New RtfWriter(doc).Write())
            stream.Write(bytes, 0, bytes.Length)
        End Sub

        Friend Sub Load(doc As Document, stream As Stream)
            Dim text As String
            Using sr As New StreamReader(stream, Encoding.GetEncoding(28591), False, 4096, True)
                text = sr.ReadToEnd()
            End Using
            Call New RtfReader(doc, text).Read()
        End Sub

        ''' <summary>Writes the formatting each run shows (styles are resolved, not kept).</summary>
        Private Class RtfWriter
            Private ReadOnly _doc As Document
            Private ReadOnly _fonts As New List(Of String) From {"Arial"}
            Private ReadOnly _colors As New List(Of Color)()
            Private _colTw As Integer

            Friend Sub New(doc As Document)
                _doc = doc
            End Sub

            Private Function FontIndex(name As String) As Integer
                If Not _fonts.Contains(name) Then _fonts.Add(name)
                Return _fonts.IndexOf(name)
            End Function

            ''' <summary>1-based: entry 0 of the table is "auto".</summary>
            Private Function ColorIndex(c As Color) As Integer
                Dim k As Integer = _colors.FindIndex(Function(x) x.R = c.R AndAlso x.G = c.G AndAlso x.B = c.B)
                If k < 0 Then
                    _colors.Add(c)
                    k = _colors.Count - 1
                End If
                Return k + 1
            End Function

            Friend Function Write() As String
                Dim sec As Section = _doc.Sections(0)
                _colTw = Tw(Math.Max(sec.PageW - sec.MarginL - sec.MarginR, 50))
                Dim body As New StringBuilder()
                body.Append("\paperw").Append(Tw(sec.PageW)).Append("\paperh").Append(Tw(sec.PageH))
                body.Append("\margl").Append(Tw(sec.MarginL)).Append("\margr").Append(Tw(sec.MarginR))
                body.Append("\margt").Append(Tw(sec.MarginT)).Append("\margb").Append(Tw(sec.MarginB))
                If sec.DifferentFirstPage Then body.Append("\titlepg")
                body.AppendLine()
                If sec.HasFooter() Then
                    body.Append("{\footer ")
                    WriteBlocks(body, sec.Footer.Blocks)
                    body.AppendLine("}")
                End If
                WriteBlocks(body, _doc.Blocks)
                Dim head As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0\uc1" & vbCrLf & "{\fonttbl")
                For i As Integer = 0 To _fonts.Count - 1
                    head.Append("{\f").Append(i).Append(" ").Append(Escape(_fonts(i))).Append(";}")
                Next
                head.Append("}" & vbCrLf & "{\colortbl;")
                For Each c As Color In _colors
                    head.Append("\red").Append(c.R).Append("\green").Append(c.G).Append("\blue").Append(c.B).Append(";")
                Next
                head.AppendLine("}")
                Return head.ToString() & body.ToString() & "}"
            End Function

            ''' <summary>The last paragraph of a body or footer has no \par.</summary>
            Private Sub WriteBlocks(sb As StringBuilder, blocks As List(Of Object))
                For i As Integer = 0 To blocks.Count - 1
                    If TypeOf blocks(i) Is Para Then
                        WritePara(sb, DirectCast(blocks(i), Para), False, If(i = blocks.Count - 1, "", "\par"))
                    Else
                        WriteTable(sb, DirectCast(blocks(i), Table))
                    End If
                Next
            End Sub

            Private Sub WritePara(sb As StringBuilder, p As Para, inTable As Boolean, ending As String)
                sb.Append("\pard\plain")
                If inTable Then sb.Append("\intbl")
                Select Case _doc.EffectiveAlignment(p)
                    Case ParagraphAlignment.Center : sb.Append("\qc")
                    Case Else : sb.Append("\ql")
                End Select
                If p.Props.LeftIndentDU.HasValue Then sb.Append("\li").Append(Tw(p.Props.LeftIndentDU.Value))
                Dim bb As ParagraphBorder = p.Props.BottomBorderOrNothing
                If bb IsNot Nothing Then
                    sb.Append("\brdrb").Append(BorderWord(bb.LineStyle)).Append("\brdrw").Append(CInt(bb.LineWidth * 20)).Append("\brsp20\brdrcf").Append(ColorIndex(bb.LineColor))
                End If
                sb.Append(" ")
                For Each r As Run In p.Runs
                    Dim f As CharacterProperties = _doc.EffectiveFormat(p, r)
                    sb.Append("{\f").Append(FontIndex(f.FontName)).Append("\fs").Append(CInt(f.FontSize.Value * 2))
                    If f.Bold.Value Then sb.Append("\b")
                    sb.Append("\cf").Append(ColorIndex(f.ForeColor.Value)).Append(" ")
                    If r.FieldCode IsNot Nothing Then
                        sb.Append("{\field{\*\fldinst ").Append(Escape(r.FieldCode)).Append("}{\fldrslt 1}}")
                    ElseIf r.Image IsNot Nothing Then
                        Dim img As Image = r.Image.GetImage()
                        sb.Append("{\pict\").Append(If(r.Image.Ext = "jpeg", "jpegblip", "pngblip"))
                        sb.Append("\picw").Append(img.Width).Append("\pich").Append(img.Height)
                        sb.Append("\picwgoal").Append(Tw(r.ImageSize.Width)).Append("\pichgoal").Append(Tw(r.ImageSize.Height)).AppendLine()
                        For k As Integer = 0 To r.Image.Bytes.Length - 1
                            sb.Append(r.Image.Bytes(k).ToString("x2"))
                            If k Mod 64 = 63 Then sb.AppendLine()
                        Next
                        sb.Append("}")
                    Else
                        sb.Append(Escape(r.Text))
                    End If
                    sb.Append("}")
                Next
                sb.AppendLine(ending)
            End Sub

            Private Sub WriteTable(sb As StringBuilder, t As Table)
                For Each row As TableRow In t.RowList
                    Dim n As Integer = row.CellList.Count
                    If n = 0 Then Continue For
                    sb.Append("\trowd\trgaph108\trleft0")
                    If row.HeightRule = HeightType.AtLeast Then sb.Append("\trrh").Append(Tw(row.HeightDU))
                    For c As Integer = 0 To n - 1
                        Dim cell As TableCell = row.CellList(c)
                        If Not cell.BackgroundColor.IsEmpty Then sb.Append("\clcbpat").Append(ColorIndex(cell.BackgroundColor))
                        Dim sides As TableCellBorder() = cell.Borders.All()
                        Dim names As String() = {"t", "l", "b", "r"}
                        For k As Integer = 0 To 3
                            If sides(k).LineStyle = BorderLineStyle.None Then Continue For
                            sb.Append("\clbrdr").Append(names(k)).Append(BorderWord(sides(k).LineStyle))
                            sb.Append("\brdrw").Append(Math.Max(1, CInt(sides(k).LineThickness * 20))).Append("\brdrcf").Append(ColorIndex(sides(k).LineColor))
                        Next
                        ' Cell edges split the text width evenly among the row's cells; with 9360
                        ' twips and three cells the edges are 3120, 6240 and 9360. DevExpress
                        ' writes each cell's own right edge.
                        sb.Append("\cellx").Append(CLng(_colTw) * (c + 1) \ n)
                    Next
                    sb.AppendLine()
                    For Each cell As TableCell In row.CellList
                        ' Only paragraphs in a cell are written, so a table nested in a cell is
                        ' dropped from the RTF; DevExpress writes nested tables.
                        Dim paras As List(Of Para) = cell.Blocks.OfType(Of Para)().ToList()
                        For k As Integer = 0 To paras.Count - 1
                            WritePara(sb, paras(k), True, If(k = paras.Count - 1, "\cell", "\par"))
                        Next
                    Next
                    sb.AppendLine("\row")
                Next
            End Sub

            Private Shared Function BorderWord(s As BorderLineStyle) As String
                Select Case s
                    Case BorderLineStyle.Double : Return "\brdrdb"
                    Case BorderLineStyle.None : Return "\brdrnone"
                    Case Else : Return "\brdrs"
                End Select
            End Function

            Private Shared Function Escape(s As String) As String
                Dim sb As New StringBuilder()
                For Each ch As Char In If(s, "")
                    Select Case ch
                        Case "\"c, "{"c, "}"c : sb.Append("\").Append(ch)
                        Case ControlChars.Tab : sb.Append("\tab ")
                        Case Else
                            Dim code As Integer = AscW(ch)
                            If code > 127 Then
                                sb.Append("\u").Append(If(code > 32767, code - 65536, code)).Append("?")
                            ElseIf code >= 32 Then
                                sb.Append(ch)
                            End If
                    End Select
                Next
                Return sb.ToString()
            End Function
        End Class

        Private Class CellDef
            Friend Background As Color = Color.Empty
            Friend ReadOnly Borders As New TableCellBorders()

            Friend Sub New()
                For Each b As TableCellBorder In Borders.All()
                    b.LineStyle = BorderLineStyle.None
                Next
            End Sub
        End Class

        Private Class GroupState
            Friend Dest As String = ""
            Friend Fmt As New CharacterProperties()
            Friend IsField, IsFooter, Ignorable As Boolean

            Friend Function Child() As GroupState
                Return New GroupState With {.Dest = Dest, .Fmt = Fmt.Clone()}
            End Function
        End Class

        ''' <summary>Reads the RTF the writer above makes (and plain RTF of the same kind).</summary>
        Private Class RtfReader
            Private ReadOnly _doc As Document
            Private ReadOnly _s As String
            Private _i As Integer
            Private ReadOnly _stack As New Stack(Of GroupState)()
            Private _st As New GroupState()
            Private ReadOnly _fonts As New Dictionary(Of Integer, String)()
            Private _fontNum As Integer
            Private ReadOnly _fontName As New StringBuilder()
            Private ReadOnly _colors As New List(Of Color)()
            Private _r, _g, _b As Integer
            Private _target As List(Of Object)
            Private _para As Para
            Private _pp As ParagraphProperties
            Private _inTbl As Boolean
            Private _table As Table
            Private _cellParas As New List(Of Para)()
            Private _rowCells As New List(Of List(Of Para))()
            Private _cellDefs As New List(Of CellDef)()
            Private _curDef As New CellDef()
            Private _rowH As Single
            Private _rowRule As HeightType
            Private _border As Object
            Private _pict As New StringBuilder()
            Private _pictExt As String = "png"
            Private _picW, _picH As Integer
            Private ReadOnly _field As New StringBuilder()
            Private _saved As Object()
            Private Shared ReadOnly TextEnd As String = "{}\" & ControlChars.Cr & ControlChars.Lf

            Friend Sub New(doc As Document, s As String)
                _doc = doc
                _s = s
                _pp = New ParagraphProperties(doc)
            End Sub

            Friend Sub Read()
                _doc.Blocks.Clear()
                _target = _doc.Blocks
                While _i < _s.Length
                    Dim ch As Char = _s(_i)
                    Select Case ch
                        Case "{"c
                            _stack.Push(_st)
                            _st = _st.Child()
                            _i += 1
                        Case "}"c
                            EndGroup()
                            If _stack.Count > 0 Then _st = _stack.Pop()
                            _i += 1
                        Case "\"c
                            ReadControl()
                        Case ControlChars.Cr, ControlChars.Lf
                            _i += 1
                        Case Else
                            Dim j As Integer = _i
                            While j < _s.Length AndAlso TextEnd.IndexOf(_s(j)) < 0
                                j += 1
                            End While
                            Text(_s.Substring(_i, j - _i))
                            _i = j
                    End Select
                End While
                FlushLast()
            End Sub

            Private Sub ReadControl()
                _i += 1
                If _i >= _s.Length Then Return
                Dim c As Char = _s(_i)
                If Char.IsLetter(c) Then
                    Dim j As Integer = _i
                    While j < _s.Length AndAlso Char.IsLetter(_s(j))
                        j += 1
                    End While
                    Dim word As String = _s.Substring(_i, j - _i)
                    Dim k As Integer = j
                    If k < _s.Length AndAlso _s(k) = "-"c Then k += 1
                    While k < _s.Length AndAlso Char.IsDigit(_s(k))
                        k += 1
                    End While
                    Dim param As Integer? = Nothing
                    If k > j AndAlso _s.Substring(j, k - j) <> "-" Then param = Integer.Parse(_s.Substring(j, k - j), Globalization.CultureInfo.InvariantCulture) Else k = j
                    If k < _s.Length AndAlso _s(k) = " "c Then k += 1
                    _i = k
                    Control(word, param)
                Else
                    _i += 1
                    Select Case c
                        Case "\"c, "{"c, "}"c : Text(c.ToString())
                        Case "~"c : Text(ChrW(160))
                        Case "*"c : _st.Ignorable = True
                        Case "'"c
                            ' The hex escape becomes the character with that same code, so the
                            ' declared ansicpg code page is not applied; bytes 80 to 9F come out
                            ' as control characters rather than the Windows-1252 letters
                            ' DevExpress decodes them to.
                            If _i + 2 <= _s.Length Then Text(ChrW(Convert.ToInt32(_s.Substring(_i, 2), 16)))
                            _i += 2
                    End Select
                End If
            End Sub

            Private Sub Control(word As String, param As Integer?)
                Dim n As Integer = param.GetValueOrDefault()
                If _st.Ignorable Then
                    _st.Ignorable = False
                    If word <> "fldinst" Then
                        _st.Dest = "skip"
                        Return
                    End If
                End If
                If _st.Dest = "skip" Then Return
                If _st.Dest = "fonttbl" Then
                    If word = "f" Then _fontNum = n : _fontName.Clear()
                    Return
                End If
                If _st.Dest = "colortbl" Then
                    If word = "red" Then _r = n
                    If word = "green" Then _g = n
                    If word = "blue" Then _b = n
                    Return
                End If
                If _st.Dest = "pict" Then
                    If word = "jpegblip" Then _pictExt = "jpeg"
                    If word = "pngblip" Then _pictExt = "png"
                    If word = "picwgoal" Then _picW = n
                    If word = "pichgoal" Then _picH = n
                    Return
                End If
                Dim sec As Section = _doc.Sections(0)
                Select Case word
                    Case "fonttbl", "colortbl" : _st.Dest = word
                    ' Headers and the stylesheet are skipped, and a field's shown result is
                    ' dropped so that only its instruction is kept; DevExpress reads all three.
                    Case "stylesheet", "info", "fldrslt", "header" : _st.Dest = "skip"
                    Case "pict" : _st.Dest = "pict" : _pict.Clear() : _pictExt = "png" : _picW = 0 : _picH = 0
                    Case "field" : _st.IsField = True : _field.Clear()
                    Case "fldinst" : _st.Dest = "fldinst"
                    Case "footer" : StartFooter()
                    Case "f" : _st.Fmt.FontName = If(_fonts.ContainsKey(n), _fonts(n), Nothing)
                    Case "fs" : _st.Fmt.FontSize = n / 2.0F
                    Case "b" : _st.Fmt.Bold = Not param.HasValue OrElse n <> 0
                    Case "cf" : _st.Fmt.ForeColor = If(n > 0 AndAlso n < _colors.Count, _colors(n), CType(Nothing, Color?))
                    Case "plain" : _st.Fmt = New CharacterProperties()
                    Case "pard" : _pp = New ParagraphProperties(_doc) : _inTbl = False
                    Case "intbl" : _inTbl = True
                    ' Only left and center alignment are read here. The qr and qj words fall
                    ' through and leave the paragraph's default alignment, whereas DevExpress
                    ' reads right and justified alignment.
                    Case "ql" : _pp.Alignment = ParagraphAlignment.Left
                    Case "qc" : _pp.Alignment = ParagraphAlignment.Center
                    Case "li" : _pp.LeftIndentDU = FromTw(n)
                    Case "brdrb" : _border = _pp.BottomBorder
                    Case "clbrdrt" : _border = _curDef.Borders.TopBorder
                    Case "clbrdrl" : _border = _curDef.Borders.LeftBorder
                    Case "clbrdrb" : _border = _curDef.Borders.BottomBorder
                    Case "clbrdrr" : _border = _curDef.Borders.RightBorder
                    Case "brdrs" : SetBorder(BorderLineStyle.Single, Nothing, Nothing)
                    Case "brdrdb" : SetBorder(BorderLineStyle.Double, Nothing, Nothing)
                    Case "brdrnone" : SetBorder(BorderLineStyle.None, Nothing, Nothing)
                    Case "brdrw" : SetBorder(Nothing, n / 20.0F, Nothing)
                    Case "brdrcf" : If n > 0 AndAlso n < _colors.Count Then SetBorder(Nothing, Nothing, _colors(n))
                    Case "trowd" : _cellDefs = New List(Of CellDef)() : _curDef = New CellDef() : _rowH = 0 : _rowRule = HeightType.Auto
                    Case "trrh"
                        _rowH = FromTw(Math.Abs(n))
                        _rowRule = If(n <> 0, HeightType.AtLeast, HeightType.Auto)
                    Case "clcbpat" : If n > 0 AndAlso n < _colors.Count Then _curDef.Background = _colors(n)
                    Case "cellx" : _cellDefs.Add(_curDef) : _curDef = New CellDef()
                    Case "par" : EndPara(False)
                    Case "cell" : EndPara(True)
                    Case "row" : EndRow()
                    Case "tab" : Text(ControlChars.Tab)
                    Case "u"
                        Text(ChrW(n And &HFFFF))
                        ' Exactly one fallback character is skipped after a Unicode escape, unless
                        ' it is a backslash or brace. The uc word is not read, whereas DevExpress
                        ' skips as many characters as uc names.
                        If _i < _s.Length AndAlso "\{}".IndexOf(_s(_i)) < 0 Then _i += 1
                    Case "paperw" : sec.PageW = FromTw(n)
                    Case "paperh"
                        sec.PageH = FromTw(n)
                        sec.PaperKindValue = If(Math.Abs(n - 16838) < 40, DevExpress.Drawing.Printing.DXPaperKind.A4, DevExpress.Drawing.Printing.DXPaperKind.Letter)
                    Case "margl" : sec.MarginL = FromTw(n)
                    Case "margr" : sec.MarginR = FromTw(n)
                    Case "margt" : sec.MarginT = FromTw(n)
                    Case "margb" : sec.MarginB = FromTw(n)
                    Case "titlepg" : sec.DifferentFirstPage = True
                End Select
            End Sub

            Private Sub SetBorder(style As BorderLineStyle?, width As Single?, color As Color?)
                Dim pb As ParagraphBorder = TryCast(_border, ParagraphBorder)
                Dim cb As TableCellBorder = TryCast(_border, TableCellBorder)
                If pb IsNot Nothing Then
                    If style.HasValue Then pb.LineStyle = style.Value
                    If width.HasValue Then pb.LineWidth = width.Value
                    If color.HasValue Then pb.LineColor = color.Value
                ElseIf cb IsNot Nothing Then
                    If style.HasValue Then cb.LineStyle = style.Value
                    If width.HasValue Then cb.LineThickness = width.Value
                    If color.HasValue Then cb.LineColor = color.Value
                End If
            End Sub

            Private Sub Text(t As String)
                Select Case _st.Dest
                    Case "skip"
                    Case "fonttbl"
                        _fontName.Append(t)
                        Dim k As Integer = _fontName.ToString().IndexOf(";"c)
                        If k >= 0 Then
                            _fonts(_fontNum) = _fontName.ToString(0, k).Trim()
                            _fontName.Clear()
                        End If
                    Case "colortbl"
                        For Each ch As Char In t
                            If ch = ";"c Then
                                _colors.Add(Color.FromArgb(255, _r, _g, _b))
                                _r = 0 : _g = 0 : _b = 0
                            End If
                        Next
                    Case "pict" : _pict.Append(t)
                    Case "fldinst" : _field.Append(t)
                    Case Else
                        If _para Is Nothing Then _para = New Para(_doc, Nothing)
                        Dim last As Run = If(_para.Runs.Count > 0, _para.Runs(_para.Runs.Count - 1), Nothing)
                        If last IsNot Nothing AndAlso last.Image Is Nothing AndAlso last.FieldCode Is Nothing AndAlso last.Props.SameAs(_st.Fmt) Then
                            last.Text &= t
                        Else
                            _para.Runs.Add(New Run With {.Text = t, .Props = _st.Fmt.Clone()})
                        End If
                End Select
            End Sub

            Private Sub EndGroup()
                If _para Is Nothing AndAlso (_st.Dest = "pict" OrElse _st.IsField) Then _para = New Para(_doc, Nothing)
                If _st.Dest = "pict" AndAlso (_stack.Count = 0 OrElse _stack.Peek().Dest <> "pict") Then
                    Dim hex As New StringBuilder()
                    For Each ch As Char In _pict.ToString()
                        If Uri.IsHexDigit(ch) Then hex.Append(ch)
                    Next
                    Dim bytes(hex.Length \ 2 - 1) As Byte
                    For k As Integer = 0 To bytes.Length - 1
                        bytes(k) = Convert.ToByte(hex.ToString(k * 2, 2), 16)
                    Next
                    Dim r As New Run With {.Image = ImageData.FromBytes(bytes, _pictExt), .Props = _st.Fmt.Clone()}
                    r.ImageSize = If(_picW > 0 AndAlso _picH > 0, New SizeF(FromTw(_picW), FromTw(_picH)), r.Image.NaturalSize())
                    _para.Runs.Add(r)
                ElseIf _st.IsField Then
                    _para.Runs.Add(New Run With {.FieldCode = _field.ToString().Trim(), .Props = _st.Fmt.Clone()})
                ElseIf _st.IsFooter Then
                    FlushLast()
                    _target = DirectCast(_saved(0), List(Of Object))
                    _para = DirectCast(_saved(1), Para)
                    _pp = DirectCast(_saved(2), ParagraphProperties)
                    _table = DirectCast(_saved(3), Table)
                End If
            End Sub

            Private Sub StartFooter()
                _st.IsFooter = True
                _saved = {_target, _para, _pp, _table}
                Dim footer As SubDocument = _doc.Sections(0).BeginUpdateFooter()
                footer.Blocks.Clear()
                _target = footer.Blocks
                _para = Nothing
                _pp = New ParagraphProperties(_doc)
                _table = Nothing
            End Sub

            Private Function TakePara() As Para
                Dim p As Para = If(_para, New Para(_doc, Nothing))
                _para = Nothing
                p.Props = _pp.Clone()
                Return p
            End Function

            Private Sub EndPara(isCell As Boolean)
                Dim p As Para = TakePara()
                If _inTbl OrElse isCell Then
                    _cellParas.Add(p)
                    If isCell Then
                        _rowCells.Add(_cellParas)
                        _cellParas = New List(Of Para)()
                    End If
                Else
                    p.Container = _target
                    _target.Add(p)
                    _table = Nothing
                End If
            End Sub

            ''' <summary>Rows follow on in one table; RTF does not mark where two adjacent tables
            ''' meet, so a row with another number of cells starts a new table.</summary>
            Private Sub EndRow()
                If _table IsNot Nothing AndAlso _table.RowList.Count > 0 AndAlso _table.RowList(_table.RowList.Count - 1).CellList.Count <> _rowCells.Count Then _table = Nothing
                If _table Is Nothing Then
                    _table = New Table(_doc) With {.Container = _target}
                    _target.Add(_table)
                End If
                Dim row As New TableRow(_table) With {.HeightDU = _rowH, .HeightRule = _rowRule}
                For k As Integer = 0 To _rowCells.Count - 1
                    Dim cell As New TableCell(row)
                    cell.Blocks.Clear()
                    For Each p As Para In _rowCells(k)
                        p.Container = cell.Blocks
                        cell.Blocks.Add(p)
                    Next
                    If k < _cellDefs.Count Then
                        cell.BackgroundColor = _cellDefs(k).Background
                        cell.Borders.CopyFrom(_cellDefs(k).Borders)
                    End If
                    row.CellList.Add(cell)
                Next
                _table.RowList.Add(row)
                _rowCells = New List(Of List(Of Para))()
            End Sub

            ''' <summary>The last paragraph of a body or footer (it has no \par).</summary>
            Private Sub FlushLast()
                Dim p As Para = TakePara()
                p.Container = _target
                _target.Add(p)
                _table = Nothing
            End Sub
        End Class
    End Module

#End Region

End Namespace
