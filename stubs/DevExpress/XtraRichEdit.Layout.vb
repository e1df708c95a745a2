' Stand-in for the DevExpress RichEdit document engine, written for this project. It holds only
' the members the program calls, written from the way its callers use them (never recalled or
' looked up). This file: DevExpress.XtraRichEdit.API.Layout, the pages of a document. Text is
' wrapped at word ends with GDI+ measurements; a line or a table row that does not fit goes to
' the next page. Each page keeps what it draws, in document units (1/300 inch), so the same pages
' serve the RichEditControl, the print preview and the printer.

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit.API.Native

Namespace DevExpress.XtraRichEdit.API.Layout

    ''' <summary>
    ''' Lays out the whole document from the first section's page size, margins and footer, using
    ''' them for every page, whereas the real RichEdit layout gives each section its own page
    ''' settings.
    ''' </summary>
    Public Class FixedRange
        Friend Sub New(start As Integer, length As Integer)
            Me.Start = start
            Me.Length = length
        End Sub

        Public ReadOnly Property Start As Integer
        Public ReadOnly Property Length As Integer
    End Class

    Public Class LayoutPageArea
        Friend Sub New(range As FixedRange)
            Me.Range = range
        End Sub

        Public ReadOnly Property Range As FixedRange
    End Class

    Public Class LayoutPageAreaCollection
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of LayoutPageArea)

        Friend Sub New(list As IList(Of LayoutPageArea))
            MyBase.New(list)
        End Sub
    End Class

    ''' <summary>One page: its text range (one page area) and what it draws.</summary>
    Public Class LayoutPage
        Friend ReadOnly Items As New List(Of DrawItem)()
        Friend Width, Height As Single
        Friend RangeStart As Integer = -1, RangeEnd As Integer

        Public Property Index As Integer

        Public ReadOnly Property PageAreas As LayoutPageAreaCollection
            Get
                Dim s As Integer = Math.Max(RangeStart, 0)
                Return New LayoutPageAreaCollection({New LayoutPageArea(New FixedRange(s, RangeEnd - s))})
            End Get
        End Property

        ''' <summary>Draws the page with its top left corner at the origin, scale pixels to a document unit.</summary>
        Friend Sub Draw(g As Graphics, scale As Single)
            Dim state As GraphicsState = g.Save()
            g.ScaleTransform(scale, scale)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            g.FillRectangle(Brushes.White, 0, 0, Width, Height)
            For Each it As DrawItem In Items
                Select Case it.Kind
                    Case DrawKind.Fill
                        Using b As New SolidBrush(it.Color)
                            g.FillRectangle(b, it.X, it.Y, it.W, it.H)
                        End Using
                    Case DrawKind.Line
                        Using p As New Pen(it.Color, it.H)
                            g.DrawLine(p, it.X, it.Y, it.X + it.W, it.Y)
                        End Using
                    Case DrawKind.VLine
                        Using p As New Pen(it.Color, it.W)
                            g.DrawLine(p, it.X, it.Y, it.X, it.Y + it.H)
                        End Using
                    Case DrawKind.Picture
                        g.DrawImage(it.Image, it.X, it.Y, it.W, it.H)
                    Case Else
                        Using b As New SolidBrush(it.Color)
                            g.DrawString(it.Text, it.Font, b, it.X, it.Y, Layouter.Format)
                        End Using
                End Select
            Next
            g.Restore(state)
        End Sub
    End Class

    ''' <summary>The pages of a document, laid out again whenever the document has changed.</summary>
    Public Class DocumentLayout
        Private ReadOnly _doc As Document
        Private _pages As List(Of LayoutPage)
        Private _version As Integer = -1

        Friend Sub New(doc As Document)
            _doc = doc
        End Sub

        Friend Function Pages() As List(Of LayoutPage)
            If _pages Is Nothing OrElse _version <> _doc.Version Then
                _pages = New Layouter(_doc).Run()
                _version = _doc.Version
            End If
            Return _pages
        End Function

        ''' <summary>Nothing past the last page.</summary>
        Public Function GetPage(pageIndex As Integer) As LayoutPage
            Dim p As List(Of LayoutPage) = Pages()
            If pageIndex < 0 OrElse pageIndex >= p.Count Then Return Nothing
            Return p(pageIndex)
        End Function
    End Class

    Friend Enum DrawKind
        Text
        Fill
        Line
        VLine
        Picture
    End Enum

    Friend Class DrawItem
        Friend Kind As DrawKind
        Friend X, Y, W, H As Single
        Friend Text As String
        Friend Font As Font
        Friend Color As Color
        Friend Image As Image
        Friend Ascent As Single

        Friend Function Moved(dx As Single, dy As Single) As DrawItem
            Dim c As DrawItem = DirectCast(MemberwiseClone(), DrawItem)
            c.X += dx
            c.Y += dy
            Return c
        End Function
    End Class

    Friend Class LineBox
        Friend ReadOnly Items As New List(Of DrawItem)()
        Friend Width, Ascent, Descent As Single
        Friend Start, Length As Integer

        Friend ReadOnly Property Height As Single
            Get
                Return Ascent + Descent
            End Get
        End Property
    End Class

    Friend Class Layouter
        Friend Shared ReadOnly Format As StringFormat = MakeFormat()
        Private Shared ReadOnly _g As Graphics = Graphics.FromImage(New Bitmap(1, 1))
        Private Shared ReadOnly _fonts As New Dictionary(Of String, Font)()
        Private Shared ReadOnly _widths As New Dictionary(Of String, Single)()
        Private Shared ReadOnly _words As New Regex("\S*\s*")
        Private Const CellPad As Single = 22.5F

        Private ReadOnly _doc As Document
        Private ReadOnly _sec As Section
        Private ReadOnly _pages As New List(Of LayoutPage)()
        Private _page As LayoutPage
        Private _y, _top, _bottom, _left, _width As Single

        Friend Sub New(doc As Document)
            _doc = doc
            _sec = doc.Sections(0)
        End Sub

        Private Shared Function MakeFormat() As StringFormat
            Dim f As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
            f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoWrap
            Return f
        End Function

        ''' <summary>A font whose size is in document units (GDI pixels of the page's world).</summary>
        Private Shared Function GetFont(cp As CharacterProperties) As Font
            Dim style As FontStyle = FontStyle.Regular
            ' Bold is the only character style that reaches the font here; the real RichEdit also
            ' draws italic, underlined and struck-out text.
            If cp.Bold.GetValueOrDefault() Then style = style Or FontStyle.Bold
            Dim size As Single = Math.Max(cp.FontSize.GetValueOrDefault(10), 1) * 300.0F / 72.0F
            Dim key As String = cp.FontName & "|" & size & "|" & CInt(style)
            Dim f As Font = Nothing
            If Not _fonts.TryGetValue(key, f) Then
                f = New Font(cp.FontName, size, style, GraphicsUnit.Pixel)
                _fonts(key) = f
            End If
            Return f
        End Function

        Private Shared Function Measure(text As String, f As Font) As Single
            Dim key As String = f.Name & "|" & f.Size & "|" & CInt(f.Style) & "|" & text
            Dim w As Single
            If Not _widths.TryGetValue(key, w) Then
                w = _g.MeasureString(text, f, PointF.Empty, Format).Width
                _widths(key) = w
            End If
            Return w
        End Function

        Private Shared Function AscentOf(f As Font) As Single
            Return f.Size * f.FontFamily.GetCellAscent(f.Style) / f.FontFamily.GetEmHeight(f.Style)
        End Function

        Friend Function Run() As List(Of LayoutPage)
            _left = _sec.MarginL
            _width = Math.Max(_sec.PageW - _sec.MarginL - _sec.MarginR, 50)
            _top = _sec.MarginT
            _bottom = _sec.PageH - _sec.MarginB
            Dim footerTop As Single = 0
            If _sec.HasFooter() Then
                ' The footer ends half an inch above the page's edge (less when the bottom margin is
                ' smaller), and the text stops above it.
                footerTop = _sec.PageH - Math.Min(150, _sec.MarginB) - BlockHeight(_sec.Footer.Blocks, 1)
                _bottom = Math.Min(_bottom, footerTop - 30)
            End If
            If _bottom - _top < 300 Then _bottom = _top + 300
            NewPage()
            Dim pos As Integer
            For Each b As Object In _doc.Blocks
                If TypeOf b Is Para Then
                    pos = PlacePara(DirectCast(b, Para), pos)
                Else
                    pos = PlaceTable(DirectCast(b, Table), pos)
                End If
            Next
            If _sec.HasFooter() Then
                For Each pg As LayoutPage In _pages
                    Dim y As Single = footerTop
                    For Each p As Para In _sec.Footer.Blocks.OfType(Of Para)()
                        For Each ln As LineBox In BuildLines(p, _width, 0, pg.Index + 1)
                            For Each it As DrawItem In ln.Items
                                pg.Items.Add(it.Moved(_left, y))
                            Next
                            y += ln.Height
                        Next
                    Next
                Next
            End If
            Return _pages
        End Function

        Private Sub NewPage()
            _page = New LayoutPage With {.Index = _pages.Count, .Width = _sec.PageW, .Height = _sec.PageH}
            _pages.Add(_page)
            _y = _top
        End Sub

        Private Sub Mark(start As Integer, length As Integer)
            If _page.RangeStart < 0 Then _page.RangeStart = start
            _page.RangeEnd = start + length
        End Sub

        Private Function PlacePara(p As Para, pos As Integer) As Integer
            For Each ln As LineBox In BuildLines(p, _width, pos, 0)
                If _y + ln.Height > _bottom AndAlso _page.RangeStart >= 0 Then NewPage()
                For Each it As DrawItem In ln.Items
                    _page.Items.Add(it.Moved(_left, _y))
                Next
                Mark(ln.Start, ln.Length)
                _y += ln.Height
            Next
            Dim bb As ParagraphBorder = p.Props.BottomBorderOrNothing
            If bb IsNot Nothing AndAlso bb.LineStyle <> BorderLineStyle.None Then
                Dim w As Single = bb.LineWidth * 300 / 72, x As Single = _left + p.Props.LeftIndentDU.GetValueOrDefault()
                _page.Items.Add(New DrawItem With {.Kind = DrawKind.Line, .X = x, .Y = _y + 8 + w / 2, .W = _left + _width - x, .H = w, .Color = bb.LineColor})
                If bb.LineStyle = BorderLineStyle.Double Then _page.Items.Add(New DrawItem With {.Kind = DrawKind.Line, .X = x, .Y = _y + 8 + w * 2.5F, .W = _left + _width - x, .H = w, .Color = bb.LineColor})
                _y += 16 + If(bb.LineStyle = BorderLineStyle.Double, w * 3, w)
            End If
            Return pos + p.Length
        End Function

        ''' <summary>Height of paragraphs laid out in the full width (used for the footer).</summary>
        Private Function BlockHeight(blocks As List(Of Object), pageNo As Integer) As Single
            Dim h As Single
            For Each p As Para In blocks.OfType(Of Para)()
                For Each ln As LineBox In BuildLines(p, _width, 0, pageNo)
                    h += ln.Height
                Next
            Next
            Return h
        End Function

        Private Function PlaceTable(t As Table, pos As Integer) As Integer
            For Each row As TableRow In t.RowList
                Dim n As Integer = row.CellList.Count
                If n = 0 Then Continue For
                ' Every cell in a row gets an equal share of the text width here, whereas the real
                ' RichEdit sizes columns from the table's and cells' width settings.
                Dim cw As Single = _width / n
                Dim cellLines As New List(Of List(Of LineBox))()
                Dim rowH As Single = 0, rowStart As Integer = pos
                For Each cell As TableCell In row.CellList
                    Dim lines As New List(Of LineBox)()
                    Dim h As Single = 0
                    For Each p As Para In cell.Blocks.OfType(Of Para)()
                        For Each ln As LineBox In BuildLines(p, cw - 2 * CellPad, pos, 0)
                            lines.Add(ln)
                            h += ln.Height
                        Next
                        pos += p.Length
                    Next
                    cellLines.Add(lines)
                    rowH = Math.Max(rowH, h + 6)
                Next
                If row.HeightRule = HeightType.AtLeast Then
                    rowH = Math.Max(rowH, row.HeightDU)
                End If
                ' A row that does not fit moves whole to the next page, whereas the real RichEdit
                ' can break a row across pages by default.
                If _y + rowH > _bottom AndAlso _page.RangeStart >= 0 Then NewPage()
                For c As Integer = 0 To n - 1
                    Dim cell As TableCell = row.CellList(c)
                    Dim x As Single = _left + c * cw
                    If Not cell.BackgroundColor.IsEmpty AndAlso cell.BackgroundColor.A > 0 Then
                        _page.Items.Add(New DrawItem With {.Kind = DrawKind.Fill, .X = x, .Y = _y, .W = cw, .H = rowH, .Color = cell.BackgroundColor})
                    End If
                    Dim y As Single = _y + 3
                    For Each ln As LineBox In cellLines(c)
                        For Each it As DrawItem In ln.Items
                            _page.Items.Add(it.Moved(x + CellPad, y))
                        Next
                        y += ln.Height
                    Next
                    AddBorder(cell.Borders.TopBorder, x, _y, cw, True)
                    AddBorder(cell.Borders.BottomBorder, x, _y + rowH, cw, True)
                    AddBorder(cell.Borders.LeftBorder, x, _y, rowH, False)
                    AddBorder(cell.Borders.RightBorder, x + cw, _y, rowH, False)
                Next
                Mark(rowStart, pos - rowStart)
                _y += rowH
            Next
            Return pos
        End Function

        Private Sub AddBorder(b As TableCellBorder, x As Single, y As Single, length As Single, horizontal As Boolean)
            If b.LineStyle = BorderLineStyle.None Then Return
            Dim w As Single = Math.Max(b.LineThickness, 0.25F) * 300 / 72
            If horizontal Then
                _page.Items.Add(New DrawItem With {.Kind = DrawKind.Line, .X = x, .Y = y, .W = length, .H = w, .Color = b.LineColor})
            Else
                _page.Items.Add(New DrawItem With {.Kind = DrawKind.VLine, .X = x, .Y = y, .W = w, .H = length, .Color = b.LineColor})
            End If
        End Sub

        ''' <summary>Wraps a paragraph into lines of the given width; items are placed relative to
        ''' the line's top left corner. pageNo is the value of a PAGE field.</summary>
        Private Function BuildLines(p As Para, width As Single, pos As Integer, pageNo As Integer) As List(Of LineBox)
            Dim lines As New List(Of LineBox)()
            Dim indent As Single = p.Props.LeftIndentDU.GetValueOrDefault()
            Dim avail As Single = Math.Max(width - indent, 20)
            Dim cur As New LineBox With {.Start = pos}
            Dim at As Integer = pos
            For Each r As Run In p.Runs
                Dim cp As CharacterProperties = _doc.EffectiveFormat(p, r)
                If r.Image IsNot Nothing Then
                    Dim w As Single = r.ImageSize.Width, h As Single = r.ImageSize.Height
                    If cur.Width + w > avail AndAlso cur.Items.Count > 0 Then cur = NextLine(lines, cur, at)
                    cur.Items.Add(New DrawItem With {.Kind = DrawKind.Picture, .X = cur.Width, .W = w, .H = h, .Image = r.Image.GetImage(), .Ascent = h})
                    cur.Width += w
                    cur.Ascent = Math.Max(cur.Ascent, h)
                    at += 1
                    Continue For
                End If
                Dim f As Font = GetFont(cp)
                Dim asc As Single = AscentOf(f), desc As Single = f.GetHeight(_g) - AscentOf(f)
                Dim text As String = r.Text
                ' Only a PAGE field gets a result here, and any other field code draws nothing;
                ' the real RichEdit also shows the results of other fields, such as NUMPAGES.
                If r.FieldCode IsNot Nothing Then text = If(r.FieldCode.Trim().ToUpperInvariant() = "PAGE", Math.Max(pageNo, 1).ToString(), "")
                For Each m As Match In _words.Matches(text)
                    If m.Length = 0 Then Continue For
                    ' Text of one font on a line is measured as a whole, so the spaces between
                    ' words count as they are drawn.
                    Dim last As DrawItem = If(cur.Items.Count > 0, cur.Items(cur.Items.Count - 1), Nothing)
                    Dim merge As Boolean = last IsNot Nothing AndAlso last.Kind = DrawKind.Text AndAlso last.Font Is f AndAlso last.Color = cp.ForeColor.Value
                    Dim endX As Single = If(merge, last.X + Measure(last.Text & m.Value.TrimEnd(), f), cur.Width + Measure(m.Value.TrimEnd(), f))
                    If endX > avail AndAlso cur.Items.Count > 0 Then
                        cur = NextLine(lines, cur, If(r.FieldCode Is Nothing, at + m.Index, at))
                        merge = False
                    End If
                    If merge Then
                        last.Text &= m.Value
                        last.W = Measure(last.Text, f)
                        cur.Width = last.X + last.W
                    Else
                        Dim tw As Single = Measure(m.Value, f)
                        cur.Items.Add(New DrawItem With {.Kind = DrawKind.Text, .X = cur.Width, .W = tw, .Text = m.Value, .Font = f, .Color = cp.ForeColor.Value, .Ascent = asc})
                        cur.Width += tw
                    End If
                    cur.Ascent = Math.Max(cur.Ascent, asc)
                    cur.Descent = Math.Max(cur.Descent, desc)
                Next
                at += r.Length
            Next
            If cur.Ascent = 0 AndAlso cur.Descent = 0 Then
                Dim f As Font = GetFont(_doc.EffectiveFormat(p, Nothing))
                cur.Ascent = AscentOf(f)
                cur.Descent = f.GetHeight(_g) - cur.Ascent
            End If
            cur.Length = at + 1 - cur.Start
            lines.Add(cur)
            Dim align As ParagraphAlignment = _doc.EffectiveAlignment(p)
            For Each ln As LineBox In lines
                Dim used As Single = 0
                For Each it As DrawItem In ln.Items
                    used = it.X + If(it.Kind = DrawKind.Text, Measure(it.Text.TrimEnd(), it.Font), it.W)
                Next
                Dim dx As Single = indent
                ' Centering is the only alignment that shifts a line here, so right-aligned and
                ' justified paragraphs come out left-aligned, unlike in the real RichEdit.
                If align = ParagraphAlignment.Center Then dx += (avail - used) / 2
                For Each it As DrawItem In ln.Items
                    it.X += dx
                    it.Y = ln.Ascent - it.Ascent
                Next
            Next
            Return lines
        End Function

        Private Shared Function NextLine(lines As List(Of LineBox), cur As LineBox, at As Integer) As LineBox
            cur.Length = at - cur.Start
            If cur.Ascent = 0 Then cur.Ascent = 1
            lines.Add(cur)
            Return New LineBox With {.Start = at}
        End Function
    End Class

    ''' <summary>Shows pages one under the other, scaled to the width (at most 100 %).</summary>
    Friend Class PageView
        Inherits ScrollableControl

        Private _pages As New List(Of LayoutPage)()
        Private Const Gap As Integer = 16

        Friend Sub New()
            DoubleBuffered = True
            AutoScroll = True
            BackColor = Color.DarkGray
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Friend Property Pages As List(Of LayoutPage)
            Get
                Return _pages
            End Get
            Set(value As List(Of LayoutPage))
                _pages = If(value, New List(Of LayoutPage)())
                UpdateScroll()
                Invalidate()
            End Set
        End Property

        Private Function PageScale() As Single
            If _pages.Count = 0 Then Return 1
            Dim fit As Single = (ClientSize.Width - 2 * Gap - SystemInformation.VerticalScrollBarWidth) / _pages(0).Width
            Return Math.Max(0.05F, Math.Min(96.0F / 300.0F, fit))
        End Function

        Private Sub UpdateScroll()
            Dim s As Single = PageScale(), h As Integer = Gap, w As Integer = 0
            For Each p As LayoutPage In _pages
                h += CInt(p.Height * s) + Gap
                w = Math.Max(w, CInt(p.Width * s) + 2 * Gap)
            Next
            AutoScrollMinSize = New Size(w, h)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateScroll()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim s As Single = PageScale()
            Dim y As Single = Gap + AutoScrollPosition.Y
            For Each p As LayoutPage In _pages
                Dim h As Single = p.Height * s, w As Single = p.Width * s
                Dim x As Single = Math.Max(Gap, (ClientSize.Width - w) / 2) + AutoScrollPosition.X
                If y + h >= 0 AndAlso y <= ClientSize.Height Then
                    e.Graphics.FillRectangle(Brushes.DimGray, x + 4, y + 4, w, h)
                    Dim state As GraphicsState = e.Graphics.Save()
                    e.Graphics.TranslateTransform(x, y)
                    p.Draw(e.Graphics, s)
                    e.Graphics.Restore(state)
                End If
                y += h + Gap
            Next
        End Sub
    End Class

End Namespace
