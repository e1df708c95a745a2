''' <summary>
''' Inserts the images stored on each record kind's current record into the report editor rtfEdit,
''' one Place*Images routine per kind. Each routine first refreshes the shared field sImagePath
''' through GetReportsFilePath, then joins that folder to the stored file names. When both names of
''' a pair are set, both paths go to PlaceImagesTwoWithCaptionWORD. When only one is set, the file
''' must exist before an optional section divider and a single captioned image are added. Patterns
''' and projects repeat this for a second pair, Image3 and Image4.
''' </summary>
Module modReportImages
    'uses list of images to insert

    Private sImagePath As String
    ''' <summary>
    ''' Indent passed to every InsertSectionDivider call in this module; being ReadOnly and zero,
    ''' every divider here is placed unindented.
    ''' </summary>
    Private ReadOnly iIndent As Integer = 0

#Region "Place Images"
    ''' <summary>
    ''' Places the embroidery record's images; with Image1 and Image2 both empty nothing at all is
    ''' written, not even a divider.
    ''' </summary>
    Friend Sub PlaceEmbroideryImages()
        Dim sImage As String
        Dim sImage2 As String

        ' sImagePath is refilled on each call, so every routine in this module always uses the
        ' current reports folder. Names are appended with & and no separator is added here: a
        ' folder value "imgs\" and Image1 "a.jpg" give "imgs\a.jpg".
        GetReportsFilePath(sImagePath)

        'pick up image paths
        If (udtEmbroidery.Image1 <> "" And udtEmbroidery.Image2 <> "") Then
            sImage = sImagePath & udtEmbroidery.Image1
            sImage2 = sImagePath & udtEmbroidery.Image2
            ' This pair branch adds no section divider and does no File.Exists check; only the
            ' single-image branches below do both.
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Image 1", "Image 2")

        ElseIf udtEmbroidery.Image1 <> "" Then
            ' Reached only when Image2 is empty, so Image1 is placed alone with its own caption.
            sImage = sImagePath & udtEmbroidery.Image1
            ' A missing file skips the divider as well as the image, so no divider is left with
            ' nothing under it.
            If System.IO.File.Exists(sImage) Then
                ' The divider is written before the image so that it separates the image from the
                ' text above.
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 1")
            End If

        ElseIf udtEmbroidery.Image2 <> "" Then
            ' Image1 is empty here, so Image2 is placed alone but keeps the caption "Image 2"
            ' rather than being renumbered.
            sImage = sImagePath & udtEmbroidery.Image2
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same three-way choice as the embroidery routine, driven by the equipment record
    ''' udtEquipment.
    ''' </summary>
    Friend Sub PlaceEquipmentImages()
        Dim sImage As String
        Dim sImage2 As String

        GetReportsFilePath(sImagePath)

        'pick up image paths
        If (udtEquipment.Image1 <> "" And udtEquipment.Image2 <> "") Then
            sImage = sImagePath & udtEquipment.Image1
            sImage2 = sImagePath & udtEquipment.Image2
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Image 1", "Image 2")

        ElseIf udtEquipment.Image1 <> "" Then
            sImage = sImagePath & udtEquipment.Image1
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 1")
            End If

        ElseIf udtEquipment.Image2 <> "" Then
            sImage = sImagePath & udtEquipment.Image2
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for udtFabric, but Image1 and Image2 are captioned as the front and back of the
    ''' fabric.
    ''' </summary>
    Friend Sub PlaceFabricImages()
        Dim sImage As String
        Dim sImage2 As String

        GetReportsFilePath(sImagePath)

        'pick up image paths
        If (udtFabric.Image1 <> "" And udtFabric.Image2 <> "") Then
            sImage = sImagePath & udtFabric.Image1
            sImage2 = sImagePath & udtFabric.Image2
            ' A pair keeps the front on the first slot and the back on the second, matching the
            ' single-image captions below.
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Front Image", "Back Image")

        ElseIf udtFabric.Image1 <> "" Then
            sImage = sImagePath & udtFabric.Image1
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Front Image")
            End If

        ElseIf udtFabric.Image2 <> "" Then
            sImage = sImagePath & udtFabric.Image2
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Back Image")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the embroidery routine, reading the notion record udtNotion.
    ''' </summary>
    Friend Sub PlaceNotionsImages()
        Dim sImage As String
        Dim sImage2 As String

        GetReportsFilePath(sImagePath)

        'pick up image paths
        If (udtNotion.Image1 <> "" And udtNotion.Image2 <> "") Then
            sImage = sImagePath & udtNotion.Image1
            sImage2 = sImagePath & udtNotion.Image2
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Image 1", "Image 2")

        ElseIf udtNotion.Image1 <> "" Then
            sImage = sImagePath & udtNotion.Image1
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 1")
            End If

        ElseIf udtNotion.Image2 <> "" Then
            sImage = sImagePath & udtNotion.Image2
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles two independent pairs for the pattern record: Image1/Image2 as front and back, then
    ''' Image3/Image4 with the plain caption "Image". Either pair may be empty without affecting the
    ''' other.
    ''' </summary>
    Friend Sub PlacePatternsImages()
        Dim sImage As String
        Dim sImage2 As String

        'pictures
        GetReportsFilePath(sImagePath)

        'pick up image paths
        'PAIR 1
        If (udtPattern.Image1 <> "" And udtPattern.Image2 <> "") Then
            sImage = sImagePath & udtPattern.Image1
            sImage2 = sImagePath & udtPattern.Image2
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Front Image", "Back Image")

        ElseIf udtPattern.Image1 <> "" Then
            sImage = sImagePath & udtPattern.Image1
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Front Image")
            End If

        ElseIf udtPattern.Image2 <> "" Then
            sImage = sImagePath & udtPattern.Image2
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Back Image")
            End If
        End If

        'PAIR 2
        If udtGuideText.IncludeSectionDividers And udtPattern.Image3 <> "" And udtPattern.Image4 <> "" Then
            ' Added only when dividers are on and both Image3 and Image4 are set.
            InsertSectionDivider(2, iIndent)
        End If
        ' When dividers are on, exactly one divider comes before any second-pair output. If both
        ' names are set, it was written just above and none is written inside this block. If one
        ' name is set and its file exists, the branch writes its own. If that file is missing,
        ' none is written.
        If (udtPattern.Image3 <> "" And udtPattern.Image4 <> "") Then
            sImage = sImagePath & udtPattern.Image3
            sImage2 = sImagePath & udtPattern.Image4
            ' Both extra images share the same caption, so the two are not told apart by caption
            ' text.
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Image", "Image")

        ElseIf udtPattern.Image3 <> "" Then
            sImage = sImagePath & udtPattern.Image3
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image")
            End If

        ElseIf udtPattern.Image4 <> "" Then
            sImage = sImagePath & udtPattern.Image4
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two-pair flow as the pattern routine, reading the project record udtProject.
    ''' </summary>
    Friend Sub PlaceProjectsImages()
        Dim sImage As String
        Dim sImage2 As String

        'Prep image path
        GetReportsFilePath(sImagePath)

        'pick up image paths
        'PAIR 1
        If (udtProject.Image1 <> "" And udtProject.Image2 <> "") Then
            sImage = sImagePath & udtProject.Image1
            sImage2 = sImagePath & udtProject.Image2
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Front Image", "Back Image")

        ElseIf udtProject.Image1 <> "" Then
            sImage = sImagePath & udtProject.Image1
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Front Image")
            End If

        ElseIf udtProject.Image2 <> "" Then
            sImage = sImagePath & udtProject.Image2
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Back Image")
            End If
        End If

        'PAIR 2
        If udtGuideText.IncludeSectionDividers And udtProject.Image3 <> "" And udtProject.Image4 <> "" Then
            ' Added only when dividers are on and both Image3 and Image4 are set.
            InsertSectionDivider(2, iIndent)
        End If
        ' The divider for a full second pair was already written above, so this branch adds none
        ' of its own.
        If (udtProject.Image3 <> "" And udtProject.Image4 <> "") Then
            sImage = sImagePath & udtProject.Image3
            sImage2 = sImagePath & udtProject.Image4
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Image", "Image")

        ElseIf udtProject.Image3 <> "" Then
            sImage = sImagePath & udtProject.Image3
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image")
            End If

        ElseIf udtProject.Image4 <> "" Then
            sImage = sImagePath & udtProject.Image4
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-pair flow for the publication record, which is held in udtBook.
    ''' </summary>
    Friend Sub PlacePublicationsImages()
        Dim sImage As String
        Dim sImage2 As String

        'Prep image path
        GetReportsFilePath(sImagePath)

        'pick up image paths
        If (udtBook.Image1 <> "" And udtBook.Image2 <> "") Then
            sImage = sImagePath & udtBook.Image1
            sImage2 = sImagePath & udtBook.Image2
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage, sImage2, "Image 1", "Image 2")

        ElseIf udtBook.Image1 <> "" Then
            sImage = sImagePath & udtBook.Image1
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 1")
            End If

        ElseIf udtBook.Image2 <> "" Then
            sImage = sImagePath & udtBook.Image2
            If System.IO.File.Exists(sImage) Then
                If udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(2, iIndent)
                End If
                PlaceImageWithCaptionBelowNoTable475(sImage, "Image 2")
            End If
        End If
    End Sub
#End Region
End Module
