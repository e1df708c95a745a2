' Appends fixed help-page HTML to a string passed ByRef, building the page as table rows. Each
' routine except the footer adds one complete tr/td, so it must be called while a table is open in
' sBodyText. Text and labels are concatenated without escaping, so any markup in them reaches the
' page as written.
Option Strict On
Option Explicit On

Module modHelpHTML
    ''' <summary>
    ''' Here the spacer div comes before the heading, while the H2 to H4 routines put it after.
    ''' </summary>
    Friend Sub InsertHelpH1(sLabel As String, ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "<h1>" & sLabel & "</h1>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub
    Friend Sub InsertHelpH2(sLabel As String, ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<h2>" & sLabel & "</h2>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub
    Friend Sub InsertHelpH3(sLabel As String, ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<h3>" & sLabel & "</h3>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub
    Friend Sub InsertHelpH4(sLabel As String, ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<h4>" & sLabel & "</h4>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Heading and body rows use a single-column cell, while the note and centred-line rows span
    ''' three columns like the image and divider rows in modHTML.
    ''' </summary>
    Friend Sub InsertHelpRow(sText As String, ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=""textHelpBody"">" & sText & "</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

    End Sub
    ''' <summary>
    ''' The NOTE label gets its own styled span ahead of the note text, and a spacer row follows.
    ''' </summary>
    Friend Sub InsertHelpNoteHTML(sNote As String, ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""3"">" & vbCrLf
        sBodyText &= "<div class=""textHelpBody""><span class=""txt-dkredbold"">NOTE: </span>" & sNote & "</div>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Opens and closes a table of its own, so it belongs after the body table has been ended, for
    ''' example by EndHTMLTableHTML, and before EndHTMLDoc.
    ''' </summary>
    Friend Sub InsertHelpFooterHTML(ByRef sBodyText As String)
        sBodyText &= "<table>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        ' Reuses the full-length gray divider string from modHTML above the footer lines.
        sBodyText &= modHTML.gsGrayDivider & vbCrLf
        sBodyText &= "<div class=""textFooter"">Copyright: 1995-Present Bramblewood Crafts Co.  All rights reserved.</div>" & vbCrLf
        sBodyText &= "<div class=""textFooter"">No part of this document may be reproduced or distributed in any form or format</div>" & vbCrLf
        sBodyText &= "<div class=""textFooter"">without the express written consent of Bramblewood Crafts Co.</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "</table>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Uses the textHeader class that InsertTableHeadingHTML gives to table titles, so this line
    ''' looks like a heading inside the body.
    ''' </summary>
    Friend Sub InsertCenteredLineHTML(sText As String, ByRef sBodyText As String)
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""3"">" & vbCrLf
        sBodyText &= "<div class=""textHeader"">" & sText & "</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub

End Module
