Option Strict On
Option Explicit On


Module modHTML
    ''' <summary>
    ''' These are full-width rules. The colour comes from the CSS class; the equals signs are only
    ''' the visible text.
    ''' </summary>
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"


    ''' <summary>
    ''' Shorter versions of the same rules, using the same classes.
    ''' </summary>
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>"
    ''' <summary>
    ''' Opens a row, a cell and an ordered list. EndNumberedListRowHTML must follow to close all
    ''' three. sColSpan goes into the attribute as given, for example "3". When bStepLabel is False,
    ''' a blank spacer line goes above the list.
    ''' </summary>
    Friend Sub CreateNumberedListRowHTML(bStepLabel As Boolean, sColSpan As String, ByRef sBodyText As String)
        '  Append ordered list HTML paragraph

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""" & sColSpan & """>" & vbCrLf
        If bStepLabel = False Then sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
        '  after the label is added without carriage returns We'll add an ordered list with numbering
        '  created with css 
        sBodyText &= "<ol>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Closes what CreateNumberedListRowHTML opened, in reverse order.
    ''' </summary>
    Friend Sub EndNumberedListRowHTML(ByRef sBodyText As String)
        ' end ordered list free space   
        sBodyText &= "</ol>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub
    Friend Sub CreateBulletListRowHTML(sColSpan As String, ByRef sBodyText As String)
        '  Append unordered list HTML paragraph
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""" & sColSpan & """>" & vbCrLf
        '  bullets are created with css 
        sBodyText &= "<ul class=""list-body"">" & vbCrLf
    End Sub
    ''' <summary>
    ''' Setting gbResetArrowColor makes the next GetArrowColor call restart its sequence, so each
    ''' bullet list begins with the same colour.
    ''' </summary>
    Friend Sub EndBulletListRowHTML(ByRef sBodyText As String)
        ' end unordered list free space    
        sBodyText &= "</ul>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        gbResetArrowColor = True
    End Sub
    Friend Sub AppendNumberedListItemHTML(sText As String, ByRef sBodyText As String)
        '  create numbered list item text
        sBodyText &= "<li>" & sText & "</li>" & vbCrLf
    End Sub
    ''' <summary>
    ''' sColor is expected to be one of the names GetArrowColor returns. The class then becomes, for
    ''' example, "green-arrow".
    ''' </summary>
    Friend Sub AppendBulletItemHTMLArrow(sColor As String, sText As String,
                                         ByRef sBodyText As String)
        '  Append a new list item with appropriate bullet symbol
        '  Append the paragraph text
        sBodyText &= "<li class=""" & sColor & "-arrow" & """>" & "<span" & " class=""textListBody"">" & sText & "</span></li>" & vbCrLf
    End Sub
    Friend Sub AppendBulletItemHTMLArrowIndented(sColor As String, sText As String,
                                                 ByRef sBodyText As String)
        '  Append a new list item with appropriate bullet symbol
        '  Append the paragraph text

        sBodyText &= "<li class="" ident-left-20 " & sColor & "-arrow" & """>" & "<span" & " class=""textListBody"">" & sText & "</span></li>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Opens html, head and body. EndHTMLDoc closes body and html.
    ''' </summary>
    Friend Sub InsertHTMLHeadHTML(sTitle As String, sCSS As String,
                                  ByRef sBodyText As String)
        '  Insert document START
        sBodyText &= "<!doctype html>" & vbCrLf
        sBodyText &= "<html>" & vbCrLf
        '  Insert HEAD start tag
        sBodyText &= "<head>" & vbCrLf
        '  Insert Document Title 
        sBodyText &= "<title>" & sTitle & "</title>" & vbCrLf
        ' X-UA-Compatible asks Internet Explorer based renderers to use their newest document
        ' mode.
        sBodyText &= "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
        sBodyText &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        '  Insert CSS link
        sBodyText &= "<link href=""" & sCSS & """ rel=""stylesheet"" " & "style type=""text/css"" />" & vbCrLf
        sBodyText &= "</head>" & vbCrLf
        sBodyText &= "<body>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Leaves the table open after the heading row; end it with EndHTMLTableHTML. An empty sDivider
    ''' leaves out the divider line.
    ''' </summary>
    Friend Sub InsertTableHeadingHTML(sTitle As String, sDivider As String, sColSpan As String, ByRef sBodyText As String)
        sBodyText &= "<table>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""" & sColSpan & """>" & vbCrLf
        sBodyText &= "<div class=""textHeader"">" & sTitle & "</div>" & vbCrLf
        If sDivider <> String.Empty Then sBodyText &= sDivider & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
    End Sub
    ''' <summary>
    ''' Writes the same head as InsertHTMLHeadHTML, then opens a table for the article rows.
    ''' </summary>
    Friend Sub InsertArticleTableHeadingHTML(sTitle As String, sCSS As String,
                                  ByRef sBodyText As String)
        '  Insert document START
        sBodyText &= "<!doctype html>" & vbCrLf
        sBodyText &= "<html>" & vbCrLf
        '  Insert HEAD start tag
        sBodyText &= "<head>" & vbCrLf
        '  Insert Document Title 
        sBodyText &= "<title>" & sTitle & "</title>" & vbCrLf
        sBodyText &= "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >"
        sBodyText &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        '  Insert CSS link
        sBodyText &= "<link href=""" & sCSS & """ rel=""stylesheet"" " & "style type=""text/css"" />" & vbCrLf
        sBodyText &= "</head>" & vbCrLf
        sBodyText &= "<body>" & vbCrLf


        sBodyText &= "<table>" & vbCrLf


    End Sub
    ''' <summary>
    ''' Expects a cell and a row still open from the last content, and closes them together with the
    ''' table.
    ''' </summary>
    Friend Sub EndHTMLTableHTML(ByRef sBodyText As String)
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "</table>"
    End Sub
    Friend Sub EndHTMLDoc(ByRef sBodyText As String)
        '  complete the document with HTML/BODY close tags
        sBodyText &= "</body>"
        sBodyText &= "</html>"
    End Sub
    Friend Sub PlaceLogoImageHTML(ByRef sBodyText As String)
        Dim Bitmap As Bitmap
        Dim sImageFilePath As String = gsSystemPath & "\Help\Images\misc\WGLogo.png"
        Dim dResizeFactor As Double = 1.0
        ' Nothing is written when the file is missing, so the page then has no logo.
        If IO.File.Exists(sImageFilePath) Then
            ' Read through System.IO, which resolves the path as File.Exists did; GDI+ opening the
            ' file itself does not.
            Bitmap = LoadImageFile(sImageFilePath)
            '  resize image to about 700 pixels wide
            If Bitmap.Width > 700 Then dResizeFactor = CDbl(Bitmap.Width - 700) / 700 + 1
            '  place the image
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            sBodyText &= "<div><img src=""" & sImageFilePath & """" & "alt=""" & """ " &
            "width=""" & CInt(Bitmap.Width / dResizeFactor) & """" & " " &
            "height=""" & CInt(Bitmap.Height / dResizeFactor) & """" & " /></div>" & vbCrLf
            Bitmap.Dispose()
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If
    End Sub
    ''' <summary>
    ''' sImageName is used both to test the file and as the img src, so it must be a path the
    ''' renderer can open directly.
    ''' </summary>
    Friend Sub PlaceArticleImageBelow(ByRef sBodyText As String, sImageName As String,
                                     sCaption As String)
        '   this sub appends an image resized to fit the page width and then
        '   adds the caption below it.
        '   This method requires that paths to .jpgs be saved in the database as absolute paths
        Dim Bitmap As Bitmap
        Dim dResizeFactor As Double = 1.0
        Dim iPageWidth As Integer = 700
        iPageWidth = 600
        ' A missing file adds nothing, not even the spacer row or the caption.
        If IO.File.Exists(sImageName) Then
            Bitmap = New Bitmap(sImageName)
            ' add space above the image
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            sBodyText &= "<br />" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
            '  resize image to about 600 pixels wide
            If Bitmap.Width > iPageWidth Then dResizeFactor = CDbl(Bitmap.Width - iPageWidth) / CDbl(iPageWidth) + 1
            '  add a tr and td for the image
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=""3"">" & vbCrLf
            '  place the image
            sBodyText &= "<div>" & "<img src=""" & sImageName & """" & "class=""center""alt=""" & """ " &
                "width=""" & CInt(Bitmap.Width / dResizeFactor) & """" & " " &
                "height=""" & CInt(Bitmap.Height / dResizeFactor) & """" & " />" & "</div>" & vbCrLf
            Bitmap.Dispose()
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            ' The caption row is left out when the caption is empty.
            If sCaption <> String.Empty Then
                '  add a tr and td for the caption
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td colspan=""3"">" & vbCrLf
                sBodyText &= "<br />" & vbCrLf
                sBodyText &= "<div class=""textCaption"">" & sCaption & "</div>" & vbCrLf
                sBodyText &= "<br />" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If
        End If
    End Sub
    Friend Sub InsertHelpImageDivider(ByRef sBodyText As String)
        ' The static counter keeps its value between calls, so successive dividers cycle blue,
        ' red, green, gold, gray.
        Static intCount As Integer
        Dim sDividerColor As String
        '  Cycle the color of the divider image
        '  Increment the color switch

        If gbResetDividerColor = True Then
            intCount = 0
            gbResetDividerColor = False
        End If
        Select Case intCount
            Case 0, 5, 10, 15, 20, 25
                '  Use the BLUE divider

                sDividerColor = gsBlueDivider

            Case 1, 6, 11, 16, 21, 26
                '  Use the RED divider

                sDividerColor = gsRedDivider

            Case 2, 7, 12, 17, 22, 27
                sDividerColor = gsGreenDivider

            Case 3, 8, 13, 18, 23, 28
                sDividerColor = gsGoldDivider

            Case 4, 9, 14, 19, 24, 29
                sDividerColor = gsGrayDivider

            ' From the 31st divider on, the count is past 29, so every divider is blue until the
            ' next reset.
            Case Else

                sDividerColor = gsBlueDivider
        End Select
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=""3"">" & vbCrLf
        sBodyText &= sDividerColor & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        intCount = intCount + 1
    End Sub
    Friend Function GetArrowColor() As String
        ' The counter is raised before the Select. After a reset the first arrow is blue, then
        ' green, gold, purple, pink. From the 30th call on, every arrow is blue until
        ' gbResetArrowColor is set again.
        Static mintDividerColorHTML As Integer
        If gbResetArrowColor = True Then
            mintDividerColorHTML = 0
            gbResetArrowColor = False
        End If
        '  Increment the color switch
        mintDividerColorHTML = mintDividerColorHTML + 1
        Select Case mintDividerColorHTML
            Case 0, 5, 10, 15, 20, 25
                '  Use the PINK arrow
                GetArrowColor = "pink"
            Case 1, 6, 11, 16, 21, 26
                '  Use the BLUE arrow
                GetArrowColor = "blue"
            Case 2, 7, 12, 17, 22, 27
                '  Use the GREEN arrow
                GetArrowColor = "green"
            Case 3, 8, 13, 18, 23, 28
                '  Use the GOLD arrow
                GetArrowColor = "gold"
            Case 4, 9, 14, 19, 24, 29
                '  Use the PURPLE arrow
                GetArrowColor = "purple"
            Case Else
                GetArrowColor = "blue"
        End Select

    End Function
End Module
