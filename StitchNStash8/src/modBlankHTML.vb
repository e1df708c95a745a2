' Builds seven printable blank record forms as static HTML pages (fabric, notion, publication,
' embroidery, equipment, pattern and project) and writes each one to a file path supplied by the
' caller. Every routine follows the same path: it clears the shared buffer sBodyText, appends a
' fixed head that links the stylesheet in sCSS, appends one table of section headings, divider
' bands and label-only rows, and then overwrites the target file with the finished text. No record
' data is read, so the only variable content is the output path and the divider strings
' gsBlueDividerSM, gsGoldDividerSM, gsRedDividerSM and gsGrayDivider, which are inserted as given.
' All routines share one buffer, so each must finish its write before another routine here starts.
#Region "Imports"
Imports System.IO
#End Region
''' <summary>
''' Because this is a Module, every member is shared. There is one sBodyText and one sCSS for the
''' whole process, and the Friend routines can be called from anywhere in the same assembly without
''' creating an instance.
''' </summary>
Module modBlankHTML
    ''' <summary>
    ''' Working buffer for the page being built. Each routine sets it to an empty string before
    ''' appending, so a page never carries text from an earlier one. After the file is written it
    ''' still holds the finished page. All seven routines write into this single field, so a page is
    ''' only correct if no other routine here runs between its reset and its file write.
    ''' </summary>
    Private sBodyText As String = ""
    ''' <summary>
    ''' Relative stylesheet location placed in every page's link tag. A browser resolves it against
    ''' the folder of the written HTML file, not the program's working folder. For example, a page
    ''' saved as D:\App\Reports\fabric.html loads D:\App\Contents\HTML\css\style.css: up one level,
    ''' then down into Contents. A page saved where this path does not reach the stylesheet still
    ''' opens, but the textHeader, textTabs and textLabel300 classes get no styling.
    ''' </summary>
    Private ReadOnly sCSS As String = "../Contents/HTML/css/style.css"
#Region "print blank fabrics"
    ''' <summary>
    ''' Writes the blank fabric form to sHTMLName, replacing any file already there. After the title
    ''' row come four sections: Fabric Details with nine labels, Fabric Characteristics with six,
    ''' Vendor Details with three and Purchase Details with four. They are separated by gold, red
    ''' and blue divider bands, in that order. Only labels are emitted and no cell holds a value, so
    ''' the page prints as an empty form. Nothing here catches exceptions, so any failure to open or
    ''' write the file reaches the caller.
    ''' </summary>
    Friend Sub PrintBlankFabricRecordHTML(sHTMLName As String)
        ' Clearing first is what makes repeated calls independent. Without it, a second call would
        ' append a second complete document after the first, giving a file with two doctype lines
        ' and two html elements.
        sBodyText = ""
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        ' The doctype line appended just above must stay the very first text of the page. Browsers
        ' only render in standards mode when it precedes everything else, so moving or dropping it
        ' can change how the CSS lays out the table.
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        ' No vbCrLf follows the title, so the output line reads <title>Fabric Record</title><meta
        ' http-equiv=... with both tags together. This only affects how the source text looks, not
        ' how the page renders.
        sBodyText = sBodyText & "<title>Fabric Record</title>"
        ' Browsers that honor X-UA-Compatible use their newest document mode for this page, and
        ' others ignore the tag. Removing it only changes rendering in browsers that read it.
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        ' Declares UTF-8, which matches what StreamWriter writes when no encoding argument is
        ' passed, as at the end of this routine. If an encoding is ever given to the StreamWriter,
        ' this declaration has to change with it, or non-ASCII characters in the divider strings
        ' may display wrongly.
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        ' Doubled quotes inside a VB string produce one quote, while sCSS is inserted with none
        ' around it. The emitted tag is therefore <link href=../Contents/HTML/css/style.css
        ' rel="stylesheet" type="text/css">. An unquoted attribute value is read up to the first
        ' space or >, so sCSS must stay free of spaces, quotes and > for the whole href to be
        ' read.
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        ' Everything between here and the closing body tag is one table. Each section heading,
        ' divider band and label is a row of it, so the page's vertical order is exactly the order
        ' of the appends below.
        sBodyText = sBodyText & "<body>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<table>" & vbCrLf
        ' Title row of the form. Its single cell spans three columns, which sets the table's
        ' column count. Rows further down that hold one plain cell fill only the first column, and
        ' the remaining columns have no cells in those rows.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' The textHeader, textTabs and textLabel300 classes get their look only from the
        ' stylesheet named by sCSS. Renaming a class here without matching it in the stylesheet
        ' leaves that text in default browser styling.
        sBodyText = sBodyText & "<div class=""textHeader"">Fabric Record</div>" & vbCrLf
        ' The divider value is concatenated as-is, with no HTML encoding, so any markup it holds
        ' is rendered as markup. With the & operator a Nothing string counts as empty. If
        ' gsBlueDividerSM is Nothing, this line emits <div></div> and the title simply has no
        ' divider under it, rather than raising an error.
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' Section heading row. The div holding &nbsp; after it gives one line of space below the
        ' heading. A div with no content collapses to zero height, so replacing the entity with an
        ' empty string would remove the gap.
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Fabric Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' Every label row has this fixed shape: an opening tr, one td, a div of class textLabel300
        ' with the label text, then the closing td and tr. There is no second cell for a value. A
        ' field is added or removed by copying or deleting all five appends together. Removing
        ' only some of them leaves unbalanced tags, which browsers repair in ways that can shift
        ' the rows after it.
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Construction:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Direction:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Color Family:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Layout Type:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Storage:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Fiber Content:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Care:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Colors:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' Divider band between Fabric Details and Fabric Characteristics: a spacer line, the gold
        ' divider, then another spacer. All three sit inside one cell spanning three columns, so
        ' the divider is not confined to the narrow label column.
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsGoldDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' Second section heading. Its nbsp spacer matches the one under the first heading, so both
        ' headings sit the same distance above their first label.
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Fabric Characteristics</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Width:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Weight:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Top Selvage:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Bottom Selvage:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Label text is written exactly as it appears in the string, underscore included, because
        ' nothing here reformats or encodes it. A character such as < or & added to a label would
        ' have to be written as its HTML entity to show correctly.
        sBodyText = sBodyText & "<div class=""textLabel300"">Horizontal_Stretch:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Vertical Stretch:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Red divider band separating the fabric's own properties from the vendor block. It has
        ' the same spacer, divider, spacer shape as the gold band above and differs only in the
        ' variable used.
        sBodyText = sBodyText & "<div>" & gsRedDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' Vendor Details carries the same three labels, Name, Location and Telephone, in every
        ' form in this module except the project form, which has no vendor block at all.
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Name:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Location:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' gsBlueDividerSM is used a second time here, between the vendor and purchase blocks. The
        ' fabric page therefore shows the blue divider under its title and again at this point.
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' Purchase Details is the last section of the fabric form; its four labels close the
        ' table.
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Purchase Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity Left:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Price:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Date Purchased:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "</table>"

        ' </table> was appended without a line break, and these two tags have none either. The
        ' page therefore ends with the single output line </table></body></html>, followed only by
        ' the line break WriteLine adds.
        sBodyText = sBodyText & "</body>"
        sBodyText = sBodyText & "</html>"

        ' The False argument opens the file for overwrite: an existing file is truncated and a
        ' missing one is created. The folder must already exist, or DirectoryNotFoundException is
        ' thrown. An empty path raises ArgumentException and Nothing raises ArgumentNullException.
        ' A file held open elsewhere raises IOException, and a denied location raises
        ' UnauthorizedAccessException. Using disposes the writer even when WriteLine throws, which
        ' flushes buffered text and releases the file handle.
        Using outfile As New StreamWriter(sHTMLName, False)
            ' One call puts the whole assembled page on disk. WriteLine appends a line break after
            ' it, so this file ends with exactly one line break after </html>.
            outfile.WriteLine(sBodyText)
        End Using

    End Sub
#End Region
#Region "print blank notions"
    ''' <summary>
    ''' Writes the blank notion form to sHTMLName, overwriting any existing file. Notion Details has
    ''' eight labels: Direction and Layout Type are absent, Type is added, and Colors comes before
    ''' Care. Notion Characteristics has four labels: Width, Weight, Size and Length. The gold, red
    ''' and blue bands and the Vendor and Purchase sections follow in the same order as on the
    ''' fabric page.
    ''' </summary>
    Friend Sub PrintBlankNotionRecordHTML(sHTMLName As String)
        ' Reset before building. Right after a fabric page is written, sBodyText still holds that
        ' page, so skipping this line would put the whole fabric document ahead of the notion
        ' document in the new file.
        sBodyText = ""
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        ' From the doctype through the body tag, this head differs from the other six routines
        ' only in the title text. A change to the head, such as a new meta tag, has to be repeated
        ' in every routine to keep the pages alike.
        sBodyText = sBodyText & "<title>Notion Record</title>"
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        ' All seven pages read the same sCSS value, so editing that field moves the stylesheet
        ' reference for every form at once. A literal path written on this line would affect only
        ' the notion page.
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' The heading printed on the page and the title in the head are separate literals, so
        ' renaming the form means changing both.
        sBodyText = sBodyText & "<div class=""textHeader"">Notion Record</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        ' ----------------------------------------------------------------------------- 
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' Opens the first section. Every table row from here until the gold band describes the
        ' notion itself.
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Notion Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Construction leads both the notion and fabric detail lists, so the first row of each
        ' form's first section is the same.
        sBodyText = sBodyText & "<div class=""textLabel300"">Construction:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Type:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Color Family:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Storage:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Fiber Content:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Colors:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Care:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        ' ----------------------------------------------------------------------------- 
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Gold band that ends Notion Details. As in every band here, its spacers sit inside the
        ' same spanning cell as the divider, so the spacing moves with it if the band is moved.
        sBodyText = sBodyText & "<div>" & gsGoldDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' Notion Characteristics lists only four measures. The two selvage and two stretch labels
        ' of the fabric form are absent, and Size and Length take their place.
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Notion Characteristics</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Width:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Weight:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Size:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Length:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Red band before the vendor rows, in the same place as on the fabric page.
        sBodyText = sBodyText & "<div>" & gsRedDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Name:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Location:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Closing divider band of the vendor section; the purchase labels after it finish the
        ' page.
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Purchase Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Quantity and Quantity Left are separate labels, so the form has one line for the amount
        ' bought and another for what remains.
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity Left:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Price:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Date Purchased:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "</table>"

        ' Unlike the fabric routine, both closing tags here end with vbCrLf while </table> does
        ' not. The output therefore ends with </table></body>, then </html> on its own line, then
        ' an empty line from WriteLine's extra line break.
        sBodyText = sBodyText & "</body>" & vbCrLf
        sBodyText = sBodyText & "</html>" & vbCrLf

        ' The file is complete only after End Using. A caller that opens or prints sHTMLName must
        ' wait until this routine returns.
        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using
    End Sub
#End Region
#Region "print blank books"
    ''' <summary>
    ''' Writes the blank publication form to sHTMLName, overwriting any existing file. The title row
    ''' is followed directly by twelve labels, with no section heading or spacer. Description and
    ''' Notes each sit between gray divider bands, a red band follows, and Vendor Details closes the
    ''' page. There is no purchase section; Cost is one of the twelve leading labels instead.
    ''' </summary>
    Friend Sub PrintBlankBookRecordHTML(sHTMLName As String)
        sBodyText = ""
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        ' The title and heading both read Publication Record. The file name comes only from the
        ' caller's sHTMLName, so nothing ties the name on disk to this text.
        sBodyText = sBodyText & "<title>Publication Record</title>"
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">Publication Record</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' With no textTabs heading, the first label follows the title divider directly. The only
        ' vertical gap is whatever margin the stylesheet gives these classes.
        sBodyText = sBodyText & "<div class=""textLabel300"">Title:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Category:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Authors:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Publisher:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Subject:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Format:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Date/Issue is a single label; the slash is plain text and needs no escaping in HTML.
        sBodyText = sBodyText & "<div class=""textLabel300"">Date/Issue:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Cost:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">ISBN:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        ' Second cell of the ISBN row, the only row in this module with more than one cell. It
        ' holds an empty div of class textData400, so it shows nothing unless the stylesheet gives
        ' that class a size or border.
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textData400""></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Loaned To:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Storage:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Source:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' First gray band, separating the twelve catalogue labels from Description. Only the
        ' publication and embroidery forms use gsGrayDivider.
        sBodyText = sBodyText & "<div>" & gsGrayDivider & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Description gets a row to itself between two gray bands, instead of sitting in the list
        ' above.
        sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Second gray band, dividing Description from Notes. The blank source line below it adds
        ' nothing to the output.
        sBodyText = sBodyText & "<div>" & gsGrayDivider & "</div>" & vbCrLf

        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Notes is the last field before the red band. On this form it stands apart from the
        ' catalogue list, whereas on the equipment form Notes is inside the details list.
        sBodyText = sBodyText & "<div class=""textLabel300"">Notes:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Red band before the vendor block, the same position it holds in every form that has
        ' vendor fields.
        sBodyText = sBodyText & "<div>" & gsRedDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' Vendor Details is the final section here, so the table ends after its Telephone row.
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Name:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Location:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "</table>"

        ' The table closes without a line break, then </body> and </html> each end with one. The
        ' tail of the output is identical to the notion form's.
        sBodyText = sBodyText & "</body>" & vbCrLf
        sBodyText = sBodyText & "</html>" & vbCrLf

        ' If opening the file fails, the exception is thrown before anything is written, and
        ' sBodyText still holds the finished publication page.
        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using
    End Sub
#End Region
#Region "print blank embroidery"
    ''' <summary>
    ''' Writes the blank embroidery form to sHTMLName, overwriting any existing file. An Embroidery
    ''' Details heading is followed by ten labels, from Category to Color Stops. Then, as on the
    ''' publication form, Description and Notes each sit between gray bands, a red band follows, and
    ''' Vendor Details ends the page with no purchase section.
    ''' </summary>
    Friend Sub PrintBlankEmbroideryRecordHTML(sHTMLName As String)
        sBodyText = ""
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>Embroidery Record</title>"
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">Embroidery Record</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        ' Unlike the publication form, this page has a section heading and spacer before its first
        ' label.
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Embroidery Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Category:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Color Family:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Company:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Artist:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Source:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Dimensions:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Stitch Count, Formats, Colors and Color Stops are separate rows, each carrying only its
        ' label.
        sBodyText = sBodyText & "<div class=""textLabel300"">Stitch Count:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Formats:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Colors:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Color Stops is the tenth and last label of the details section, and the gray band
        ' follows directly.
        sBodyText = sBodyText & "<div class=""textLabel300"">Color Stops:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Gray band opening the Description block, laid out the same way as on the publication
        ' form.
        sBodyText = sBodyText & "<div>" & gsGrayDivider & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' Second gray band, between Description and Notes.
        sBodyText = sBodyText & "<div>" & gsGrayDivider & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Notes:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' After Notes, the red band and the vendor rows end this page. Like the publication form,
        ' it has labels for where an item came from but none for quantity, price or purchase date.
        sBodyText = sBodyText & "<div>" & gsRedDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Name:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Location:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "</table>"

        ' Closing tags are written in the same way as on the notion and publication forms.
        sBodyText = sBodyText & "</body>" & vbCrLf
        sBodyText = sBodyText & "</html>" & vbCrLf

        ' Nothing follows the write. sBodyText is not cleared afterward, so it holds this page
        ' until the next routine here resets it.
        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using
    End Sub
#End Region
#Region "print blank equipment"
    ''' <summary>
    ''' Writes the blank equipment form to sHTMLName, overwriting any existing file. Equipment
    ''' Details lists ten labels, from Storage to Notes, with no gray bands, so Description and
    ''' Notes are ordinary rows in the list. A red band, Vendor Details, a blue band and Purchase
    ''' Details follow, the same trailing order as on the fabric and notion forms.
    ''' </summary>
    Friend Sub PrintBlankEquipmentRecordHTML(sHTMLName As String)
        sBodyText = ""
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>Equipment Record</title>"
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">Equipment Record</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Equipment Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Storage leads this list, whereas the fabric and notion forms place it mid-list. The row
        ' order here is the order printed.
        sBodyText = sBodyText & "<div class=""textLabel300"">Storage:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Type:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Manufacturer:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Model:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Serial Number:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Warranty:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Dimensions:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Accessories:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Notes closes the details list, and the red band comes immediately after it with no gray
        ' band in between.
        sBodyText = sBodyText & "<div class=""textLabel300"">Notes:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsRedDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Name:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Location:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        ' ----------------------------------------------------------------------------- 
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' This blue band marks the start of the purchase part of the page, matching the fabric and
        ' notion layouts.
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Purchase Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' The four purchase labels are the same on the fabric, notion and equipment forms, in the
        ' same order.
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity Left:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Price:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Date Purchased:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "</table>"

        ' Same closing pattern as the notion form: </table></body> on one line, </html> on the
        ' next, then WriteLine's line break.
        sBodyText = sBodyText & "</body>" & vbCrLf
        sBodyText = sBodyText & "</html>" & vbCrLf

        ' Because the file is opened in overwrite mode, printing the blank equipment form to an
        ' existing path replaces it entirely rather than adding a second copy.
        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using
    End Sub
#End Region
#Region "print blank patterns"
    ''' <summary>
    ''' Writes the blank pattern form to sHTMLName, overwriting any existing file. A single Pattern
    ''' Details section holds nineteen labels, a red band follows, and Vendor Details ends the page.
    ''' There are no gray or gold bands, no blue band after the title's, and no purchase section.
    ''' Width and Quantity each appear twice in the list, so the form prints two rows for each.
    ''' </summary>
    Friend Sub PrintBlankPatternRecordHTML(sHTMLName As String)
        sBodyText = ""
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>Pattern Record</title>"
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">Pattern Record</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Pattern Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Number is the first label. Like every label here, it is written verbatim.
        sBodyText = sBodyText & "<div class=""textLabel300"">Number:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Company:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Category:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Body Type:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Storage:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Size Range:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Source:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Fabrics:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Notions:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Notes:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' First Width and Quantity pair, placed after Notes and before the second pair.
        sBodyText = sBodyText & "<div class=""textLabel300"">Width:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' A second Width row follows the first Quantity, so the form has Width, Quantity, Width,
        ' Quantity in alternating order. Deleting one pair changes the printed form.
        sBodyText = sBodyText & "<div class=""textLabel300"">Width:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Quantity:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Zippers, Buttons, Hooks and Snaps are the last four labels before the red band.
        sBodyText = sBodyText & "<div class=""textLabel300"">Zippers:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Buttons:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Hooks:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Snaps:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' The red band is the only divider after the title on this page. It separates the nineteen
        ' detail rows from the vendor rows.
        sBodyText = sBodyText & "<div>" & gsRedDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Name:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Location:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "</table>" & vbCrLf

        ' Here </table> also ended with vbCrLf, so every closing tag is on its own output line.
        ' With WriteLine's break, the file ends in a blank line.
        sBodyText = sBodyText & "</body>" & vbCrLf
        sBodyText = sBodyText & "</html>" & vbCrLf

        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using
    End Sub
#End Region
#Region "print blank projects"
    ''' <summary>
    ''' Writes the blank project form to sHTMLName, overwriting any existing file. After the title
    ''' row, it has only a Project Details section of thirteen labels, from Type to Notes. Unlike
    ''' every other form, it has no divider band after the title's and no vendor or purchase
    ''' section. Fabric is listed twice, so two fabric rows print.
    ''' </summary>
    Friend Sub PrintBlankProjectRecordHTML(sHTMLName As String)
        sBodyText = ""
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>Project Record</title>"
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textHeader"">Project Record</div>" & vbCrLf
        sBodyText = sBodyText & "<div>" & gsBlueDividerSM & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
        sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Project Details</div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Type:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Start and Finish are separate label rows. Nothing here formats or checks dates, since no
        ' value is ever written.
        sBodyText = sBodyText & "<div class=""textLabel300"">Start:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Finish:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Pattern:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Size:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' First of two identical Fabric rows. Both use the same label text, so on paper they
        ' differ only by position.
        sBodyText = sBodyText & "<div class=""textLabel300"">Fabric:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Fabric:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Color:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Cost:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' The label text has a space before the colon and is printed that way; editing it changes
        ' only the page text.
        sBodyText = sBodyText & "<div class=""textLabel300"">Inspiration :</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<div class=""textLabel300"">Embellishment:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' Notes is the final row, and the table closes right after it with no trailing divider or
        ' section.
        sBodyText = sBodyText & "<div class=""textLabel300"">Notes:</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        '-----------------------------------------------------------------------------
        sBodyText = sBodyText & "</table>" & vbCrLf

        ' The closing tags follow the pattern form's: every closing tag on its own line and a
        ' blank line at the end of the file.
        sBodyText = sBodyText & "</body>" & vbCrLf
        sBodyText = sBodyText & "</html>" & vbCrLf

        ' Like the other routines, this one returns only after the writer is disposed, so the
        ' finished file can be opened by the caller as soon as the call completes.
        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using
    End Sub
#End Region
End Module
