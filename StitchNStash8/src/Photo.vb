' Resizes and crops bitmaps, each method returning a new Bitmap and leaving the source in place
' apart from its resolution. The resize methods copy the source at the target size, then redraw it
' over that copy with bicubic interpolation; the crop method copies one pixel rectangle into a
' fresh 24-bit RGB bitmap.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class Photo

    Public Function ResizePhoto(ByVal isourcePhoto As Bitmap, ByVal newSize As Size) As Bitmap
        'This function resizes a bitmap to specified dimensions.

        Dim resizedPhoto As Bitmap
        resizedPhoto = New Bitmap(isourcePhoto, newSize.Width, newSize.Height)

        Dim g As System.Drawing.Graphics

        g = Graphics.FromImage(resizedPhoto)
        ' This changes the caller's bitmap, not a copy: its DPI stays 96 after the call.
        isourcePhoto.SetResolution(96, 96)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(isourcePhoto, 0, 0, newSize.Width, newSize.Height)
        g.Dispose()

        Return resizedPhoto

    End Function

    Public Function ResizePhoto1(ByVal iSourcePhoto As Bitmap, ByVal newSize As Size) As Bitmap
        'This function resizes a bitmap to specified dimensions.

        Dim resizedPhoto As Bitmap
        ' Width and height are taken swapped here, so a newSize of 100x200 gives a bitmap 200
        ' pixels wide and 100 tall.
        resizedPhoto = New Bitmap(iSourcePhoto, newSize.Height, newSize.Width)

        Dim g As Graphics

        g = Graphics.FromImage(resizedPhoto)
        iSourcePhoto.SetResolution(96, 96)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(iSourcePhoto, 0, 0, newSize.Height, newSize.Width)
        g.Dispose()

        Return resizedPhoto

    End Function

    Public Function CropPhoto(ByVal inputPhoto As Bitmap, ByVal cropShape As Rectangle) As Bitmap
        'this sub crops a photo to the given rectangle.
        Dim resizedPhoto As Bitmap = New Bitmap(cropShape.Width, cropShape.Height, PixelFormat.Format24bppRgb)

        Dim g As Graphics = Graphics.FromImage(resizedPhoto)
        ' A cropShape of (10,20,50,40) yields a 50x40 image holding source pixels x 10 to 59 and y
        ' 20 to 59.
        g.DrawImage(inputPhoto, New Rectangle(0, 0, cropShape.Width, cropShape.Height), cropShape, GraphicsUnit.Pixel)
        g.Dispose()

        Return resizedPhoto

    End Function

End Class
