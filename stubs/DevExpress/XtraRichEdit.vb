' Stand-in for the DevExpress RichEdit document engine, written for this project. It holds only
' the members the program calls, written from the way its callers use them (never recalled or
' looked up). This file: the document model (DevExpress.XtraRichEdit.API.Native), the document
' server and the RichEditControl (DevExpress.XtraRichEdit). Saving and loading (.docx, RTF) are in
' XtraRichEdit.Formats.vb, page layout and drawing in XtraRichEdit.Layout.vb.
'
' The model: a document is a list of blocks, each a paragraph or a table; a table cell holds
' paragraphs. A paragraph holds runs (text, an inline image or a field). Positions count every
' character, one for an image or a field, and one for each paragraph mark, cells' paragraphs
' included, in document order. Lengths are kept in document units (1/300 inch) and read and
' written in the document's Unit.

Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.Office
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.API.Native

Namespace DevExpress.XtraRichEdit

    Public Enum DocumentFormat
        Rtf = 1
        OpenXml = 2
    End Enum

    Public Enum RichEditRulerVisibility
        Visible = 1
        Hidden = 2
    End Enum

    Public Class RulerOptions
        Public Property Visibility As RichEditRulerVisibility = RichEditRulerVisibility.Visible
    End Class

    Public Class RichEditControlOptions
        Public ReadOnly Property HorizontalRuler As New RulerOptions()
        Public ReadOnly Property VerticalRuler As New RulerOptions()
    End Class

    ''' <summary>A document without a window: build, lay out, load and save.</summary>
    Public Class RichEditDocumentServer
        Implements IDisposable

        Public Sub New()
            Document = New Document()
            DocumentLayout = New DocumentLayout(Document)
        End Sub

        Public ReadOnly Property Document As Document
        Public ReadOnly Property DocumentLayout As DocumentLayout

        ''' <summary>The format follows the extension (.rtf, else .docx).</summary>
        Public Sub LoadDocument(fileName As String)
            ' Any extension other than .rtf is read as .docx in this stub, whereas the DevExpress
            ' server also recognizes other formats, such as plain text or HTML, from the file
            ' name.
            Using s As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                Document.Load(s, DocumentFormatOf(fileName))
            End Using
        End Sub

        Public Sub SaveDocument(fileName As String, format As DocumentFormat)
            Using s As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Document.Save(s, format)
            End Using
        End Sub

        Public Sub SaveDocument(stream As Stream, format As DocumentFormat)
            Document.Save(stream, format)
        End Sub

        Friend Shared Function DocumentFormatOf(fileName As String) As DocumentFormat
            If Path.GetExtension(fileName).ToLowerInvariant() = ".rtf" Then Return DocumentFormat.Rtf
            Return DocumentFormat.OpenXml
        End Function

        ''' <summary>The document is managed memory only, so there is nothing to release.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Shows its document as laid-out pages (read only).</summary>
    Public Class RichEditControl
        Inherits Control

        ''' <summary>
        ''' This stub only displays laid-out pages and offers no caret, selection or typing, unlike
        ''' the DevExpress RichEditControl, which is an editor.
        ''' </summary>
        Private ReadOnly _view As New PageView()
        Private _updates As Integer

        Public Sub New()
            Document = New Document()
            _view.Dock = DockStyle.Fill
            Controls.Add(_view)
        End Sub

        Public ReadOnly Property Document As Document
        Public ReadOnly Property Options As New RichEditControlOptions()
        ''' <summary>The bar manager the designers set (its menus are not used).</summary>
        Public Property MenuManager As Object

        Public Sub LoadDocument(stream As Stream, format As DocumentFormat)
            Document.Load(stream, format)
            ShowDocument()
        End Sub

        Public Sub SaveDocument(fileName As String, format As DocumentFormat)
            Using s As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Document.Save(s, format)
            End Using
        End Sub

        Public Sub BeginUpdate()
            _updates += 1
        End Sub

        ''' <summary>Shows the document again once the last update ends.</summary>
        Public Sub EndUpdate()
            If _updates > 0 Then _updates -= 1
            If _updates = 0 Then ShowDocument()
        End Sub

        Private Sub ShowDocument()
            _view.Pages = New DocumentLayout(Document).Pages()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraRichEdit.API.Native

    ''' <summary>
    ''' Only Left and Center exist in this stub, while DevExpress also offers Right and Justify.
    ''' </summary>
    Public Enum ParagraphAlignment
        Left = 0
        Center = 2
    End Enum

    ''' <summary>Every table spans the text width in equal columns.</summary>
    Public Enum AutoFitBehaviorType
        ''' <summary>
        ''' DevExpress also defines FixedColumnWidth and AutoFitToContents. This stub has only this
        ''' member, and TableCollection.Create ignores it.
        ''' </summary>
        AutoFitToWindow = 1
    End Enum

    ''' <summary>
    ''' DevExpress also has Exact, a fixed row height, which this stub lacks.
    ''' </summary>
    Public Enum HeightType
        Auto = 0
        AtLeast = 1
    End Enum

    ''' <summary>Lines of table cell borders and paragraph borders; None draws nothing.</summary>
    Public Enum BorderLineStyle
        None = 0
        [Single] = 1
        [Double] = 2
    End Enum

    Public Class DocumentPosition
        Private ReadOnly _pos As Integer

        Friend Sub New(pos As Integer)
            _pos = pos
        End Sub

        Public Function ToInt() As Integer
            Return _pos
        End Function

        Public Overrides Function ToString() As String
            Return _pos.ToString()
        End Function
    End Class

    Public Class DocumentRange
        Friend Sub New(start As Integer, length As Integer)
            Me.Start = New DocumentPosition(start)
            Me.End = New DocumentPosition(start + length)
            Me.Length = length
        End Sub

        Public ReadOnly Property Start As DocumentPosition
        Public ReadOnly Property [End] As DocumentPosition
        Public ReadOnly Property Length As Integer
    End Class

#Region "Formatting"

    ''' <summary>Font values shared by runs, styles and BeginUpdateCharacters; Nothing is "not set".</summary>
    Public MustInherit Class CharacterFormatBase
        Public Property FontName As String
        Public Property FontSize As Single?
        Public Property Bold As Boolean?
        Public Property ForeColor As Color?

        ''' <summary>Copies the values that are set in o.</summary>
        Friend Sub MergeFrom(o As CharacterFormatBase)
            If o.FontName IsNot Nothing Then FontName = o.FontName
            If o.FontSize.HasValue Then FontSize = o.FontSize
            If o.Bold.HasValue Then Bold = o.Bold
            If o.ForeColor.HasValue Then ForeColor = o.ForeColor
        End Sub
    End Class

    ''' <summary>Direct formatting of a run, or the changes BeginUpdateCharacters hands out.</summary>
    Public Class CharacterProperties
        Inherits CharacterFormatBase

        Friend Range As DocumentRange

        Public Property Style As CharacterStyle

        Friend Function Clone() As CharacterProperties
            Dim c As New CharacterProperties With {.Style = Style}
            c.MergeFrom(Me)
            Return c
        End Function

        Friend Function SameAs(o As CharacterProperties) As Boolean
            Return FontName = o.FontName AndAlso Nullable.Equals(FontSize, o.FontSize) AndAlso
                Nullable.Equals(Bold, o.Bold) AndAlso
                Nullable.Equals(ForeColor, o.ForeColor) AndAlso Style Is o.Style
        End Function
    End Class

    Public Class ParagraphBorder
        Public Property LineStyle As BorderLineStyle = BorderLineStyle.None
        Public Property LineColor As Color = Color.Black
        ''' <summary>In points.</summary>
        Public Property LineWidth As Single = 0.5F

        Friend Function Clone() As ParagraphBorder
            Return DirectCast(MemberwiseClone(), ParagraphBorder)
        End Function
    End Class

    ''' <summary>Paragraph formatting of a paragraph, or the changes BeginUpdateParagraphs hands out.</summary>
    Public Class ParagraphProperties
        Friend ReadOnly Doc As Document
        Friend Range As DocumentRange
        Friend LeftIndentDU As Single?
        Private _bottom As ParagraphBorder

        Friend Sub New(doc As Document)
            Me.Doc = doc
        End Sub

        Public Property Alignment As ParagraphAlignment?
        Public Property Style As ParagraphStyle

        ''' <summary>In the document's unit.</summary>
        Public Property LeftIndent As Single?
            Get
                If LeftIndentDU.HasValue Then Return Doc.FromDU(LeftIndentDU.Value)
                Return Nothing
            End Get
            Set(value As Single?)
                If value.HasValue Then LeftIndentDU = Doc.ToDU(value.Value) Else LeftIndentDU = Nothing
            End Set
        End Property

        ''' <summary>A line under the paragraph.</summary>
        Public ReadOnly Property BottomBorder As ParagraphBorder
            Get
                If _bottom Is Nothing Then _bottom = New ParagraphBorder()
                Return _bottom
            End Get
        End Property

        Friend Property BottomBorderOrNothing As ParagraphBorder
            Get
                Return _bottom
            End Get
            Set(value As ParagraphBorder)
                _bottom = value
            End Set
        End Property

        Friend Sub MergeFrom(o As ParagraphProperties)
            If o.Alignment.HasValue Then Alignment = o.Alignment
            If o.Style IsNot Nothing Then Style = o.Style
            If o.LeftIndentDU.HasValue Then LeftIndentDU = o.LeftIndentDU
            If o._bottom IsNot Nothing Then _bottom = o._bottom.Clone()
        End Sub

        Friend Function Clone() As ParagraphProperties
            Dim c As New ParagraphProperties(Doc)
            c.MergeFrom(Me)
            Return c
        End Function
    End Class

    Public MustInherit Class StyleBase
        Inherits CharacterFormatBase
        Public Property Name As String
    End Class

    Public Class CharacterStyle
        Inherits StyleBase
    End Class

    Public Class ParagraphStyle
        Inherits StyleBase
    End Class

    Public Class StyleCollection(Of T As {StyleBase, New})
        Friend ReadOnly List As New List(Of T)()

        Public Function CreateNew() As T
            Return New T()
        End Function

        ''' <summary>Adds the style; one of the same name is replaced.</summary>
        Public Sub Add(style As T)
            List.RemoveAll(Function(s) s.Name = style.Name)
            List.Add(style)
        End Sub

        Default Public ReadOnly Property Item(name As String) As T
            Get
                Return List.Find(Function(s) s.Name = name)
            End Get
        End Property
    End Class

#End Region

#Region "Content"

    ''' <summary>The bytes of a picture (PNG or JPEG) and its size in pixels and dpi.</summary>
    Friend Class ImageData
        Friend Bytes As Byte()
        Friend Ext As String
        Private _image As Image

        Friend Shared Function FromBytes(bytes As Byte(), ext As String) As ImageData
            Return New ImageData With {.Bytes = bytes, .Ext = ext}
        End Function

        ''' <summary>JPEG files are kept as they are; other pictures become PNG.</summary>
        Friend Shared Function FromFile(fileName As String) As ImageData
            Dim bytes As Byte() = File.ReadAllBytes(fileName)
            Dim ext As String = Path.GetExtension(fileName).ToLowerInvariant()
            If ext = ".jpg" OrElse ext = ".jpeg" Then Return FromBytes(bytes, "jpeg")
            If ext = ".png" Then Return FromBytes(bytes, "png")
            Using ms As New MemoryStream(bytes), img As Image = Image.FromStream(ms)
                Return FromImage(img)
            End Using
        End Function

        Friend Shared Function FromImage(img As Image) As ImageData
            Using ms As New MemoryStream()
                img.Save(ms, ImageFormat.Png)
                Return FromBytes(ms.ToArray(), "png")
            End Using
        End Function

        Friend Function GetImage() As Image
            If _image Is Nothing Then _image = Image.FromStream(New MemoryStream(Bytes))
            Return _image
        End Function

        ''' <summary>The picture's own size in document units (from its dpi, 96 when unknown).</summary>
        Friend Function NaturalSize() As SizeF
            Dim img As Image = GetImage()
            Dim dx As Single = If(img.HorizontalResolution > 1, img.HorizontalResolution, 96.0F)
            Dim dy As Single = If(img.VerticalResolution > 1, img.VerticalResolution, 96.0F)
            Return New SizeF(img.Width * 300.0F / dx, img.Height * 300.0F / dy)
        End Function
    End Class

    ''' <summary>A piece of a paragraph: text, an inline picture or a field.</summary>
    Friend Class Run
        Friend Text As String = ""
        Friend Props As New CharacterProperties()
        Friend Image As ImageData
        Friend ImageSize As SizeF
        Friend FieldCode As String

        Friend ReadOnly Property Length As Integer
            Get
                If Image IsNot Nothing OrElse FieldCode IsNot Nothing Then Return 1
                Return Text.Length
            End Get
        End Property

        ''' <summary>The text GetText returns for the run.</summary>
        Friend ReadOnly Property PlainText As String
            Get
                If Image IsNot Nothing OrElse FieldCode IsNot Nothing Then Return ChrW(&HFFFC)
                Return Text
            End Get
        End Property
    End Class

    Friend Class Para
        Friend Container As List(Of Object)
        Friend ReadOnly Runs As New List(Of Run)()
        Friend Props As ParagraphProperties

        Friend Sub New(doc As Document, container As List(Of Object))
            Props = New ParagraphProperties(doc)
            Me.Container = container
        End Sub

        Friend ReadOnly Property ContentLength As Integer
            Get
                Dim n As Integer
                For Each r As Run In Runs
                    n += r.Length
                Next
                Return n
            End Get
        End Property

        ''' <summary>Content and paragraph mark.</summary>
        Friend ReadOnly Property Length As Integer
            Get
                Return ContentLength + 1
            End Get
        End Property

        ''' <summary>Makes a run boundary at offset and returns the index of the first run after it.</summary>
        Friend Function SplitAt(offset As Integer) As Integer
            Dim s As Integer
            For i As Integer = 0 To Runs.Count - 1
                Dim r As Run = Runs(i)
                If offset <= s Then Return i
                If offset < s + r.Length Then
                    Dim tail As New Run With {.Props = r.Props.Clone(), .Text = r.Text.Substring(offset - s)}
                    r.Text = r.Text.Substring(0, offset - s)
                    Runs.Insert(i + 1, tail)
                    Return i + 1
                End If
                s += r.Length
            Next
            Return Runs.Count
        End Function

        ''' <summary>The formatting new text at offset takes: that of the text before it, else after it.</summary>
        Friend Function FormatAt(offset As Integer) As CharacterProperties
            Dim s As Integer
            Dim before As Run = Nothing
            For Each r As Run In Runs
                If s >= offset Then Exit For
                before = r
                s += r.Length
            Next
            If before Is Nothing AndAlso Runs.Count > 0 Then before = Runs(0)
            If before Is Nothing Then Return New CharacterProperties()
            Return before.Props.Clone()
        End Function

        ''' <summary>Moves the content from offset on into a new paragraph placed after this one.</summary>
        Friend Function SplitParagraph(offset As Integer) As Para
            Dim i As Integer = SplitAt(offset)
            Dim np As New Para(Props.Doc, Container) With {.Props = Props.Clone()}
            np.Runs.AddRange(Runs.GetRange(i, Runs.Count - i))
            Runs.RemoveRange(i, Runs.Count - i)
            Container.Insert(Container.IndexOf(Me) + 1, np)
            Return np
        End Function
    End Class

    ''' <summary>The body of a document or a footer: paragraphs and tables.</summary>
    Public Class SubDocument
        Friend ReadOnly Blocks As New List(Of Object)()
        Friend ReadOnly Owner As Document

        Friend Sub New(owner As Document)
            Me.Owner = If(owner, DirectCast(Me, Document))
            Clear()
            Fields = New FieldCollection(Me)
            Shapes = New ShapeCollection(Me)
            Images = New DocumentImageCollection(Me)
            Tables = New TableCollection(Me)
        End Sub

        Public ReadOnly Property Fields As FieldCollection
        Public ReadOnly Property Shapes As ShapeCollection
        Public ReadOnly Property Images As DocumentImageCollection
        Public ReadOnly Property Tables As TableCollection

        ''' <summary>Leaves one empty paragraph.</summary>
        Friend Sub Clear()
            Blocks.Clear()
            Blocks.Add(New Para(Owner, Blocks))
        End Sub

        Public ReadOnly Property Range As DocumentRange
            Get
                Return New DocumentRange(0, TotalLength())
            End Get
        End Property

        Public Function CreatePosition(pos As Integer) As DocumentPosition
            Return New DocumentPosition(pos)
        End Function

        Public Function CreateRange(start As Integer, length As Integer) As DocumentRange
            Return New DocumentRange(start, length)
        End Function

        Friend Function AllParas() As List(Of Para)
            Dim l As New List(Of Para)()
            Collect(Blocks, l)
            Return l
        End Function

        Friend Shared Sub Collect(blocks As List(Of Object), l As List(Of Para))
            For Each b As Object In blocks
                If TypeOf b Is Para Then
                    l.Add(DirectCast(b, Para))
                Else
                    For Each row As TableRow In DirectCast(b, Table).RowList
                        For Each cell As TableCell In row.CellList
                            Collect(cell.Blocks, l)
                        Next
                    Next
                End If
            Next
        End Sub

        Friend Function TotalLength() As Integer
            Dim n As Integer
            For Each p As Para In AllParas()
                n += p.Length
            Next
            Return n
        End Function

        Friend Function StartOf(p As Para) As Integer
            Dim s As Integer
            For Each q As Para In AllParas()
                If q Is p Then Return s
                s += q.Length
            Next
            Return s
        End Function

        ''' <summary>The paragraph holding pos, and the offset in its content (a position on the
        ''' mark or past the end counts as the end of the content).</summary>
        Friend Function Locate(pos As Integer, ByRef offset As Integer) As Para
            Dim s As Integer
            Dim paras As List(Of Para) = AllParas()
            For Each p As Para In paras
                If pos < s + p.Length Then
                    offset = Math.Max(0, Math.Min(pos - s, p.ContentLength))
                    Return p
                End If
                s += p.Length
            Next
            Dim last As Para = paras(paras.Count - 1)
            offset = last.ContentLength
            Return last
        End Function

        ''' <summary>Inserts text at pos; each line break starts a new paragraph.</summary>
        Public Function InsertText(pos As DocumentPosition, text As String) As DocumentRange
            Dim offset As Integer
            Dim p As Para = Locate(pos.ToInt(), offset)
            Dim start As Integer = StartOf(p) + offset
            Dim lines As String() = If(text, "").Replace(ControlChars.CrLf, ControlChars.Lf).Replace(ControlChars.Cr, ControlChars.Lf).Split(ControlChars.Lf)
            Dim length As Integer
            For k As Integer = 0 To lines.Length - 1
                If k > 0 Then
                    p = p.SplitParagraph(offset)
                    offset = 0
                    length += 1
                End If
                If lines(k) <> "" Then
                    Dim r As New Run With {.Text = lines(k), .Props = p.FormatAt(offset)}
                    p.Runs.Insert(p.SplitAt(offset), r)
                    offset += lines(k).Length
                    length += lines(k).Length
                End If
            Next
            Owner.Touch()
            Return New DocumentRange(start, length)
        End Function

        ''' <summary>Inserts text without starting a paragraph (line breaks become spaces).</summary>
        Public Function InsertSingleLineText(pos As DocumentPosition, text As String) As DocumentRange
            Return InsertText(pos, If(text, "").Replace(ControlChars.CrLf, " ").Replace(ControlChars.Cr, " ").Replace(ControlChars.Lf, " "))
        End Function

        ''' <summary>Appends text to the last paragraph.</summary>
        Public Function AppendText(text As String) As DocumentRange
            Return InsertText(CreatePosition(TotalLength()), text)
        End Function

        ''' <summary>Inserts a run of length 1 (picture or field) at pos.</summary>
        Friend Function InsertSpecialRun(pos As DocumentPosition, r As Run) As DocumentRange
            Dim offset As Integer
            Dim p As Para = Locate(pos.ToInt(), offset)
            r.Props = p.FormatAt(offset)
            p.Runs.Insert(p.SplitAt(offset), r)
            Owner.Touch()
            Return New DocumentRange(StartOf(p) + offset, 1)
        End Function

        ''' <summary>The text, with CR LF for each paragraph mark and U+FFFC for a picture or field.</summary>
        Public Function GetText(range As DocumentRange) As String
            Dim sb As New System.Text.StringBuilder()
            For Each p As Para In AllParas()
                For Each r As Run In p.Runs
                    sb.Append(r.PlainText)
                Next
                sb.Append(ControlChars.Cr)
            Next
            Dim s As Integer = Math.Max(0, Math.Min(range.Start.ToInt(), sb.Length))
            Dim e As Integer = Math.Max(s, Math.Min(range.End.ToInt(), sb.Length))
            Return sb.ToString(s, e - s).Replace(ControlChars.Cr, ControlChars.CrLf)
        End Function

        ''' <summary>Removes the range. A removed paragraph mark joins its paragraph to the next
        ''' one when both sit in the same body or cell; the last mark of a cell or of the document
        ''' stays.</summary>
        Public Sub Delete(range As DocumentRange)
            Dim s As Integer = range.Start.ToInt(), e As Integer = range.End.ToInt()
            Dim paras As List(Of Para) = AllParas()
            Dim starts As New List(Of Integer)()
            Dim pos As Integer
            For Each p As Para In paras
                starts.Add(pos)
                pos += p.Length
            Next
            For k As Integer = paras.Count - 1 To 0 Step -1
                Dim p As Para = paras(k), ps As Integer = starts(k), markPos As Integer = ps + p.ContentLength
                Dim a As Integer = Math.Max(s, ps), b As Integer = Math.Min(e, markPos)
                If b > a Then
                    Dim i1 As Integer = p.SplitAt(a - ps)
                    Dim i2 As Integer = p.SplitAt(b - ps)
                    p.Runs.RemoveRange(i1, i2 - i1)
                End If
                If markPos >= s AndAlso markPos < e Then
                    Dim idx As Integer = p.Container.IndexOf(p)
                    If idx + 1 < p.Container.Count AndAlso TypeOf p.Container(idx + 1) Is Para Then
                        Dim nxt As Para = DirectCast(p.Container(idx + 1), Para)
                        p.Runs.AddRange(nxt.Runs)
                        p.Container.RemoveAt(idx + 1)
                    End If
                End If
            Next
            Owner.Touch()
        End Sub

        Public Function BeginUpdateCharacters(range As DocumentRange) As CharacterProperties
            Return New CharacterProperties With {.Range = range}
        End Function

        ''' <summary>Applies the values set on properties to the text of its range.</summary>
        Public Sub EndUpdateCharacters(properties As CharacterProperties)
            Dim s As Integer = properties.Range.Start.ToInt(), e As Integer = properties.Range.End.ToInt()
            Dim ps As Integer
            For Each p As Para In AllParas()
                Dim a As Integer = Math.Max(s, ps), b As Integer = Math.Min(e, ps + p.ContentLength)
                If b > a Then
                    Dim i1 As Integer = p.SplitAt(a - ps)
                    Dim i2 As Integer = p.SplitAt(b - ps)
                    For i As Integer = i1 To i2 - 1
                        p.Runs(i).Props.MergeFrom(properties)
                        If properties.Style IsNot Nothing Then p.Runs(i).Props.Style = properties.Style
                    Next
                End If
                ps += p.Length
            Next
            Owner.Touch()
        End Sub

        Public Function BeginUpdateParagraphs(range As DocumentRange) As ParagraphProperties
            Return New ParagraphProperties(Owner) With {.Range = range}
        End Function

        ''' <summary>Applies the values set on properties to every paragraph the range touches.</summary>
        Public Sub EndUpdateParagraphs(properties As ParagraphProperties)
            Dim s As Integer = properties.Range.Start.ToInt()
            Dim e As Integer = Math.Max(properties.Range.End.ToInt(), s + 1)
            Dim ps As Integer
            For Each p As Para In AllParas()
                If ps < e AndAlso s < ps + p.Length Then p.Props.MergeFrom(properties)
                ps += p.Length
            Next
            Owner.Touch()
        End Sub
    End Class

    Public Class Document
        Inherits SubDocument

        Private _unit As DocumentUnit = DocumentUnit.Document
        Friend Version As Integer

        Public Sub New()
            MyBase.New(Nothing)
            Sections = New SectionCollection(Me)
        End Sub

        ''' <summary>The unit lengths are read and written in.</summary>
        Public Property Unit As DocumentUnit
            Get
                Return _unit
            End Get
            Set(value As DocumentUnit)
                _unit = value
            End Set
        End Property

        Public ReadOnly Property Sections As SectionCollection
        Public ReadOnly Property ParagraphStyles As New StyleCollection(Of ParagraphStyle)()
        Public ReadOnly Property CharacterStyles As New StyleCollection(Of CharacterStyle)()

        ''' <summary>Marks the layout as out of date.</summary>
        Friend Sub Touch()
            Version += 1
        End Sub

        Friend Function ToDU(value As Single) As Single
            Return value * DUPerUnit()
        End Function

        Friend Function FromDU(value As Single) As Single
            Return value / DUPerUnit()
        End Function

        Private Function DUPerUnit() As Single
            Select Case _unit
                Case DocumentUnit.Inch : Return 300.0F
                Case DocumentUnit.Millimeter : Return 300.0F / 25.4F
                Case DocumentUnit.Point : Return 300.0F / 72.0F
                Case Else : Return 1.0F
            End Select
        End Function

        ''' <summary>Replaces the whole content, styles and page setup by the stream's.</summary>
        Friend Sub Load(stream As Stream, format As DocumentFormat)
            Clear()
            ParagraphStyles.List.Clear()
            CharacterStyles.List.Clear()
            Sections.Reset()
            If format = DocumentFormat.Rtf Then
                RtfFormat.Load(Me, stream)
            Else
                OpenXmlFormat.Load(Me, stream)
            End If
            Touch()
        End Sub

        Friend Sub Save(stream As Stream, format As DocumentFormat)
            If format = DocumentFormat.Rtf Then
                RtfFormat.Save(Me, stream)
            Else
                OpenXmlFormat.Save(Me, stream)
            End If
        End Sub

        ''' <summary>The formatting a run shows: defaults, then the paragraph style, the character
        ''' style and the run's own.</summary>
        Friend Function EffectiveFormat(p As Para, r As Run) As CharacterProperties
            Dim f As New CharacterProperties With {.FontName = "Arial", .FontSize = 10, .Bold = False, .ForeColor = Color.Black}
            If p.Props.Style IsNot Nothing Then f.MergeFrom(p.Props.Style)
            If r IsNot Nothing Then
                If r.Props.Style IsNot Nothing Then f.MergeFrom(r.Props.Style)
                f.MergeFrom(r.Props)
            End If
            Return f
        End Function

        Friend Function EffectiveAlignment(p As Para) As ParagraphAlignment
            If p.Props.Alignment.HasValue Then Return p.Props.Alignment.Value
            Return ParagraphAlignment.Left
        End Function
    End Class

#End Region

#Region "Tables"

    Public Class TableCollection
        Private ReadOnly _owner As SubDocument

        Friend Sub New(owner As SubDocument)
            _owner = owner
        End Sub

        Private Function List() As List(Of Table)
            Return _owner.Blocks.OfType(Of Table)().ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Table
            Get
                Return List()(index)
            End Get
        End Property

        Public Function Create(pos As DocumentPosition, rowCount As Integer, columnCount As Integer) As Table
            Return Create(pos, rowCount, columnCount, AutoFitBehaviorType.AutoFitToWindow)
        End Function

        ''' <summary>Inserts a table of empty cells at pos. At the start of a paragraph it goes
        ''' before the paragraph; elsewhere the paragraph is split there.</summary>
        Public Function Create(pos As DocumentPosition, rowCount As Integer, columnCount As Integer,
                               autoFitBehavior As AutoFitBehaviorType) As Table
            ' The autoFitBehavior argument is ignored. The table always spans the text width in
            ' equal columns, unlike DevExpress, which sizes columns by the behavior passed.
            Dim offset As Integer
            Dim p As Para = _owner.Locate(pos.ToInt(), offset)
            ' DevExpress allows a table inside a table cell. This stub throws when the position
            ' lies in a cell.
            If Not p.Container Is _owner.Blocks Then Throw New NotSupportedException("Tables inside tables are not supported.")
            If offset > 0 Then p = p.SplitParagraph(offset)
            Dim t As New Table(_owner.Owner) With {.Container = _owner.Blocks}
            For r As Integer = 1 To rowCount
                Dim row As New TableRow(t)
                For c As Integer = 1 To columnCount
                    row.CellList.Add(New TableCell(row))
                Next
                t.RowList.Add(row)
            Next
            _owner.Blocks.Insert(_owner.Blocks.IndexOf(p), t)
            _owner.Owner.Touch()
            Return t
        End Function
    End Class

    Public Class Table
        Friend ReadOnly Doc As Document
        Friend Container As List(Of Object)
        Friend ReadOnly RowList As New List(Of TableRow)()

        Friend Sub New(doc As Document)
            Me.Doc = doc
            Rows = New TableRowCollection(Me)
        End Sub

        Public ReadOnly Property Rows As TableRowCollection

        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
            Doc.Touch()
        End Sub
    End Class

    Public Class TableRowCollection
        Private ReadOnly _table As Table

        Friend Sub New(table As Table)
            _table = table
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As TableRow
            Get
                Return _table.RowList(index)
            End Get
        End Property

        ''' <summary>Adds an empty row after rowIndex, with that row's cells' formatting.</summary>
        Public Function InsertAfter(rowIndex As Integer) As TableRow
            Dim src As TableRow = _table.RowList(rowIndex)
            Dim row As New TableRow(_table) With {.HeightDU = src.HeightDU, .HeightRule = src.HeightRule}
            For Each c As TableCell In src.CellList
                Dim nc As New TableCell(row) With {.BackgroundColor = c.BackgroundColor}
                nc.Borders.CopyFrom(c.Borders)
                row.CellList.Add(nc)
            Next
            _table.RowList.Insert(rowIndex + 1, row)
            _table.Doc.Touch()
            Return row
        End Function
    End Class

    Public Class TableRow
        Friend ReadOnly Table As Table
        Friend ReadOnly CellList As New List(Of TableCell)()
        Friend HeightDU As Single
        Friend HeightRule As HeightType = HeightType.Auto

        Friend Sub New(table As Table)
            Me.Table = table
            Cells = New TableCellCollection(Me)
        End Sub

        Public ReadOnly Property Cells As TableCellCollection
    End Class

    Public Class TableCellCollection
        Private ReadOnly _row As TableRow

        Friend Sub New(row As TableRow)
            _row = row
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As TableCell
            Get
                Return _row.CellList(index)
            End Get
        End Property

        ''' <summary>Adds a column at the end of the table: a new last cell in every row. Returns
        ''' this row's new cell.</summary>
        Public Function Append() As TableCell
            Dim mine As TableCell = Nothing
            For Each row As TableRow In _row.Table.RowList
                Dim c As New TableCell(row)
                If row.CellList.Count > 0 Then
                    c.BackgroundColor = row.CellList(row.CellList.Count - 1).BackgroundColor
                    c.Borders.CopyFrom(row.CellList(row.CellList.Count - 1).Borders)
                End If
                row.CellList.Add(c)
                If row Is _row Then mine = c
            Next
            _row.Table.Doc.Touch()
            Return mine
        End Function
    End Class

    Public Class TableCellBorder
        Public Property LineStyle As BorderLineStyle = BorderLineStyle.Single
        Public Property LineColor As Color = Color.Black
        ''' <summary>In points.</summary>
        Public Property LineThickness As Single = 0.5F
    End Class

    Public Class TableCellBorders
        Public ReadOnly Property LeftBorder As New TableCellBorder()
        Public ReadOnly Property TopBorder As New TableCellBorder()
        Public ReadOnly Property RightBorder As New TableCellBorder()
        Public ReadOnly Property BottomBorder As New TableCellBorder()

        Friend Function All() As TableCellBorder()
            Return {TopBorder, LeftBorder, BottomBorder, RightBorder}
        End Function

        Friend Sub CopyFrom(o As TableCellBorders)
            Dim mine As TableCellBorder() = All(), theirs As TableCellBorder() = o.All()
            For i As Integer = 0 To 3
                mine(i).LineStyle = theirs(i).LineStyle
                mine(i).LineColor = theirs(i).LineColor
                mine(i).LineThickness = theirs(i).LineThickness
            Next
        End Sub
    End Class

    Public Class TableCell
        Friend ReadOnly Row As TableRow
        Friend ReadOnly Blocks As New List(Of Object)()

        Friend Sub New(row As TableRow)
            Me.Row = row
            Blocks.Add(New Para(row.Table.Doc, Blocks))
        End Sub

        ''' <summary>Color.Empty is no shading.</summary>
        Public Property BackgroundColor As Color = Color.Empty
        Public ReadOnly Property Borders As New TableCellBorders()

        ''' <summary>The row's height, in the document's unit.</summary>
        Public Property Height As Single
            Get
                Return Row.Table.Doc.FromDU(Row.HeightDU)
            End Get
            Set(value As Single)
                Row.HeightDU = Row.Table.Doc.ToDU(value)
                Row.Table.Doc.Touch()
            End Set
        End Property

        Public Property HeightType As HeightType
            Get
                Return Row.HeightRule
            End Get
            Set(value As HeightType)
                Row.HeightRule = value
                Row.Table.Doc.Touch()
            End Set
        End Property

        Public ReadOnly Property Range As DocumentRange
            Get
                Dim paras As New List(Of Para)()
                SubDocument.Collect(Blocks, paras)
                Dim start As Integer = Row.Table.Doc.StartOf(paras(0))
                Return New DocumentRange(start, paras.Sum(Function(p) p.Length))
            End Get
        End Property
    End Class

#End Region

#Region "Sections"

    Public Class SectionCollection
        Private ReadOnly _doc As Document
        Private ReadOnly _list As New List(Of Section)()

        Friend Sub New(doc As Document)
            _doc = doc
            Reset()
        End Sub

        Friend Sub Reset()
            _list.Clear()
            _list.Add(New Section(_doc))
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                Return _list(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property
    End Class

    ''' <summary>Page size and margins are kept in document units; Letter with 1 inch margins at first.</summary>
    Public Class Section
        Friend ReadOnly Doc As Document
        Friend PageW As Single = 2550, PageH As Single = 3300
        Friend PaperKindValue As DevExpress.Drawing.Printing.DXPaperKind = DevExpress.Drawing.Printing.DXPaperKind.Letter
        Friend MarginL As Single = 300, MarginR As Single = 300, MarginT As Single = 300, MarginB As Single = 300
        Friend Footer As SubDocument

        Friend Sub New(doc As Document)
            Me.Doc = doc
            Page = New SectionPage(Me)
            Margins = New SectionMargins(Me)
        End Sub

        Public ReadOnly Property Page As SectionPage
        Public ReadOnly Property Margins As SectionMargins
        Public Property DifferentFirstPage As Boolean

        ''' <summary>The footer, made empty the first time.</summary>
        Public Function BeginUpdateFooter() As SubDocument
            If Footer Is Nothing Then Footer = New SubDocument(Doc)
            Return Footer
        End Function

        Public Sub EndUpdateFooter(footer As SubDocument)
            Doc.Touch()
        End Sub

        ''' <summary>Shares the previous section's footer.</summary>
        Public Sub LinkFooterToPrevious()
            For i As Integer = 1 To Doc.Sections.Count - 1
                If Doc.Sections(i) Is Me Then Footer = Doc.Sections(i - 1).Footer
            Next
        End Sub

        Friend Function HasFooter() As Boolean
            Return Footer IsNot Nothing AndAlso Footer.TotalLength() > 1
        End Function
    End Class

    Public Class SectionPage
        Private ReadOnly _s As Section

        Friend Sub New(s As Section)
            _s = s
        End Sub

        Public Property Width As Single
            Get
                Return _s.Doc.FromDU(_s.PageW)
            End Get
            Set(value As Single)
                _s.PageW = _s.Doc.ToDU(value)
                _s.Doc.Touch()
            End Set
        End Property

        Public Property Height As Single
            Get
                Return _s.Doc.FromDU(_s.PageH)
            End Get
            Set(value As Single)
                _s.PageH = _s.Doc.ToDU(value)
                _s.Doc.Touch()
            End Set
        End Property

        ''' <summary>Setting it sets the page size (portrait).</summary>
        Public Property PaperKind As DevExpress.Drawing.Printing.DXPaperKind
            Get
                Return _s.PaperKindValue
            End Get
            Set(value As DevExpress.Drawing.Printing.DXPaperKind)
                _s.PaperKindValue = value
                ' Any kind other than A4 gets Letter size here, unlike DevExpress, which sets the
                ' page size that belongs to each paper kind.
                If value = DevExpress.Drawing.Printing.DXPaperKind.A4 Then
                    _s.PageW = 210 * 300 / 25.4F
                    _s.PageH = 297 * 300 / 25.4F
                Else
                    _s.PageW = 2550
                    _s.PageH = 3300
                End If
                _s.Doc.Touch()
            End Set
        End Property
    End Class

    Public Class SectionMargins
        Private ReadOnly _s As Section

        Friend Sub New(s As Section)
            _s = s
        End Sub

        Public Property Left As Single
            Get
                Return _s.Doc.FromDU(_s.MarginL)
            End Get
            Set(value As Single)
                _s.MarginL = _s.Doc.ToDU(value)
                _s.Doc.Touch()
            End Set
        End Property

        Public Property Right As Single
            Get
                Return _s.Doc.FromDU(_s.MarginR)
            End Get
            Set(value As Single)
                _s.MarginR = _s.Doc.ToDU(value)
                _s.Doc.Touch()
            End Set
        End Property

        Public Property Top As Single
            Get
                Return _s.Doc.FromDU(_s.MarginT)
            End Get
            Set(value As Single)
                _s.MarginT = _s.Doc.ToDU(value)
                _s.Doc.Touch()
            End Set
        End Property

        Public Property Bottom As Single
            Get
                Return _s.Doc.FromDU(_s.MarginB)
            End Get
            Set(value As Single)
                _s.MarginB = _s.Doc.ToDU(value)
                _s.Doc.Touch()
            End Set
        End Property
    End Class

#End Region

#Region "Pictures and fields"

    Public Class DocumentImageSource
        Friend Data As ImageData

        Public Shared Function FromFile(fileName As String) As DocumentImageSource
            Return New DocumentImageSource With {.Data = ImageData.FromFile(fileName)}
        End Function
    End Class

    Public Class DocumentImageCollection
        Private ReadOnly _owner As SubDocument

        Friend Sub New(owner As SubDocument)
            _owner = owner
        End Sub

        ''' <summary>An inline picture at pos, at its own size.</summary>
        Public Function Insert(pos As DocumentPosition, source As DocumentImageSource) As DocumentImage
            Dim r As New Run With {.Image = source.Data, .ImageSize = source.Data.NaturalSize()}
            _owner.InsertSpecialRun(pos, r)
            Return New DocumentImage(_owner.Owner, r)
        End Function

        Public Function Append(source As DocumentImageSource) As DocumentImage
            Return Insert(_owner.CreatePosition(_owner.TotalLength()), source)
        End Function
    End Class

    Public Class DocumentImage
        Private ReadOnly _doc As Document
        Private ReadOnly _run As Run

        Friend Sub New(doc As Document, run As Run)
            _doc = doc
            _run = run
        End Sub

        ''' <summary>In the document's unit.</summary>
        Public Property Size As SizeF
            Get
                Return New SizeF(_doc.FromDU(_run.ImageSize.Width), _doc.FromDU(_run.ImageSize.Height))
            End Get
            Set(value As SizeF)
                _run.ImageSize = New SizeF(_doc.ToDU(value.Width), _doc.ToDU(value.Height))
                _doc.Touch()
            End Set
        End Property
    End Class

    ''' <summary>A picture in a footer; it is kept inline at its place in the text.</summary>
    Public Class Shape
        Public Property Offset As PointF
    End Class

    Public Class ShapeCollection
        Private ReadOnly _owner As SubDocument

        Friend Sub New(owner As SubDocument)
            _owner = owner
        End Sub

        Public Function InsertPicture(pos As DocumentPosition, source As DocumentImageSource) As Shape
            ' This stub places the picture inline in the text and returns a Shape whose Offset
            ' changes nothing. DevExpress adds a floating shape placed by that offset.
            _owner.Images.Insert(pos, source)
            Return New Shape()
        End Function
    End Class

    Public Class Field
    End Class

    ''' <summary>Fields are worked out when the pages are laid out (PAGE gives the page number).</summary>
    Public Class FieldCollection
        Private ReadOnly _owner As SubDocument

        Friend Sub New(owner As SubDocument)
            _owner = owner
        End Sub

        Public Function Create(pos As DocumentPosition, code As String) As Field
            _owner.InsertSpecialRun(pos, New Run With {.FieldCode = code})
            Return New Field()
        End Function

        ''' <summary>
        ''' Does nothing in this stub, where field results come from the layout. In DevExpress this
        ''' call recalculates the results of the collection's fields.
        ''' </summary>
        Public Sub Update()
        End Sub
    End Class

#End Region

End Namespace
