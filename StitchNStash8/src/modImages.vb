' Imports a picture the user picks into one numbered image slot of the current item record
' (udtFabric, udtPattern and the like), shows it, and writes two copies of it under the reports
' folder. OpenImage chooses the record from giWelcomeFlag and the slot from iImage. It loads the
' file into the matching picture box, builds the copy's name and stores that name in the record.
' It then saves the untouched picture into the Original subfolder and hands the same source file
' to resizeImage, which writes a copy that may be shrunk, in the format its extension names. Every
' write goes through SaveImageFile, and LoadImageFile reads images back without keeping the file
' open.
Imports System.Drawing.Imaging
Imports System.IO

Module modImages
    ''' <summary>
    ''' These fields are module-level, so their values outlive a call. destFileName is set inside
    ''' OpenImage's branches and read after the Select ends. sImagePath is passed to
    ''' GetReportsFilePath and then used as the folder.
    ''' </summary>
    Private fName, sImagePath, destFileName As String
    ''' <summary>
    ''' This field is Friend, so other modules can read it. It holds the last image that resizeImage
    ''' opened from a source file, and it is replaced on each call.
    ''' </summary>
    Friend iSourceImage As Bitmap = Nothing
    ''' <summary>
    ''' The target width and height, x here and y below, are worked out in OpenImage and passed to
    ''' resizeImage as arguments of the same names.
    ''' </summary>
    Private x As Integer = 0
    Private y As Integer = 0

    ''' <summary>
    ''' sFileExt is appended straight after the slot number, so it must carry its leading dot
    ''' (".jpg") for resizeImage to recognise the format. Any exception in any step is caught and
    ''' sent to GeneralError, so the caller sees none. The record may already hold the new image
    ''' name when a later step fails.
    ''' </summary>
    Friend Sub OpenImage(ByVal sFileName As String, ByVal sFileExt As String, ByVal iImage As Integer)
        Dim sReportsPath As String = ""

        Try
            ' The flag values 0 to 6 select Fabric, Notion, Pattern, Book, Embroidery, Equipment
            ' and Project, in that order. Pattern, Book and Project handle slots 1 to 4; the other
            ' types handle slots 1 and 2.
            Select Case giWelcomeFlag
                Case 0
                    ' sImagePath is read as the folder right after this call, so
                    ' GetReportsFilePath is relied on to fill it in. Both the delete check and the
                    ' two saves use that folder.
                    GetReportsFilePath(sImagePath)
                    sReportsPath = sImagePath
                    Select Case iImage
                        Case 1
                            ' Load reads sFileName here, so an unreadable file throws before the
                            ' record's image name is changed.
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            ' Worked example: a Name of "Linen", slot 1 and ".jpg" give
                            ' "Linen_1.jpg". Each slot of a record therefore gets its own file
                            ' name, and picking a new picture for the same slot reuses that name.
                            destFileName = udtFabric.Name & "_" & iImage & sFileExt
                            udtFabric.Image1 = destFileName

                            ' This removes an earlier copy with the same name from the folder
                            ' before the new copy is written there.
                            If File.Exists(sImagePath & udtFabric.Image1) Then Kill(sImagePath & udtFabric.Image1)
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtFabric.Name & "_" & iImage & sFileExt
                            udtFabric.Image2 = destFileName

                            If File.Exists(sImagePath & udtFabric.Image2) Then Kill(sImagePath & udtFabric.Image2)
                    End Select
                Case 1
                    GetReportsFilePath(sImagePath)
                    sReportsPath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtNotion.Name & "_" & iImage & sFileExt
                            udtNotion.Image1 = destFileName

                            If File.Exists(sImagePath & udtNotion.Image1) Then Kill(sImagePath & udtNotion.Image1)
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtNotion.Name & "_" & iImage & sFileExt
                            udtNotion.Image2 = destFileName

                            If File.Exists(sImagePath & udtNotion.Image2) Then Kill(sImagePath & udtNotion.Image2)
                    End Select
                Case 2
                    GetReportsFilePath(sImagePath)
                    sReportsPath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image1 = destFileName

                            If File.Exists(sImagePath & udtPattern.Image1) Then Kill(sImagePath & udtPattern.Image1)
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image2 = destFileName

                            If File.Exists(sImagePath & udtPattern.Image2) Then Kill(sImagePath & udtPattern.Image2)
                        Case 3
                            picPhoto3.Image = Nothing
                            picPhoto3.Load(sFileName)
                            picPhoto3.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image3 = destFileName

                            If File.Exists(sImagePath & udtPattern.Image3) Then Kill(sImagePath & udtPattern.Image3)
                        Case 4
                            picPhoto4.Image = Nothing
                            picPhoto4.Load(sFileName)
                            picPhoto4.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image4 = destFileName

                            If File.Exists(sImagePath & udtPattern.Image4) Then Kill(sImagePath & udtPattern.Image4)
                    End Select
                Case 3
                    GetReportsFilePath(sImagePath)
                    sReportsPath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image1 = destFileName

                            If File.Exists(sImagePath & udtBook.Image1) Then Kill(sImagePath & udtBook.Image1)
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image2 = destFileName

                            If File.Exists(sImagePath & udtBook.Image2) Then Kill(sImagePath & udtBook.Image2)
                        Case 3
                            picPhoto3.Image = Nothing
                            picPhoto3.Load(sFileName)
                            picPhoto3.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image3 = destFileName

                            If File.Exists(sImagePath & udtBook.Image3) Then Kill(sImagePath & udtBook.Image3)
                        Case 4
                            picPhoto4.Image = Nothing
                            picPhoto4.Load(sFileName)
                            picPhoto4.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image4 = destFileName

                            If File.Exists(sImagePath & udtBook.Image4) Then Kill(sImagePath & udtBook.Image4)
                    End Select
                Case 4
                    GetReportsFilePath(sImagePath)
                    sReportsPath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEmbroidery.Name & "_" & iImage & sFileExt
                            udtEmbroidery.Image1 = destFileName

                            If File.Exists(sImagePath & udtEmbroidery.Image1) Then Kill(sImagePath & udtEmbroidery.Image1)
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEmbroidery.Name & "_" & iImage & sFileExt
                            udtEmbroidery.Image2 = destFileName

                            If File.Exists(sImagePath & udtEmbroidery.Image2) Then Kill(sImagePath & udtEmbroidery.Image2)
                    End Select
                Case 5
                    GetReportsFilePath(sImagePath)
                    sReportsPath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEquipment.Name & "_" & iImage & sFileExt
                            udtEquipment.Image1 = destFileName

                            If File.Exists(sImagePath & udtEquipment.Image1) Then Kill(sImagePath & udtEquipment.Image1)
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEquipment.Name & "_" & iImage & sFileExt
                            udtEquipment.Image2 = destFileName

                            If File.Exists(sImagePath & udtEquipment.Image2) Then Kill(sImagePath & udtEquipment.Image2)
                    End Select
                Case 6
                    GetReportsFilePath(sImagePath)
                    sReportsPath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image1 = destFileName

                            If File.Exists(sImagePath & udtProject.Image1) Then Kill(sImagePath & udtProject.Image1)
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image2 = destFileName

                            If File.Exists(sImagePath & udtProject.Image2) Then Kill(sImagePath & udtProject.Image2)
                        Case 3
                            picPhoto3.Image = Nothing
                            picPhoto3.Load(sFileName)
                            picPhoto3.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image3 = destFileName

                            If File.Exists(sImagePath & udtProject.Image3) Then Kill(sImagePath & udtProject.Image3)
                        Case 4
                            picPhoto4.Image = Nothing
                            picPhoto4.Load(sFileName)
                            picPhoto4.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image4 = destFileName

                            If File.Exists(sImagePath & udtProject.Image4) Then Kill(sImagePath & udtProject.Image4)
                    End Select
            End Select

            ' The source is opened a second time as a Bitmap only to read its pixel size and its
            ' encoded format.
            Dim pbTest = New Bitmap(sFileName)

            ' When resizing is off, or the picture is already 265 pixels wide or less, the size is
            ' kept as it is. Otherwise the width is set to 265 and the height is scaled by the
            ' same ratio.
            If udtImage.Resize = True Then
                'check to ensure photo isn't already of thumbnail size
                If pbTest.Width > 265 Then
                    x = 265
                    ' Worked example: a 1060 by 800 picture gives a ratio of 0.25, so the height
                    ' is 200. For a 530 by 401 picture the height is 200.5, and CInt rounds half
                    ' to even, giving 200.
                    y = CInt(pbTest.Height * (265 / pbTest.Width))
                Else
                    x = pbTest.Width
                    y = pbTest.Height
                End If
            Else
                x = pbTest.Width
                y = pbTest.Height
            End If

            ' RawFormat keeps the source's own encoding, so the Original copy keeps that format
            ' whatever destFileName's extension says. This copy is written before the resized one.
            SaveImageFile(pbTest, sReportsPath & "\Original\" & destFileName, pbTest.RawFormat)

            ' The resize reads sFileName again rather than reusing pbTest, and uses the x and y
            ' chosen above.
            resizeImage(sFileName, sReportsPath, destFileName, x, y)
        Catch ex As Exception
            ' Reflection supplies the running method's name ("OpenImage"), so GeneralError can
            ' report where the failure happened.
            Dim sProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This writes a copy of sourceFileName at the size x by y to destFolder joined directly to
    ''' destFileName. The encoder is chosen from the destination name's extension. Any failure is
    ''' reported through GeneralError under this method's name instead of being thrown.
    ''' </summary>
    Friend Sub resizeImage(sourceFileName As String, destFolder As String, destFileName As String, x As Integer,
                           y As Integer)
        ' ph is used only for ResizePhoto, whose result is passed straight to SaveImageFile.
        Dim ph As New Photo

        Try
            fName = destFolder & destFileName

            ' Image.FromFile keeps the source file open for as long as the image lives. The image
            ' is kept in the module field, not disposed here.
            iSourceImage = Image.FromFile(sourceFileName)

            ' The extension is matched in any case (.JPG, .Png ...); any other extension matches no
            ' branch and no file is written.
            If LCase(fName).EndsWith(".jpg") Or LCase(fName).EndsWith(".jpeg") Then ' JPEG (.jpg) source image and so destination image will be JPEG too ...
                ' Each branch resizes the same source to New Size(x, y) and differs only in the
                ' ImageFormat passed to SaveImageFile.
                SaveImageFile(ph.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Jpeg)
            ElseIf LCase(fName).EndsWith(".gif") Then ' GIF (.gif) source image and so destination image will be GIF too ...
                SaveImageFile(ph.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Gif)
            ElseIf LCase(fName).EndsWith(".bmp") Then
                SaveImageFile(ph.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Bmp)
            ElseIf LCase(fName).EndsWith(".png") Then
                SaveImageFile(ph.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Png)
            End If
        Catch ex As Exception
            Dim sProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves through a FileStream. Under Mono a path given to Image.Save goes to libgdiplus as it
    ''' is, where the program's backslash paths are not mapped (MONO_IOMAP), so the file would land
    ''' beside the folder under a name holding backslashes.
    ''' </summary>
    Friend Sub SaveImageFile(ByVal imgSave As Image, ByVal sFile As String, ByVal fmtSave As ImageFormat)
        ' FileMode.Create replaces any existing file of that name. The Using block closes the
        ' stream even when Save throws, and the exception still reaches the caller.
        Using fsImage As New FileStream(sFile, FileMode.Create)
            imgSave.Save(fsImage, fmtSave)
        End Using
    End Sub

    ''' <summary>
    ''' Reads an image file into memory and returns it. The file is not kept open, so it can be
    ''' replaced or deleted while the image is shown, and the read goes through System.IO, where
    ''' Mono maps the program's backslash paths (New Bitmap(path) hands the path to libgdiplus).
    ''' </summary>
    Friend Function LoadImageFile(ByVal sFile As String) As Bitmap
        ' The stream holds no file handle and has to live as long as the bitmap.
        Return New Bitmap(New MemoryStream(File.ReadAllBytes(sFile)))
    End Function
End Module
