Option Explicit On
Option Infer Off

''' <summary>
''' Builds one HTML gallery page of stash pictures from the materials database and writes it to
''' gallery.html. GenerateCatalogHTML starts the page in the module-level string. It then calls one
''' loader, or all seven in a fixed order. Each loader reads a whole table, filters its rows by the
''' view setting and the global udtShow filters, and appends table cells that each hold a resized
''' img tag and a caption. The loaders share the page only through the ByRef string, keep their own
''' cell counters, and write the global gsStashType and their category's global record as they go.
''' The footer is added last, and the string is written to disk in one call.
''' </summary>
Module modImageGallery
    ''' <summary>
    ''' Holds the page while it is built. GenerateCatalogHTML resets it on each call and hands it to
    ''' the loaders by reference.
    ''' </summary>
    Private sBodyText As String

    ''' <summary>
    ''' Builds the whole gallery page in sBodyText and writes it to Contents\HTML\gallery.html under
    ''' gsSystemPath. sStashType picks one loader or, for "All", all seven. sWidth picks the
    ''' stylesheet, while sView and sSize pass unchanged to the loaders.
    ''' </summary>
    Friend Sub GenerateCatalogHTML(ByVal sStashType As String, ByVal sView As String, ByVal sSize As String, ByVal sWidth As String)
        'PURPOSE: Generate final material catalog in HTML Format
        Dim oExportStream As IO.StreamWriter

        ' This is cleared first because sBodyText is module-level and would otherwise still hold
        ' the page from an earlier call.
        sBodyText = ""
        ' Most head pieces are appended without vbCrLf, so their tags run together on one line of
        ' the file; only pieces that end in vbCrLf start a new line, which changes the file's
        ' layout but not how the page renders.
        sBodyText &= "<!doctype html>" & vbCrLf
        sBodyText &= "<html>"
        sBodyText &= "<head>"
        sBodyText &= "<title>Image Gallery</title>"
        ' Asks Internet Explorer to render in its newest document mode rather than a compatibility
        ' mode.
        sBodyText &= "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        ' The declared charset matches the writer below, which encodes UTF-8 by default.
        sBodyText &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf

        ' Only these three values link a stylesheet; any other sWidth leaves the page without one.
        Select Case sWidth
            Case "Wide"
                ' The link is relative, so the css folder has to sit beside gallery.html in
                ' Contents\HTML.
                sBodyText &= "<link rel=""stylesheet"" type=""text/css"" href=""css/wide.css"" />"
            Case "Medium"
                sBodyText &= "<link rel=""stylesheet"" type=""text/css"" href=""css/medium.css"" />"
            Case "Narrow"
                sBodyText &= "<link rel=""stylesheet"" type=""text/css"" href=""css/narrow.css"" />"
        End Select
        ' The head is closed only after the optional stylesheet link, so whichever link was chosen
        ' above always lands inside the head element.
        sBodyText &= "</head>"
        sBodyText &= "<body>"
        ' The table opened here receives the header row and then every loader's rows, so the
        ' loaders append only tr and td markup and never open a table of their own.
        sBodyText &= "<table>"
        sBodyText &= "<tr>" & vbCrLf
        ' The header cell spans four columns, while picture rows hold two cells each.
        sBodyText &= "<td class=""textHeader"" colspan=""4"">" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        ' The heading text is a fixed literal that no argument changes, so a one-category page
        ' shows the same heading as the All page.
        sBodyText &= "<div class=""textHeader"" colspan=""2"">Stitch-n-Stash Image Gallery</div>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        ' An unmatched sStashType appends nothing, which leaves a page with only the header and
        ' the footer.
        Select Case sStashType
            ' The order of these calls is the order of the sections on the page, since each loader
            ' appends directly after the last.
            Case "All"
                ' sView and sSize reach every loader unchanged, so each section uses the same
                ' activity rule and thumbnail size, while the column filters each loader applies
                ' come from the global udtShow rather than from parameters.
                LoadFabricImages(sBodyText, sView, sSize)
                LoadNotionsImages(sBodyText, sView, sSize)
                LoadEmbroideryImages(sBodyText, sView, sSize)
                LoadEquipmentImages(sBodyText, sView, sSize)
                LoadPatternImages(sBodyText, sView, sSize)
                LoadPublicationImages(sBodyText, sView, sSize)
                LoadProjectImages(sBodyText, sView, sSize)
            ' Each single-category case calls the same loader the All case uses for that section,
            ' so its cells match that section of an All page built from the same data and filters.
            Case "Fabrics"
                LoadFabricImages(sBodyText, sView, sSize)
            Case "Notions"
                LoadNotionsImages(sBodyText, sView, sSize)
            Case "Embroidery"
                LoadEmbroideryImages(sBodyText, sView, sSize)
            Case "Equipment"
                LoadEquipmentImages(sBodyText, sView, sSize)
            Case "Patterns"
                LoadPatternImages(sBodyText, sView, sSize)
            ' The Publications key runs LoadPublicationImages, which reads the Books table.
            Case "Publications"
                LoadPublicationImages(sBodyText, sView, sSize)
            Case "Projects"
                LoadProjectImages(sBodyText, sView, sSize)
        End Select

        ' The footer goes into a second table appended after whatever the loaders wrote, so it
        ' always follows the last picture row.
        sBodyText &= "<table>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        ' The footer text is a fixed literal with nothing filled in from the data.
        sBodyText &= "<div class=""textFooter"">Copyright: 1995-Present BrivoMex Software, Inc.  All rights reserved.</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "</table>" & vbCrLf
        sBodyText &= "</body>"
        sBodyText &= "</html>"

        ' False overwrites any earlier gallery.html instead of appending to it.
        oExportStream = New IO.StreamWriter(gsSystemPath & "\Contents\HTML\gallery.html", False)

        With oExportStream
            Try
                ' WriteLine adds one line break after the whole page. The writer is created before
                ' the Try, so if the Contents\HTML folder is missing its constructor throws, and
                ' the exception goes to the caller without reaching this Finally.
                .WriteLine(sBodyText)
            Finally
                ' Dispose flushes and closes the file even when the write throws, so the handle is
                ' released either way.
                .Dispose()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Appends the Fabrics picture cells to sBodyText. The parameter is ByRef so the markup reaches
    ''' the caller's string; with ByVal, everything added here would be lost. A row is used when
    ''' sView is "Show All", or "Show Active Only" and the row is active, and when its Construction
    ''' and ColorFamily match the udtShow filters or those filters are "All". Each row can give up
    ''' to two cells, from Image1 and Image2.
    ''' </summary>
    Friend Sub LoadFabricImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' Each loader builds its own connection object from the global gsMaterialsData, so under
        ' All the seven sections are read through seven separate connection objects.
        Dim oCN As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sCmd As String
        ' dt receives the whole result once, and after Fill its rows are held in memory, so the
        ' loop below reads nothing more from the database.
        Dim dt As DataTable = New DataTable
        Dim row As DataRow
        ' sFilname holds only a file name relative to sPath, whether it came from the row or is
        ' the placeholder; every path below is sPath joined to it.
        Dim sFilname As String
        Dim sPath As String = ""
        ' iIndex has to start at 0 so that it matches the first row the loop supplies.
        Dim iIndex As Integer = 0
        ' iCount is local to this loader, so pairing starts again in every category, and each
        ' category's first picture always opens a new row.
        Dim iCount As Integer = 0
        ' dblRatio divides both the width and the height, so each tag keeps the picture's
        ' proportions.
        Dim dblRatio As Double
        ' iSize stays 0 unless sSize is "Small", "Medium" or "Large"; only those three values are
        ' expected.
        Dim iSize As Integer = 0

        ' The global gsStashType is written before GetReportsFilePath runs, as in every loader.
        gsStashType = "Fabrics"

        ' sPath starts empty and is handed to GetReportsFilePath; every file test and img src
        ' below joins whatever sPath holds afterwards to the file name.
        GetReportsFilePath(sPath)

        ' sSize sets the longest side, in pixels, that a thumbnail may have: 64, 128 or 256.
        Select Case sSize
            Case "Small"
                iSize = 64
            Case "Medium"
                iSize = 128
            Case "Large"
                iSize = 256
        End Select

        Try
            ' SELECT * brings back every row and column, and all filtering happens in the loop;
            ' with no ORDER BY, pictures appear in whatever order the query returns the rows.
            sCmd = "SELECT * FROM Fabrics"
            Dim da As SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sCmd, oCN)
            ' Fill opens the connection itself when it finds it closed and closes it again
            ' afterwards, so oCN is never opened here explicitly.
            da.Fill(dt)

            For Each row In dt.Rows
                ' The row is fetched again by position. iIndex advances once at the end of every
                ' pass, including passes that write nothing, so it stays on the row the loop
                ' supplies.
                row = dt.Rows(iIndex)
                ' A null Active makes CBool throw, and the Catch then ends this table at that row.
                ' Active is the only field of udtFabric that is set for every row; the others
                ' change only on rows with a real image name.
                udtFabric.Active = CBool(row.Item("Active"))
                ' Any sView other than the two values tested here skips every row of the table.
                If (sView = "Show All") Or _
                        (sView = "Show Active Only" And udtFabric.Active) Then
                    ' In Visual Basic, And binds tighter than Or, so this reads as (value present
                    ' And equal to the filter) Or filter is "All". A filter of "All" lets the row
                    ' through whatever its column holds.
                    If Not (DBNull.Value.Equals(row.Item("Construction"))) AndAlso _
                        CStr(row.Item("Construction")) = udtShow.ShowConstruction OrElse _
                        udtShow.ShowConstruction = "All" Then
                        ' Both column filters must pass before any picture is considered. A row
                        ' whose ColorFamily is null passes here only when udtShow.ShowColorFamily
                        ' is All, because AndAlso stops before CStr can see the null.
                        If Not (DBNull.Value.Equals(row.Item("ColorFamily"))) AndAlso _
                           CStr(row.Item("ColorFamily")) = udtShow.ShowColorFamily OrElse _
                            udtShow.ShowColorFamily = "All" Then
                            ' An empty or null image name falls back to Blank_256.png, so a cell
                            ' still appears when that file is present in sPath. Name is read only
                            ' when there is a real image name.
                            If DBNull.Value.Equals(row.Item("Image1")) OrElse CStr(row.Item("Image1")) = String.Empty Then
                                ' The caption tests below compare sFilname with this same literal,
                                ' so the placeholder name here and in those tests must stay
                                ' identical.
                                sFilname = "Blank_256.png"
                            Else
                                ' CStr reads Name only on this branch, so a null Name throws only
                                ' for rows with a real Image1, and the Catch then ends this table.
                                udtFabric.Name = CStr(row.Item("Name"))
                                udtFabric.Image1 = CStr(row.Item("Image1"))
                                sFilname = udtFabric.Image1
                            End If
                            ' sPath is joined to the file name with no separator, so it must
                            ' already end in one. A name whose file is absent produces no cell and
                            ' leaves iCount unchanged.
                            If IO.File.Exists(sPath & sFilname) Then
                                ' The ratio is reset for every image. A picture whose longer side
                                ' is already at or under iSize keeps 1.0 and is shown at its own
                                ' size, never scaled up.
                                dblRatio = 1.0
                                iCount += 1

                                ' iCount counts only the cells actually written. An odd count
                                ' opens a row and the next even count closes it, which gives two
                                ' pictures per row. An image whose file is missing adds no cell
                                ' and does not shift the pairing.
                                If Not IsEvenNum(iCount) Then
                                    sBodyText &= "<tr>" & vbCrLf
                                End If
                                sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                ' A file that exists but cannot be read as an image throws here,
                                ' and the Catch below then ends this loader.
                                Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                ' Only the longer side is compared with iSize. For 100 wide by 300
                                ' tall at Large (256), the height branch gives (44 / 256) + 1 =
                                ' 1.171875 and a tag of 85.333... by 256.
                                If sizeImg.Height > sizeImg.Width Then
                                    If sizeImg.Height > iSize Then
                                        ' The ratio works out to the longer side divided by iSize,
                                        ' because (H - iSize) / iSize + 1 = H / iSize. For a 300
                                        ' wide by 512 tall image at Medium (128) it is (384 / 128)
                                        ' + 1 = 4, so the tag gets width 75 and height 128.
                                        dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                    End If
                                Else
                                    ' Square images land in this branch, so their width decides. A
                                    ' 400 by 400 image at Small (64) gives (336 / 64) + 1 = 6.25
                                    ' and a 64 by 64 tag.
                                    If sizeImg.Width > iSize Then
                                        ' The / operator returns a Double even for two Integers,
                                        ' so a 130-pixel wide side at Medium gives (2 / 128) + 1 =
                                        ' 1.015625 rather than a truncated 1, and the tag becomes
                                        ' 128 wide.
                                        dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                    End If
                                End If
                                ' Only the width and height attributes shrink the picture; the
                                ' file itself is linked at full size from sPath. The divided
                                ' values can carry fractions and are written with CStr of a
                                ' Double. For example, 200 by 300 at Medium gives a ratio of
                                ' 2.34375, a width of 85.333... and a height of 128.
                                sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                            "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                             "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                ' The placeholder gets a non-breaking space instead of a name.
                                ' udtFabric.Name is set only when a real image name is present, so
                                ' here it may still hold an earlier row's name.
                                If sFilname = "Blank_256.png" Then
                                    sBodyText &= "<p class=""textCaption"">&nbsp;</p>" & vbCrLf
                                Else
                                    sBodyText &= "<p class=""textCaption"">" & udtFabric.Name & "</p>" & vbCrLf
                                End If
                                ' Each cell is closed before the row-closing test, so a table row
                                ' ends only after its second whole cell.
                                sBodyText &= "</td>" & vbCrLf
                                ' This closes the row opened above. Both tests read the same
                                ' iCount, so the increment must stay ahead of the opening test.
                                If IsEvenNum(iCount) Then
                                    sBodyText &= "</tr>" & vbCrLf
                                End If
                            End If
                        ' The second image goes through the same fallback, sizing and caption
                        ' steps as the first. It shares iCount, so it fills the cell after the
                        ' first picture, on the same row or the next.
                        If DBNull.Value.Equals(row.Item("Image2")) OrElse CStr(row.Item("Image2")) = String.Empty Then
                            ' A null or empty Image2 becomes the placeholder even when Image1 was
                            ' real, so whenever Blank_256.png exists in sPath, every row that
                            ' passes the filters yields two cells.
                            sFilname = "Blank_256.png"
                        Else
                            ' Name is read again because the Image1 branch may have taken the
                            ' placeholder path, which leaves udtFabric.Name from an earlier row.
                            udtFabric.Name = CStr(row.Item("Name"))
                            udtFabric.Image2 = CStr(row.Item("Image2"))
                            sFilname = udtFabric.Image2
                        End If
                        ' The file test uses the same join as the src attribute below, so a cell
                        ' is written only for a file found at that exact path when the page is
                        ' built.
                        If IO.File.Exists(sPath & sFilname) Then
                            dblRatio = 1.0
                            iCount += 1

                            If Not IsEvenNum(iCount) Then
                                sBodyText &= "<tr>" & vbCrLf
                            End If
                            sBodyText &= "<td ""colspan=1"">" & vbCrLf
                            ' This sizeImg belongs only to this If block, separate from the one
                            ' declared in the Image1 block, so the two declarations do not clash.
                            Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                            If sizeImg.Height > sizeImg.Width Then
                                If sizeImg.Height > iSize Then
                                    ' For 400 wide by 600 tall at Large (256), (344 / 256) + 1 =
                                    ' 2.34375, giving a tag of 170.666... by 256.
                                    dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                End If
                            Else
                                If sizeImg.Width > iSize Then
                                    ' For 1024 wide by 768 tall at Small (64), (960 / 64) + 1 =
                                    ' 16, giving a tag of 64 by 48.
                                    dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                End If
                            End If
                            ' The src carries sPath exactly as GetReportsFilePath returned it, so
                            ' the pictures load from that location and not from beside
                            ' gallery.html, where the stylesheet link points.
                            sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                 "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                            If sFilname = "Blank_256.png" Then
                                sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                ' A name other than the placeholder means the Else branch above
                                ' ran, so udtFabric.Name holds this row's name.
                                sBodyText &= "<p class=""textCaption"">" & udtFabric.Name & "</p>" & vbCrLf
                            End If
                            sBodyText &= "</td>" & vbCrLf
                            ' Under the shared count, a written Image2 closes the row that Image1
                            ' opened. If Image1 wrote nothing, this picture opens a row instead,
                            ' and the next passing row's first cell closes it.
                            If IsEvenNum(iCount) Then
                                sBodyText &= "</tr>" & vbCrLf
                            End If
                        End If
                        End If
                    End If
                End If
                iIndex += 1
            Next

        Catch ex As Exception
            ' A failure on any row stops the rest of this table. Cells already appended stay in
            ' sBodyText, and the other loaders called by GenerateCatalogHTML still run.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' dt is disposed whether the fill and the loop finished or failed.
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Appends Notions picture cells in the same layout as LoadFabricImages. Rows are filtered by
    ''' the active state and by Construction, Type and ColorFamily against udtShow, where "All"
    ''' turns a filter off. Each row can give up to two cells, from Image1 and Image2.
    ''' </summary>
    Friend Sub LoadNotionsImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' The setup repeats LoadFabricImages; only the table, the global record and the filter
        ' columns differ, so any change to sizing, pairing or captions has to be made in all seven
        ' loaders to keep the sections alike.
        Dim oCN As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sCmd As String
        Dim dt As DataTable = New DataTable
        Dim row As DataRow
        Dim iIndex As Integer = 0
        Dim sFilname As String
        Dim sPath As String = ""
        Dim iCount As Integer = 0
        Dim dblRatio As Double
        Dim iSize As Integer = 0

        ' Under All, this replaces the value the Fabrics loader left in gsStashType.
        gsStashType = "Notions"

        GetReportsFilePath(sPath)

        Select Case sSize
            Case "Small"
                iSize = 64
            Case "Medium"
                iSize = 128
            Case "Large"
                iSize = 256
        End Select

        Try
            ' Every Notions row is read; the loop then nests three column filters, Construction,
            ' Type and ColorFamily, inside the view test.
            sCmd = "SELECT * FROM Notions"
            Dim da As SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sCmd, oCN)
            da.Fill(dt)

            For Each row In dt.Rows
                row = dt.Rows(iIndex)
                ' As in every loader, a null Active makes CBool throw, and the Catch ends this
                ' table at that row.
                udtNotion.Active = CBool(row.Item("Active"))
                If (sView = "Show All") Or _
                        (sView = "Show Active Only" And udtNotion.Active) Then
                    ' A row with a null Construction passes only when ShowConstruction is All;
                    ' AndAlso keeps CStr away from the null.
                    If Not (DBNull.Value.Equals(row.Item("Construction"))) AndAlso _
                        CStr(row.Item("Construction")) = udtShow.ShowConstruction OrElse _
                       udtShow.ShowConstruction = "All" Then
                        ' Type is tested against udtShow.ShowType, the same field the Equipment
                        ' and Projects loaders use.
                        If Not (DBNull.Value.Equals(row.Item("Type"))) AndAlso _
                             CStr(row.Item("Type")) = udtShow.ShowType OrElse _
                              udtShow.ShowType = "All" Then
                            ' All three column filters have to pass. For example, with
                            ' ShowConstruction and ShowColorFamily at All and ShowType set to one
                            ' value, only rows whose Type equals that value get pictures.
                            If Not (DBNull.Value.Equals(row.Item("ColorFamily"))) AndAlso _
                               CStr(row.Item("ColorFamily")) = udtShow.ShowColorFamily OrElse _
                               udtShow.ShowColorFamily = "All" Then
                                If DBNull.Value.Equals(row.Item("Image1")) _
                                     OrElse CStr(row.Item("Image1")) = String.Empty Then
                                    ' This literal must match the caption tests below for the
                                    ' empty caption to be used.
                                    sFilname = "Blank_256.png"
                                Else
                                    udtNotion.Name = CStr(row.Item("Name"))
                                    udtNotion.Image1 = CStr(row.Item("Image1"))
                                    sFilname = udtNotion.Image1
                                End If
                                ' If Image1 is real but its file is missing, and the placeholder
                                ' fills Image2, the row adds one cell, so the next passing row's
                                ' first cell closes that same table row.
                                If IO.File.Exists(sPath & sFilname) Then
                                    dblRatio = 1.0
                                    iCount += 1

                                    If Not IsEvenNum(iCount) Then
                                        sBodyText &= "<tr>" & vbCrLf
                                    End If
                                    sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                    ' The bitmap is used only for its Width and Height; the tag
                                    ' still links the file itself.
                                    Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                    If sizeImg.Height > sizeImg.Width Then
                                        If sizeImg.Height > iSize Then
                                            ' The longer side ends up at iSize. For example, a 768
                                            ' tall by 1024 wide image at Large (256) takes the
                                            ' width branch with (768 / 256) + 1 = 4, giving 256 by
                                            ' 192.
                                            dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                        End If
                                    Else
                                        ' A 500 by 500 image at Medium takes this branch: (372 /
                                        ' 128) + 1 = 3.90625, giving a tag of 128 by 128.
                                        If sizeImg.Width > iSize Then
                                            dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                        End If
                                    End If

                                    ' The divided sizes are written unrounded. A 1000 wide by 300
                                    ' tall image at Medium gives (872 / 128) + 1 = 7.8125, so
                                    ' width 128 and height 38.4.
                                    sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                    "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                     "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                    If sFilname = "Blank_256.png" Then
                                        sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        ' udtNotion.Name here is this row's name, set in the Else
                                        ' branch that chose the real file.
                                        sBodyText &= "<p class=""textCaption"">" & udtNotion.Name & "</p>" & vbCrLf
                                    End If
                                    sBodyText &= "</td>" & vbCrLf
                                    If IsEvenNum(iCount) Then
                                        sBodyText &= "</tr>" & vbCrLf
                                    End If
                                End If
                            ' Image2 is handled whatever happened to Image1, so a row can yield a
                            ' cell for Image2 alone.
                            If DBNull.Value.Equals(row.Item("Image2")) OrElse CStr(row.Item("Image2")) = String.Empty Then
                                sFilname = "Blank_256.png"
                            Else
                                ' Name is set again here because the Image1 path may have skipped
                                ' it for this row.
                                udtNotion.Name = CStr(row.Item("Name"))
                                udtNotion.Image2 = CStr(row.Item("Image2"))
                                sFilname = udtNotion.Image2
                            End If
                            ' A missing Image2 file adds no cell and leaves iCount as it was, so
                            ' pairing carries on with the next written cell.
                            If IO.File.Exists(sPath & sFilname) Then
                                dblRatio = 1.0
                                iCount += 1

                                If Not IsEvenNum(iCount) Then
                                    sBodyText &= "<tr>" & vbCrLf
                                End If
                                sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                ' This is separate from the Image1 block's sizeImg, because each
                                ' is declared in its own If block.
                                Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                If sizeImg.Height > sizeImg.Width Then
                                    If sizeImg.Height > iSize Then
                                        ' For 300 wide by 900 tall at Small, (836 / 64) + 1 =
                                        ' 14.0625, giving a tag of 21.333... by 64.
                                        dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                    End If
                                Else
                                    If sizeImg.Width > iSize Then
                                        ' A 120 by 90 image at Medium is not wider than 128, so
                                        ' the ratio stays 1.0 and the tag is 120 by 90.
                                        dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                    End If
                                End If

                                sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                 "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                If sFilname = "Blank_256.png" Then
                                    sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                Else
                                    sBodyText &= "<p class=""textCaption"">" & udtNotion.Name & "</p>" & vbCrLf
                                End If
                                sBodyText &= "</td>" & vbCrLf
                                If IsEvenNum(iCount) Then
                                    sBodyText &= "</tr>" & vbCrLf
                                End If
                            End If
                            End If
                        End If
                    End If
                End If
                iIndex += 1
            Next

        Catch ex As Exception
            ' The method name is read at run time, so the report names LoadNotionsImages without a
            ' hard-coded string.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Appends Embroidery picture cells in the same layout as LoadFabricImages. Rows are filtered
    ''' by the active state and by Category, Company and ColorFamily against udtShow, where "All"
    ''' turns a filter off. Each row can give up to two cells, from Image1 and Image2.
    ''' </summary>
    Friend Sub LoadEmbroideryImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' The setup matches the other loaders; the column filters here are Category, Company and
        ' ColorFamily.
        Dim oCN As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sCmd As String
        Dim dt As DataTable = New DataTable
        Dim row As DataRow
        Dim iIndex As Integer = 0
        Dim sFilname As String
        Dim sPath As String = ""
        Dim iCount As Integer = 0
        Dim dblRatio As Double
        Dim iSize As Integer = 0

        ' Under All, this replaces the Notions value in gsStashType.
        gsStashType = "Embroidery"

        GetReportsFilePath(sPath)

        Select Case sSize
            Case "Small"
                iSize = 64
            Case "Medium"
                iSize = 128
            Case "Large"
                iSize = 256
        End Select

        Try
            ' Every Embroidery row is read, and all filtering happens in the loop.
            sCmd = "SELECT * FROM Embroidery"
            Dim da As SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sCmd, oCN)
            da.Fill(dt)

            For Each row In dt.Rows
                row = dt.Rows(iIndex)
                ' udtEmbroidery.Active is set for each row before the view test reads it.
                udtEmbroidery.Active = CBool(row.Item("Active"))
                If (sView = "Show All") Or _
                        (sView = "Show Active Only" And udtEmbroidery.Active) Then
                    ' Category is compared with udtShow.ShowCategory, the same field the Patterns
                    ' and Publications loaders read, so one setting filters all three sections.
                    If Not (DBNull.Value.Equals(row.Item("Category"))) AndAlso _
                        CStr(row.Item("Category")) = udtShow.ShowCategory OrElse _
                        udtShow.ShowCategory = "All" Then
                        ' Company is tested against udtShow.ShowCompany, the same field the
                        ' Patterns loader reads.
                        If Not (DBNull.Value.Equals(row.Item("Company"))) AndAlso _
                            CStr(row.Item("Company")) = udtShow.ShowCompany OrElse _
                            udtShow.ShowCompany = "All" Then
                            ' A null ColorFamily passes only when ShowColorFamily is All.
                            If Not (DBNull.Value.Equals(row.Item("ColorFamily"))) AndAlso _
                               CStr(row.Item("ColorFamily")) = udtShow.ShowColorFamily OrElse _
                                udtShow.ShowColorFamily = "All" Then
                                If DBNull.Value.Equals(row.Item("Image1")) _
                                     OrElse CStr(row.Item("Image1")) = String.Empty Then
                                    ' The placeholder still gives a row with no first image a
                                    ' cell, provided Blank_256.png exists in sPath.
                                    sFilname = "Blank_256.png"
                                Else

                                    ' CStr throws here on a null Name, and the Catch ends this
                                    ' table.
                                    udtEmbroidery.Name = CStr(row.Item("Name"))
                                    udtEmbroidery.Image1 = CStr(row.Item("Image1"))
                                    sFilname = udtEmbroidery.Image1
                                End If
                                ' The placeholder file is tested the same way as real files, so
                                ' without it, rows lacking Image1 add no cell.
                                If IO.File.Exists(sPath & sFilname) Then
                                    dblRatio = 1.0
                                    iCount += 1

                                    If Not IsEvenNum(iCount) Then
                                        sBodyText &= "<tr>" & vbCrLf
                                    End If
                                    sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                    ' A file that cannot be read as an image throws here, and the
                                    ' Catch ends this table; the cells already written are kept.
                                    Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                    If sizeImg.Height > sizeImg.Width Then
                                        If sizeImg.Height > iSize Then
                                            ' For 512 wide by 768 tall at Medium, (640 / 128) + 1
                                            ' = 6, giving a tag of 85.333... by 128.
                                            dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                        End If
                                    Else
                                        If sizeImg.Width > iSize Then
                                            ' An 800 by 800 image at Large gives (544 / 256) + 1 =
                                            ' 3.125 and a tag of 256 by 256.
                                            dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                        End If
                                    End If

                                    sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                    "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                     "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                    If sFilname = "Blank_256.png" Then
                                        sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        sBodyText &= "<p class=""textCaption"">" & udtEmbroidery.Name & "</p>" & vbCrLf
                                    End If
                                    sBodyText &= "</td>" & vbCrLf
                                    If IsEvenNum(iCount) Then
                                        sBodyText &= "</tr>" & vbCrLf
                                    End If
                                End If
                    ' Though indented further left, this Image2 block still sits inside all four
                    ' tests; the End If lines after it close ColorFamily, Company, Category and
                    ' the view test, in that order.
                    If DBNull.Value.Equals(row.Item("Image2")) OrElse CStr(row.Item("Image2")) = String.Empty Then
                        sFilname = "Blank_256.png"
                    Else
                        ' Name is read again because the Image1 path may have taken the
                        ' placeholder and skipped it.
                        udtEmbroidery.Name = CStr(row.Item("Name"))
                        udtEmbroidery.Image2 = CStr(row.Item("Image2"))
                        sFilname = udtEmbroidery.Image2
                    End If
                    ' With iCount at 1 after Image1, a written Image2 makes it 2 and closes the
                    ' row the first picture opened.
                    If IO.File.Exists(sPath & sFilname) Then
                        dblRatio = 1.0
                        iCount += 1

                        If Not IsEvenNum(iCount) Then
                            sBodyText &= "<tr>" & vbCrLf
                        End If
                        sBodyText &= "<td ""colspan=1"">" & vbCrLf
                        ' This declaration belongs to its own If block, separate from the Image1
                        ' block's sizeImg.
                        Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                        If sizeImg.Height > sizeImg.Width Then
                            If sizeImg.Height > iSize Then
                                ' For 200 wide by 600 tall at Large, (344 / 256) + 1 = 2.34375,
                                ' giving a tag of 85.333... by 256.
                                dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                            End If
                        Else
                            If sizeImg.Width > iSize Then
                                ' A 640 by 480 image at Large gives (384 / 256) + 1 = 2.5 and a
                                ' tag of 256 by 192.
                                dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                            End If
                        End If

                        sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                        "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                         "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                        If sFilname = "Blank_256.png" Then
                            sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                        Else
                            ' udtEmbroidery.Name holds this row's name, set in the Else branch
                            ' above.
                            sBodyText &= "<p class=""textCaption"">" & udtEmbroidery.Name & "</p>" & vbCrLf
                        End If
                        sBodyText &= "</td>" & vbCrLf
                        If IsEvenNum(iCount) Then
                            sBodyText &= "</tr>" & vbCrLf
                        End If
                    End If
                            End If
                        End If
                    End If
                End If
                iIndex += 1
            Next

        Catch ex As Exception
            ' Because the name is read at run time, the same GeneralError call sits unchanged in
            ' every loader.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Appends Equipment picture cells in the same layout as LoadFabricImages. Rows are filtered by
    ''' the active state and by Type against udtShow.ShowType, where "All" passes every row. Each
    ''' row can give up to two cells, from Image1 and Image2.
    ''' </summary>
    Friend Sub LoadEquipmentImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' The setup matches the other loaders, with a single column filter on Type.
        Dim oCN As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sCmd As String
        Dim dt As DataTable = New DataTable
        Dim row As DataRow
        Dim iIndex As Integer = 0
        Dim sFilname As String
        Dim sPath As String = ""
        Dim iCount As Integer = 0
        Dim dblRatio As Double
        Dim iSize As Integer = 0

        ' Under All, this replaces the Embroidery value in gsStashType.
        gsStashType = "Equipment"

        GetReportsFilePath(sPath)

        Select Case sSize
            Case "Small"
                iSize = 64
            Case "Medium"
                iSize = 128
            Case "Large"
                iSize = 256
        End Select

        Try
            ' Every Equipment row is read and then filtered in the loop.
            sCmd = "SELECT * FROM Equipment"
            Dim da As SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sCmd, oCN)
            da.Fill(dt)

            For Each row In dt.Rows
                row = dt.Rows(iIndex)
                ' A null Active throws in CBool, and the Catch ends this table.
                udtEquipment.Active = CBool(row.Item("Active"))
                If (sView = "Show All") Or _
                        (sView = "Show Active Only" And udtEquipment.Active) Then
                    ' Type is the only column filter for this table apart from Active.
                    If Not (DBNull.Value.Equals(row.Item("Type"))) AndAlso _
                         CStr(row.Item("Type")) = udtShow.ShowType OrElse _
                          udtShow.ShowType = "All" Then
                        ' Image1 decides the first slot; a null or empty value takes the
                        ' placeholder.
                        If DBNull.Value.Equals(row.Item("Image1")) _
                                OrElse CStr(row.Item("Image1")) = String.Empty Then
                            sFilname = "Blank_256.png"
                        Else
                            ' Name and Image1 are copied into the global udtEquipment, which still
                            ' holds them after this method returns.
                            udtEquipment.Name = CStr(row.Item("Name"))
                            udtEquipment.Image1 = CStr(row.Item("Image1"))
                            sFilname = udtEquipment.Image1
                        End If
                        ' A missing file skips the whole cell, including any row opening, so
                        ' iCount and the table stay in step.
                        If IO.File.Exists(sPath & sFilname) Then
                            dblRatio = 1.0
                            iCount += 1

                            If Not IsEvenNum(iCount) Then
                                sBodyText &= "<tr>" & vbCrLf
                            End If
                            sBodyText &= "<td ""colspan=1"">" & vbCrLf
                            ' A file that cannot be read as an image throws here; cells already
                            ' appended stay in sBodyText.
                            Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                            If sizeImg.Height > sizeImg.Width Then
                                If sizeImg.Height > iSize Then
                                    ' For 300 wide by 450 tall at Medium, (322 / 128) + 1 =
                                    ' 3.515625, giving a tag of 85.333... by 128.
                                    dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                End If
                            Else
                                If sizeImg.Width > iSize Then
                                    ' A 256 by 256 image at Large is not wider than 256, so it
                                    ' keeps ratio 1.0 and is shown at 256 by 256.
                                    dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                End If
                            End If

                            sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                            "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                             "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                            If sFilname = "Blank_256.png" Then
                                sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText &= "<p class=""textCaption"">" & udtEquipment.Name & "</p>" & vbCrLf
                            End If
                            sBodyText &= "</td>" & vbCrLf
                            If IsEvenNum(iCount) Then
                                sBodyText &= "</tr>" & vbCrLf
                            End If
                        End If
                    ' This Image2 block sits inside the Type test; the two End If lines after it
                    ' close Type and then the view test.
                    If DBNull.Value.Equals(row.Item("Image2")) OrElse CStr(row.Item("Image2")) = String.Empty Then
                        sFilname = "Blank_256.png"
                    Else
                        ' Name is read again because the Image1 branch may have skipped it for
                        ' this row.
                        udtEquipment.Name = CStr(row.Item("Name"))
                        udtEquipment.Image2 = CStr(row.Item("Image2"))
                        sFilname = udtEquipment.Image2
                    End If
                    ' With three passing rows that each give two cells, iCount runs from 1 to 6
                    ' and the section holds three full table rows.
                    If IO.File.Exists(sPath & sFilname) Then
                        dblRatio = 1.0
                        iCount += 1

                        If Not IsEvenNum(iCount) Then
                            sBodyText &= "<tr>" & vbCrLf
                        End If
                        sBodyText &= "<td ""colspan=1"">" & vbCrLf
                        ' This belongs to this If block only, separate from the Image1 block's
                        ' sizeImg.
                        Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                        If sizeImg.Height > sizeImg.Width Then
                            If sizeImg.Height > iSize Then
                                ' For 120 wide by 260 tall at Large, (4 / 256) + 1 = 1.015625,
                                ' giving a tag of about 118.15 by 256.
                                dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                            End If
                        Else
                            If sizeImg.Width > iSize Then
                                ' A 65 by 65 image at Small gives (1 / 64) + 1 = 1.015625 and a
                                ' tag of 64 by 64.
                                dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                            End If
                        End If

                        sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                        "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                         "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                        If sFilname = "Blank_256.png" Then
                            sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                        Else
                            ' udtEquipment.Name was set from this row in the Else branch that
                            ' chose the file.
                            sBodyText &= "<p class=""textCaption"">" & udtEquipment.Name & "</p>" & vbCrLf
                        End If
                        sBodyText &= "</td>" & vbCrLf
                        If IsEvenNum(iCount) Then
                            sBodyText &= "</tr>" & vbCrLf
                        End If
                    End If
                    End If
                End If
                iIndex += 1
            Next

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Appends Patterns picture cells in the same layout as LoadFabricImages. Rows are filtered by
    ''' the active state and by Company, Category and BodyType against udtShow, where "All" turns a
    ''' filter off. Each row can give up to four cells, Image1 to Image4.
    ''' </summary>
    Friend Sub LoadPatternImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' The setup matches the other loaders, with three column filters and two extra flags for
        ' the four image slots.
        Dim oCN As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sCmd As String
        Dim dt As DataTable = New DataTable
        Dim row As DataRow
        Dim iIndex As Integer = 0
        Dim sFilname As String
        Dim sPath As String = ""
        Dim iCount As Integer = 0
        Dim dblRatio As Double
        Dim iSize As Integer = 0
        ' Both flags are worked out again at the top of every pass, so one row's Image3 or Image4
        ' never carries into the next.
        Dim bLineImage As Boolean = False
        Dim bManuscriptImage As Boolean = False

        ' Under All, this replaces the Equipment value in gsStashType.
        gsStashType = "Patterns"

        GetReportsFilePath(sPath)

        Select Case sSize
            Case "Small"
                iSize = 64
            Case "Medium"
                iSize = 128
            Case "Large"
                iSize = 256
        End Select

        Try
            ' Every Patterns row is read and then filtered in the loop.
            sCmd = "SELECT * FROM Patterns"
            Dim da As SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sCmd, oCN)
            da.Fill(dt)

            For Each row In dt.Rows
                row = dt.Rows(iIndex)
                udtPattern.Active = CBool(row.Item("Active"))

                ' bLineImage is set when Image3 names a file, and bManuscriptImage when Image4
                ' does. Below, they decide whether the third and fourth slots use the stored image
                ' or the blank placeholder.
                bLineImage = False
                bManuscriptImage = False
                ' A null or empty Image3 leaves bLineImage False; AndAlso keeps CStr away from a
                ' null.
                If Not (DBNull.Value.Equals(row.Item("Image3"))) AndAlso CStr(row.Item("Image3")) <> String.Empty Then
                    bLineImage = True
                End If
                ' The Image4 flag uses the same test; both flags are set before the view test,
                ' even for rows it then rejects.
                If Not (DBNull.Value.Equals(row.Item("Image4"))) AndAlso CStr(row.Item("Image4")) <> String.Empty Then
                    bManuscriptImage = True
                End If
                If (sView = "Show All") Or _
                        (sView = "Show Active Only" And udtPattern.Active) Then
                    ' Company is compared with udtShow.ShowCompany, the field the Embroidery
                    ' loader also reads.
                    If Not (DBNull.Value.Equals(row.Item("Company"))) AndAlso _
                        CStr(row.Item("Company")) = udtShow.ShowCompany OrElse _
                        udtShow.ShowCompany = "All" Then
                        ' Category uses udtShow.ShowCategory, which is shared with the Embroidery
                        ' and Publications loaders.
                        If Not (DBNull.Value.Equals(row.Item("Category"))) AndAlso _
                              CStr(row.Item("Category")) = udtShow.ShowCategory OrElse _
                              udtShow.ShowCategory = "All" Then
                            ' BodyType is tested against udtShow.ShowBodyType; "All" passes every
                            ' row.
                            If Not (DBNull.Value.Equals(row.Item("BodyType"))) AndAlso _
                                     CStr(row.Item("BodyType")) = udtShow.ShowBodyType OrElse _
                                      udtShow.ShowBodyType = "All" Then
                                If DBNull.Value.Equals(row.Item("Image1")) _
                                     OrElse CStr(row.Item("Image1")) = String.Empty Then
                                    sFilname = "Blank_256.png"
                                Else
                                    ' CStr throws here on a null Name, which ends this table
                                    ' through the Catch.
                                    udtPattern.Name = CStr(row.Item("Name"))
                                    udtPattern.Image1 = CStr(row.Item("Image1"))
                                    sFilname = udtPattern.Image1
                                End If
                                ' Each written cell raises iCount. When all four cells of a
                                ' pattern are written, they fill exactly two table rows, and the
                                ' next pattern starts on an odd count.
                                If IO.File.Exists(sPath & sFilname) Then
                                    dblRatio = 1.0
                                    iCount += 1

                                    If Not IsEvenNum(iCount) Then
                                        sBodyText &= "<tr>" & vbCrLf
                                    End If
                                    sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                    Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                    If sizeImg.Height > sizeImg.Width Then
                                        If sizeImg.Height > iSize Then
                                            ' For 600 wide by 800 tall at Medium, (672 / 128) + 1
                                            ' = 6.25, giving a tag of 96 by 128.
                                            dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                        End If
                                    Else
                                        If sizeImg.Width > iSize Then
                                            ' For 2000 wide by 1500 tall at Medium, (1872 / 128) +
                                            ' 1 = 15.625, giving a tag of 128 by 96.
                                            dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                        End If
                                    End If

                                    sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                    "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                     "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                    If sFilname = "Blank_256.png" Then
                                        sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        sBodyText &= "<p class=""textCaption"">" & udtPattern.Name & "</p>" & vbCrLf
                                    End If
                                    sBodyText &= "</td>" & vbCrLf
                                    If IsEvenNum(iCount) Then
                                        sBodyText &= "</tr>" & vbCrLf
                                    End If
                                End If
                            ' This Image2 block still sits inside all four tests; the four End If
                            ' lines after the Image4 block close BodyType, Category, Company and
                            ' the view test.
                            If DBNull.Value.Equals(row.Item("Image2")) OrElse CStr(row.Item("Image2")) = String.Empty Then
                                sFilname = "Blank_256.png"
                            Else
                                ' Name is read again because the Image1 path may have skipped it
                                ' for this row.
                                udtPattern.Name = CStr(row.Item("Name"))
                                udtPattern.Image2 = CStr(row.Item("Image2"))
                                sFilname = udtPattern.Image2
                            End If
                            ' When Image1 produced a cell, a written Image2 takes the second cell
                            ' of the row that Image1 opened.
                            If IO.File.Exists(sPath & sFilname) Then
                                dblRatio = 1.0
                                iCount += 1

                                If Not IsEvenNum(iCount) Then
                                    sBodyText &= "<tr>" & vbCrLf
                                End If
                                sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                If sizeImg.Height > sizeImg.Width Then
                                    If sizeImg.Height > iSize Then
                                        dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                    End If
                                Else
                                    If sizeImg.Width > iSize Then
                                        dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                    End If
                                End If

                                sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                 "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                If sFilname = "Blank_256.png" Then
                                    sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                Else
                                    sBodyText &= "<p class=""textCaption"">" & udtPattern.Name & "</p>" & vbCrLf
                                End If
                                sBodyText &= "</td>" & vbCrLf
                                If IsEvenNum(iCount) Then
                                    sBodyText &= "</tr>" & vbCrLf
                                End If
                            End If
                        ' Not binds tighter than And, so Image3 gives way to the placeholder only
                        ' when Image4 is present and Image3 is not. The blank cell still takes a
                        ' slot and advances iCount, so the fourth picture lands where it would if
                        ' Image3 existed.
                        If Not (bLineImage) And (bManuscriptImage) Then
                            sFilname = "Blank_256.png"
                        Else
                            ' When neither Image3 nor Image4 is present, this branch still runs
                            ' with an empty name. File.Exists then receives sPath alone and finds
                            ' no file, so no cell is written.
                            udtPattern.Name = CStr(row.Item("Name"))
                            ' ToString is used here instead of CStr, so a null Image3 gives an
                            ' empty string rather than an exception.
                            udtPattern.Image3 = row.Item("Image3").ToString
                            sFilname = udtPattern.Image3
                        End If
                        ' Case by case for the last two slots: both present gives both pictures;
                        ' only Image4 gives the placeholder then Image4; only Image3 gives Image3
                        ' then the placeholder; neither gives no cell in either slot.
                        If IO.File.Exists(sPath & sFilname) Then
                            dblRatio = 1.0
                            iCount += 1

                            If Not IsEvenNum(iCount) Then
                                sBodyText &= "<tr>" & vbCrLf
                            End If
                            sBodyText &= "<td ""colspan=1"">" & vbCrLf
                            Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                            If sizeImg.Height > sizeImg.Width Then
                                If sizeImg.Height > iSize Then
                                    ' A 512 wide by 1024 tall image at Small gives (960 / 64) + 1
                                    ' = 16, so a tag of 32 by 64.
                                    dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                End If
                            Else
                                If sizeImg.Width > iSize Then
                                    ' A 1600 wide by 900 tall image at Large gives (1344 / 256) +
                                    ' 1 = 6.25, so a tag of 256 by 144.
                                    dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                End If
                            End If

                            sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                            "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                             "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                            If sFilname = "Blank_256.png" Then
                                sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText &= "<p class=""textCaption"">" & udtPattern.Name & "</p>" & vbCrLf
                            End If
                            sBodyText &= "</td>" & vbCrLf
                            If IsEvenNum(iCount) Then
                                sBodyText &= "</tr>" & vbCrLf
                            End If
                        End If

                        ' This mirrors the test above: Image4 gives way to the placeholder only
                        ' when Image3 is present and Image4 is not.
                        If bLineImage And Not bManuscriptImage Then
                            ' With Image3 present and Image4 empty, this placeholder fills the
                            ' fourth slot, so the pattern still gives four cells, and two whole
                            ' table rows, when every file exists.
                            sFilname = "Blank_256.png"
                        Else
                            ' Name is set again on this branch, so it holds this row's name
                            ' whenever the real Image4, or an empty one, is used.
                            udtPattern.Name = CStr(row.Item("Name"))
                            ' ToString turns a null Image4 into an empty string, and that leads to
                            ' no cell.
                            udtPattern.Image4 = row.Item("Image4").ToString
                            sFilname = udtPattern.Image4
                        End If
                        ' Image4 is the last slot, so its count decides whether this pattern
                        ' leaves its final table row open for the next pattern's first cell.
                        If IO.File.Exists(sPath & sFilname) Then
                            dblRatio = 1.0
                            iCount += 1

                            If Not IsEvenNum(iCount) Then
                                sBodyText &= "<tr>" & vbCrLf
                            End If
                            sBodyText &= "<td ""colspan=1"">" & vbCrLf
                            Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                            If sizeImg.Height > sizeImg.Width Then
                                If sizeImg.Height > iSize Then
                                    dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                End If
                            Else
                                If sizeImg.Width > iSize Then
                                    ' For 300 by 300 at Small the width branch runs: (236 / 64) +
                                    ' 1 = 4.6875, giving a tag of 64 by 64.
                                    dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                End If
                            End If

                            sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                            "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                             "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                            If sFilname = "Blank_256.png" Then
                                sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText &= "<p class=""textCaption"">" & udtPattern.Name & "</p>" & vbCrLf
                            End If
                            sBodyText &= "</td>" & vbCrLf
                            If IsEvenNum(iCount) Then
                                sBodyText &= "</tr>" & vbCrLf
                            End If
                        End If
                            End If
                        End If
                    End If
                End If
                iIndex += 1
            Next

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Appends picture cells for the Books table under the Publications heading. Category, Authors,
    ''' Publisher, Subject and Format are tested against ShowCategory, ShowAuthor, ShowPublisher,
    ''' ShowSubject and ShowFormats, and any of those set to "All" passes every row. It uses the
    ''' same four-image scheme as LoadPatternImages.
    ''' </summary>
    Friend Sub LoadPublicationImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' The setup matches the other loaders, with five column filters nested inside the view
        ' test and the same four image slots as LoadPatternImages.
        Dim oCN As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sCmd As String
        Dim dt As DataTable = New DataTable
        Dim row As DataRow
        Dim iIndex As Integer = 0
        Dim sFilname As String
        Dim sPath As String = ""
        Dim iCount As Integer = 0
        Dim dblRatio As Double
        Dim iSize As Integer = 0
        Dim bLineImage As Boolean = False
        Dim bManuscriptImage As Boolean = False

        ' This is set before GetReportsFilePath, as in every loader; under All it replaces the
        ' Patterns value.
        gsStashType = "Publications"
        GetReportsFilePath(sPath)

        Select Case sSize
            Case "Small"
                iSize = 64
            Case "Medium"
                iSize = 128
            Case "Large"
                iSize = 256
        End Select

        Try
            ' The table is Books, even though gsStashType above is set to "Publications".
            sCmd = "SELECT * FROM Books"
            Dim da As SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sCmd, oCN)
            da.Fill(dt)

            For Each row In dt.Rows
                row = dt.Rows(iIndex)
                ' udtBook.Active is read from each Books row; a null value throws in CBool and
                ' ends this table.
                udtBook.Active = CBool(row.Item("Active"))

                ' The same flags as in LoadPatternImages, taken from the Books columns Image3 and
                ' Image4.
                bLineImage = False
                bManuscriptImage = False
                ' The flag tests match LoadPatternImages and run for every row before any filter.
                If Not (DBNull.Value.Equals(row.Item("Image3"))) AndAlso CStr(row.Item("Image3")) <> String.Empty Then
                    bLineImage = True
                End If
                If Not (DBNull.Value.Equals(row.Item("Image4"))) AndAlso CStr(row.Item("Image4")) <> String.Empty Then
                    bManuscriptImage = True
                End If
                If (sView = "Show All") Or _
                        (sView = "Show Active Only" And udtBook.Active) Then
                    ' Category uses the same udtShow.ShowCategory as the Embroidery and Patterns
                    ' loaders, so one setting filters all three sections.
                    If Not (DBNull.Value.Equals(row.Item("Category"))) AndAlso _
                          CStr(row.Item("Category")) = udtShow.ShowCategory OrElse _
                          udtShow.ShowCategory = "All" Then
                        ' Authors is compared as one whole string, so a row listing several
                        ' authors passes only when its full text equals ShowAuthor exactly.
                        If Not (DBNull.Value.Equals(row.Item("Authors"))) AndAlso _
                             CStr(row.Item("Authors")) = udtShow.ShowAuthor OrElse _
                             udtShow.ShowAuthor = "All" Then

                            ' A null Publisher passes only when ShowPublisher is All.
                            If Not (DBNull.Value.Equals(row.Item("Publisher"))) AndAlso _
                                     CStr(row.Item("Publisher")) = udtShow.ShowPublisher OrElse _
                                      udtShow.ShowPublisher = "All" Then

                                ' Subject follows the same rule; all five filters have to pass
                                ' before any picture is written.
                                If Not (DBNull.Value.Equals(row.Item("Subject"))) AndAlso _
                                       CStr(row.Item("Subject")) = udtShow.ShowSubject OrElse _
                                       udtShow.ShowSubject = "All" Then

                                    ' Format is compared with ShowFormats, spelled in the plural
                                    ' on udtShow.
                                    If Not (DBNull.Value.Equals(row.Item("Format"))) AndAlso _
                                       CStr(row.Item("Format")) = udtShow.ShowFormats OrElse _
                                       udtShow.ShowFormats = "All" Then

                                        ' The first slot takes the placeholder when Image1 is null
                                        ' or empty.
                                        If DBNull.Value.Equals(row.Item("Image1")) _
                                         OrElse CStr(row.Item("Image1")) = String.Empty Then
                                            sFilname = "Blank_256.png"
                                        Else
                                            ' CStr throws here on a null Name, and the Catch ends
                                            ' this table.
                                            udtBook.Name = CStr(row.Item("Name"))
                                            udtBook.Image1 = CStr(row.Item("Image1"))
                                            sFilname = udtBook.Image1
                                        End If
                                        If IO.File.Exists(sPath & sFilname) Then
                                            dblRatio = 1.0
                                            iCount += 1

                                            If Not IsEvenNum(iCount) Then
                                                sBodyText &= "<tr>" & vbCrLf
                                            End If
                                            sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                            ' A file that cannot be read as an image throws here;
                                            ' cells appended for earlier books stay in sBodyText.
                                            Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                            If sizeImg.Height > sizeImg.Width Then
                                                If sizeImg.Height > iSize Then
                                                    ' For 1200 wide by 1800 tall at Medium, (1672 / 128)
                                                    ' + 1 = 14.0625, giving a tag of 85.333... by 128.
                                                    dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                                End If
                                            Else
                                                If sizeImg.Width > iSize Then
                                                    ' A 100 by 80 image at Small gives (36 / 64) + 1 =
                                                    ' 1.5625, so a tag of 64 by 51.2.
                                                    dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                                End If
                                            End If

                                            sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                            "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                             "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                            If sFilname = "Blank_256.png" Then
                                                sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                            Else
                                                sBodyText &= "<p class=""textCaption"">" & udtBook.Name & "</p>" & vbCrLf
                                            End If
                                            sBodyText &= "</td>" & vbCrLf
                                            If IsEvenNum(iCount) Then
                                                sBodyText &= "</tr>" & vbCrLf
                                            End If
                                        End If
                                    ' This Image2 block sits inside all five column filters; the
                                    ' six End If lines after the Image4 block close Format,
                                    ' Subject, Publisher, Authors, Category and the view test.
                                    If DBNull.Value.Equals(row.Item("Image2")) OrElse CStr(row.Item("Image2")) = String.Empty Then
                                        sFilname = "Blank_256.png"
                                    Else
                                        udtBook.Name = CStr(row.Item("Name"))
                                        udtBook.Image2 = CStr(row.Item("Image2"))
                                        sFilname = udtBook.Image2
                                    End If
                                    If IO.File.Exists(sPath & sFilname) Then
                                        dblRatio = 1.0
                                        iCount += 1

                                        If Not IsEvenNum(iCount) Then
                                            sBodyText &= "<tr>" & vbCrLf
                                        End If
                                        sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                        Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                        If sizeImg.Height > sizeImg.Width Then
                                            If sizeImg.Height > iSize Then
                                                ' For 600 wide by 900 tall at Large, (644 / 256) + 1
                                                ' = 3.515625, giving a tag of 170.666... by 256.
                                                dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                            End If
                                        Else
                                            If sizeImg.Width > iSize Then
                                                dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                            End If
                                        End If

                                        sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                        "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                         "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                        If sFilname = "Blank_256.png" Then
                                            sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                        Else
                                            sBodyText &= "<p class=""textCaption"">" & udtBook.Name & "</p>" & vbCrLf
                                        End If
                                        sBodyText &= "</td>" & vbCrLf
                                        If IsEvenNum(iCount) Then
                                            sBodyText &= "</tr>" & vbCrLf
                                        End If
                                    End If
                                ' Image3 gives way to the placeholder only when Image4 is present
                                ' and Image3 is not, which keeps the cell count the same as when
                                ' both exist.
                                If Not (bLineImage) And (bManuscriptImage) Then
                                    sFilname = "Blank_256.png"
                                Else
                                    ' If neither Image3 nor Image4 is present, this branch runs
                                    ' with an empty name, and the file test below finds nothing,
                                    ' so no cell is added.
                                    udtBook.Name = CStr(row.Item("Name"))
                                    ' ToString gives an empty string for a null Image3 instead of
                                    ' throwing.
                                    udtBook.Image3 = row.Item("Image3").ToString
                                    sFilname = udtBook.Image3
                                End If
                                If IO.File.Exists(sPath & sFilname) Then
                                    dblRatio = 1.0
                                    iCount += 1

                                    If Not IsEvenNum(iCount) Then
                                        sBodyText &= "<tr>" & vbCrLf
                                    End If
                                    sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                    Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                    If sizeImg.Height > sizeImg.Width Then
                                        If sizeImg.Height > iSize Then
                                            dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                        End If
                                    Else
                                        If sizeImg.Width > iSize Then
                                            ' A 1024 by 1024 image at Medium gives (896 / 128) + 1
                                            ' = 8, so a tag of 128 by 128.
                                            dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                        End If
                                    End If

                                    sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                    "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                     "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                    If sFilname = "Blank_256.png" Then
                                        sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        sBodyText &= "<p class=""textCaption"">" & udtBook.Name & "</p>" & vbCrLf
                                    End If
                                    sBodyText &= "</td>" & vbCrLf
                                    If IsEvenNum(iCount) Then
                                        sBodyText &= "</tr>" & vbCrLf
                                    End If
                                End If

                            ' Image4 gives way to the placeholder only when Image3 is present and
                            ' Image4 is not.
                            If bLineImage And Not (bManuscriptImage) Then
                                ' With Image3 present and Image4 empty, the placeholder keeps a
                                ' fourth cell, so a book whose files all exist fills two whole
                                ' table rows.
                                sFilname = "Blank_256.png"
                            Else
                                ' Name is read again for this row before the real Image4 is used.
                                udtBook.Name = CStr(row.Item("Name"))
                                udtBook.Image4 = row.Item("Image4").ToString
                                sFilname = udtBook.Image4
                            End If
                            If IO.File.Exists(sPath & sFilname) Then
                                dblRatio = 1.0
                                iCount += 1

                                If Not IsEvenNum(iCount) Then
                                    sBodyText &= "<tr>" & vbCrLf
                                End If
                                sBodyText &= "<td ""colspan=1"">" & vbCrLf
                                Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                                If sizeImg.Height > sizeImg.Width Then
                                    If sizeImg.Height > iSize Then
                                        ' For 250 wide by 500 tall at Medium, (372 / 128) + 1 =
                                        ' 3.90625, giving a tag of 64 by 128.
                                        dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                    End If
                                Else
                                    If sizeImg.Width > iSize Then
                                        dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                    End If
                                End If

                                sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                                "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                                 "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                                If sFilname = "Blank_256.png" Then
                                    sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                Else
                                    ' udtBook.Name was set from this row in the Else branch above.
                                    sBodyText &= "<p class=""textCaption"">" & udtBook.Name & "</p>" & vbCrLf
                                End If
                                sBodyText &= "</td>" & vbCrLf
                                If IsEvenNum(iCount) Then
                                    sBodyText &= "</tr>" & vbCrLf
                                End If
                            End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                iIndex += 1
            Next

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Appends Projects picture cells in the same layout as LoadFabricImages. Rows are filtered by
    ''' the active state and by Type against udtShow.ShowType, where "All" passes every row. Each
    ''' row can give up to four cells, with the third and fourth chosen as in LoadPatternImages.
    ''' </summary>
    Friend Sub LoadProjectImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' The setup matches the other loaders, with one column filter on Type and the four image
        ' slots of LoadPatternImages.
        Dim oCN As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sCmd As String
        Dim dt As DataTable = New DataTable
        Dim row As DataRow
        Dim iIndex As Integer = 0
        Dim sFilname As String
        Dim sPath As String = ""
        Dim iCount As Integer = 0
        Dim dblRatio As Double
        Dim iSize As Integer = 0
        Dim bLineImage As Boolean = False
        Dim bManuscriptImage As Boolean = False

        ' This loader is the last one to write gsStashType in an All call.
        gsStashType = "Projects"
        GetReportsFilePath(sPath)

        Select Case sSize
            Case "Small"
                iSize = 64
            Case "Medium"
                iSize = 128
            Case "Large"
                iSize = 256
        End Select

        Try
            ' Every Projects row is read and then filtered in the loop.
            sCmd = "SELECT * FROM Projects"
            Dim da As SqlServerCe.SqlCeDataAdapter = New SqlServerCe.SqlCeDataAdapter(sCmd, oCN)
            da.Fill(dt)

            For Each row In dt.Rows
                row = dt.Rows(iIndex)
                ' A null Active makes CBool throw, and the Catch ends this table at that row.
                udtProject.Active = CBool(row.Item("Active"))

                ' Image3 and Image4 decide below whether the third and fourth slots show the
                ' stored picture or Blank_256.png.
                bLineImage = False
                bManuscriptImage = False
                ' The flags are worked out before the view test, so they are ready for the third
                ' and fourth slots of every row that passes.
                If Not (DBNull.Value.Equals(row.Item("Image3"))) AndAlso CStr(row.Item("Image3")) <> String.Empty Then
                    bLineImage = True
                End If
                If Not (DBNull.Value.Equals(row.Item("Image4"))) AndAlso CStr(row.Item("Image4")) <> String.Empty Then
                    bManuscriptImage = True
                End If

                If (sView = "Show All") Or _
                        (sView = "Show Active Only" And udtProject.Active) Then
                    ' Type is tested against the same udtShow.ShowType that the Equipment and
                    ' Notions loaders use.
                    If Not (DBNull.Value.Equals(row.Item("Type"))) AndAlso _
                         CStr(row.Item("Type")) = udtShow.ShowType OrElse _
                          udtShow.ShowType = "All" Then
                        ' The first slot takes the placeholder when Image1 is null or empty.
                        If DBNull.Value.Equals(row.Item("Image1")) _
                                 OrElse CStr(row.Item("Image1")) = String.Empty Then
                            sFilname = "Blank_256.png"
                        Else
                            ' CStr throws here on a null Name, which ends this table through the
                            ' Catch.
                            udtProject.Name = CStr(row.Item("Name"))
                            udtProject.Image1 = CStr(row.Item("Image1"))
                            sFilname = udtProject.Image1
                        End If
                        If IO.File.Exists(sPath & sFilname) Then
                            dblRatio = 1.0
                            iCount += 1

                            If Not IsEvenNum(iCount) Then
                                sBodyText &= "<tr>" & vbCrLf
                            End If
                            sBodyText &= "<td ""colspan=1"">" & vbCrLf
                            Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                            If sizeImg.Height > sizeImg.Width Then
                                If sizeImg.Height > iSize Then
                                    ' For 720 wide by 1280 tall at Large, (1024 / 256) + 1 = 5,
                                    ' giving a tag of 144 by 256.
                                    dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                                End If
                            Else
                                If sizeImg.Width > iSize Then
                                    ' For 1920 wide by 1080 tall at Medium, (1792 / 128) + 1 = 15,
                                    ' giving a tag of 128 by 72.
                                    dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                                End If
                            End If

                            sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                            "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                             "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                            If sFilname = "Blank_256.png" Then
                                sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText &= "<p class=""textCaption"">" & udtProject.Name & "</p>" & vbCrLf
                            End If
                            sBodyText &= "</td>" & vbCrLf
                            If IsEvenNum(iCount) Then
                                sBodyText &= "</tr>" & vbCrLf
                            End If
                        End If

                    ' Though indented at the level of the Type test, this Image2 block and the two
                    ' slot blocks after it sit inside it; the two End If lines before iIndex close
                    ' Type and the view test.
                    If DBNull.Value.Equals(row.Item("Image2")) OrElse CStr(row.Item("Image2")) = String.Empty Then
                        sFilname = "Blank_256.png"
                    Else
                        udtProject.Name = CStr(row.Item("Name"))
                        udtProject.Image2 = CStr(row.Item("Image2"))
                        sFilname = udtProject.Image2
                    End If
                    If IO.File.Exists(sPath & sFilname) Then
                        dblRatio = 1.0
                        iCount += 1

                        If Not IsEvenNum(iCount) Then
                            sBodyText &= "<tr>" & vbCrLf
                        End If
                        sBodyText &= "<td ""colspan=1"">" & vbCrLf
                        Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                        If sizeImg.Height > sizeImg.Width Then
                            If sizeImg.Height > iSize Then
                                dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                            End If
                        Else
                            If sizeImg.Width > iSize Then
                                dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                            End If
                        End If

                        sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                        "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                         "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                        If sFilname = "Blank_256.png" Then
                            sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                        Else
                            sBodyText &= "<p class=""textCaption"">" & udtProject.Name & "</p>" & vbCrLf
                        End If
                        sBodyText &= "</td>" & vbCrLf
                        If IsEvenNum(iCount) Then
                            sBodyText &= "</tr>" & vbCrLf
                        End If
                    End If
                ' The placeholder stands in for Image3 only when Image4 is present and Image3 is
                ' not.
                If Not (bLineImage) And (bManuscriptImage) Then
                    sFilname = "Blank_256.png"
                Else
                    ' If neither Image3 nor Image4 is present, this branch runs with an empty
                    ' name, and the file test finds nothing, so no cell is written.
                    udtProject.Name = CStr(row.Item("Name"))
                    ' ToString turns a null Image3 into an empty string rather than throwing.
                    udtProject.Image3 = row.Item("Image3").ToString
                    sFilname = udtProject.Image3
                End If
                ' A project whose four files all exist raises iCount by four, which makes two
                ' whole table rows.
                If IO.File.Exists(sPath & sFilname) Then
                    dblRatio = 1.0
                    iCount += 1

                    If Not IsEvenNum(iCount) Then
                        sBodyText &= "<tr>" & vbCrLf
                    End If
                    sBodyText &= "<td ""colspan=1"">" & vbCrLf
                    Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                    If sizeImg.Height > sizeImg.Width Then
                        If sizeImg.Height > iSize Then
                            ' For 90 wide by 160 tall at Small, (96 / 64) + 1 = 2.5, giving a tag
                            ' of 36 by 64.
                            dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                        End If
                    Else
                        If sizeImg.Width > iSize Then
                            ' A 64 by 48 image at Small is not wider than 64, so it keeps ratio
                            ' 1.0 and is shown at 64 by 48.
                            dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                        End If
                    End If

                    sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                    "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                     "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                    If sFilname = "Blank_256.png" Then
                        sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                    Else
                        sBodyText &= "<p class=""textCaption"">" & udtProject.Name & "</p>" & vbCrLf
                    End If
                    sBodyText &= "</td>" & vbCrLf
                    If IsEvenNum(iCount) Then
                        sBodyText &= "</tr>" & vbCrLf
                    End If
                End If

                ' The placeholder stands in for Image4 only when Image3 is present and Image4 is
                ' not.
                If bLineImage And Not (bManuscriptImage) Then
                    sFilname = "Blank_256.png"
                Else
                    ' Name is read again for this row before the real or empty Image4 is used.
                    udtProject.Name = CStr(row.Item("Name"))
                    udtProject.Image4 = row.Item("Image4").ToString
                    sFilname = udtProject.Image4
                End If
                ' The fourth slot's count decides whether this project leaves its last table row
                ' open for the next written cell in this section.
                If IO.File.Exists(sPath & sFilname) Then
                    dblRatio = 1.0
                    iCount += 1

                    If Not IsEvenNum(iCount) Then
                        sBodyText &= "<tr>" & vbCrLf
                    End If
                    sBodyText &= "<td ""colspan=1"">" & vbCrLf
                    Dim sizeImg As Bitmap = LoadImageFile(sPath & sFilname)
                    If sizeImg.Height > sizeImg.Width Then
                        If sizeImg.Height > iSize Then
                            ' For 400 wide by 1000 tall at Large, (744 / 256) + 1 = 3.90625,
                            ' giving a tag of 102.4 by 256.
                            dblRatio = ((sizeImg.Height - iSize) / iSize) + 1
                        End If
                    Else
                        If sizeImg.Width > iSize Then
                            ' For 3000 wide by 2000 tall at Large, (2744 / 256) + 1 = 11.71875,
                            ' giving a tag of 256 by about 170.67.
                            dblRatio = ((sizeImg.Width - iSize) / iSize) + 1
                        End If
                    End If

                    sBodyText &= "<div class=""padding"" align=""center""><img src=""" & sPath & sFilname & """" & _
                                    "alt=""brivomex.example"" width=""" & CStr(sizeImg.Width / dblRatio) & """ " & _
                                     "height=""" & CStr(sizeImg.Height / dblRatio) & """ /></div>" & vbCrLf
                    If sFilname = "Blank_256.png" Then
                        sBodyText &= "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                    Else
                        sBodyText &= "<p class=""textCaption"">" & udtProject.Name & "</p>" & vbCrLf
                    End If
                    sBodyText &= "</td>" & vbCrLf
                    If IsEvenNum(iCount) Then
                        sBodyText &= "</tr>" & vbCrLf
                    End If
                End If
                    End If
                End If
                iIndex += 1
            Next

        Catch ex As Exception
            ' After GeneralError returns, control goes back to GenerateCatalogHTML, which then
            ' adds the footer and writes the file.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
End Module
