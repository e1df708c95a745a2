Imports System.Drawing
Imports System.Text.RegularExpressions

''' <summary>
''' Summary pages (LoadSummaries and modActiveHTML), photos saved by OpenImage, and the image
''' gallery the hub writes (GenerateCatalogHTML), each reached as the program reaches it.
''' </summary>
Public Class SummariesTests
    Implements IDisposable

    ''' <summary>The folder the build fills with the shipped content (CSS, placeholders).</summary>
    Private Shared ReadOnly sShipped As String = Path.GetDirectoryName(GetType(SummariesTests).Assembly.Location)

    ''' <summary>
    ''' Each test gets a fresh program folder. frmMain is shown so the screens can open as its MDI
    ''' children.
    ''' </summary>
    Public Sub New()
        NewProgramFolder()
        MyProject.Forms.frmMain.Show()
    End Sub

    ''' <summary>
    ''' Disposes the screens a test may open. giReportType is a shared global that the first test
    ''' sets, so it is put back to 0 here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In {MyProject.Forms.frmFabrics, MyProject.Forms.frmNotions, MyProject.Forms.frmWelcome}
            If Not frm.IsDisposed Then frm.Dispose()
        Next
        giReportType = 0
    End Sub

    Private Shared Function NewPhoto(sFile As String, iWidth As Integer, iHeight As Integer) As String
        ' A blank bitmap of the given size. It is saved as PNG when the name ends in .png in any
        ' case and as JPEG otherwise, so "small.JPG" becomes a JPEG. The path is returned so it
        ' can be passed straight on.
        Using bmp As New Bitmap(iWidth, iHeight)
            bmp.Save(sFile, If(sFile.ToLower.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
        Return sFile
    End Function

    Private Shared Function Width(sFile As String) As Integer
        ' Image.FromFile keeps the file open until the image is disposed; Using releases it once
        ' the width has been read.
        Using img As Image = Image.FromFile(sFile)
            Return img.Width
        End Using
    End Function

    Private Shared Function Fabrics() As frmFabrics
        ' The flag is set before Show, as the hub does when it opens this screen; Notions does the
        ' same with 1.
        giWelcomeFlag = 0
        Dim frm As frmFabrics = MyProject.Forms.frmFabrics
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        Return frm
    End Function

    Private Shared Function Notions() As frmNotions
        giWelcomeFlag = 1
        Dim frm As frmNotions = MyProject.Forms.frmNotions
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>The stylesheet a page links, resolved as a browser does from the page's folder in the shipped program folder.</summary>
    Private Shared Function LinkedCss(sPage As String, sPageFolder As String) As String
        ' Takes the href of the first link tag. Path.Combine followed by GetFullPath collapses any
        ' ".." in it, so an href that climbs out of the page's folder resolves back under
        ' sShipped. When there is no link tag the href is empty, the result is the folder itself,
        ' and File.Exists on it is False.
        Dim sHref As String = Regex.Match(sPage, "<link[^>]*href=""([^""]+)""").Groups(1).Value
        Return Path.GetFullPath(Path.Combine(sShipped, sPageFolder, sHref))
    End Function

    '**************************************************************** Summary pages

    <Fact>
    Public Sub ActiveRecordsPageListsTheActiveRecordsThatPassTheScreensFilters()
        ' Each screen gets an active record that passes the filters, an inactive record and an
        ' active record of another kind. With "Show Active Only" plus one construction or type
        ' selected, only the first may appear.
        ExecuteSQL("INSERT INTO ConstructionTypes (Name) VALUES ('Woven'), ('Knit')")
        InsertRecord("Fabrics", "Name", "Denim", "Active", True, "Construction", "Woven")
        InsertRecord("Fabrics", "Name", "Old_Felt", "Active", False, "Construction", "Woven")
        InsertRecord("Fabrics", "Name", "Jersey", "Active", True, "Construction", "Knit")
        ExecuteSQL("INSERT INTO NotionsTypes (Name) VALUES ('Zipper'), ('Button')")
        InsertRecord("Notions", "Name", "Brass_Zip", "Active", True, "Type", "Zipper")
        InsertRecord("Notions", "Name", "Spent_Zip", "Active", False, "Type", "Zipper")
        InsertRecord("Notions", "Name", "Shell_Button", "Active", True, "Type", "Button")

        Dim fab As frmFabrics = Fabrics()
        fab.cboShowView.SelectedItem = "Show Active Only"
        fab.cboShowConstruction.SelectedItem = "Woven"
        ' Set before the tab change that writes the page; Dispose sets it back to 0.
        giReportType = 1
        fab.tabMain.SelectedTabPage = fab.tabSummary
        ' gsReportDocLoad names the page the Summary tab has just written.
        Dim sPage As String = File.ReadAllText(gsReportDocLoad)
        Assert.Contains("Fabric Record: Denim", sPage)
        Assert.DoesNotContain("Old_Felt", sPage)
        Assert.DoesNotContain("Jersey", sPage)
        ' The page's stylesheet must exist in the shipped content when resolved from the Fabrics
        ' folder.
        Assert.True(File.Exists(LinkedCss(sPage, "Fabrics")))
        fab.Dispose()

        Dim ntn As frmNotions = Notions()
        ntn.cboShowView.SelectedItem = "Show Active Only"
        ntn.cboShowNType.SelectedItem = "Zipper"
        ntn.tabMain.SelectedTabPage = ntn.tabSummary
        sPage = File.ReadAllText(gsReportDocLoad)
        Assert.Contains("Notion Record: Brass_Zip", sPage)
        Assert.DoesNotContain("Spent_Zip", sPage)
        Assert.DoesNotContain("Shell_Button", sPage)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub RecordPageOfAFabricAndOfANotionShowsItsPalette()
        ' Colors are stored as ToArgb integers, and the page must give them as hex RGB: 204,85,0
        ' becomes #CC5500 (CC, 55, 00) and 17,34,51 becomes #112233. Each swatch shows its code
        ' and name joined by a space, for example "720 Pumpkin".
        InsertRecord("ColorPalettes", "Name", "Autumn", "NumColors", 2, "Color0", Color.FromArgb(204, 85, 0).ToArgb, "ColorCode0", "720", "ColorName0", "Pumpkin",
                     "Color1", Color.FromArgb(17, 34, 51).ToArgb, "ColorCode1", "939", "ColorName1", "Navy")
        Dim fab As frmFabrics = Fabrics()
        ' The record is set directly in udtFabric without being saved; the page is built from it
        ' and written as Plaid.html under Fabrics.
        udtFabric.Name = "Plaid"
        udtFabric.Construction = "Woven"
        udtFabric.ColorName = "Autumn"
        fab.tabMain.SelectedTabPage = fab.tabSummary
        Dim sPage As String = File.ReadAllText(Path.Combine(gsSystemPath, "Fabrics", "Plaid.html"))
        Assert.Contains("Fabric Record: Plaid", sPage)
        Assert.Contains("Woven", sPage)
        Assert.Contains("Color Palette: Autumn", sPage)
        Assert.Contains("background-color:#CC5500", sPage)
        Assert.Contains("720 Pumpkin", sPage)
        Assert.Contains("background-color:#112233", sPage)
        fab.Dispose()

        Dim ntn As frmNotions = Notions()
        udtNotion.Name = "Ribbon"
        ' The notion uses the same palette, so its page must also carry the second color's "939
        ' Navy".
        udtNotion.ColorName = "Autumn"
        ntn.tabMain.SelectedTabPage = ntn.tabSummary
        sPage = File.ReadAllText(Path.Combine(gsSystemPath, "Notions", "Ribbon.html"))
        Assert.Contains("Notion Record: Ribbon", sPage)
        Assert.Contains("939 Navy", sPage)
        Assert.Empty(Messages)
    End Sub

    '**************************************************************** Photos

    <Fact>
    Public Sub OpenImageSavesTheOriginalAndACopyAtMost265Wide()
        ' The Fabrics screen is open and udtFabric.Name gives the file prefix. The last argument
        ' picks the slot, which sets the file name suffix and the Image field: slot 1 gives
        ' Denim_1.png and slot 2 gives Denim_2.JPG. The extension is kept as passed, case
        ' included.
        Fabrics()
        udtFabric.Name = "Denim"
        OpenImage(NewPhoto(Path.Combine(gsSystemPath, "wide.png"), 600, 300), ".png", 1)
        OpenImage(NewPhoto(Path.Combine(gsSystemPath, "small.JPG"), 200, 100), ".JPG", 2)

        Dim sImages As String = Path.Combine(gsSystemPath, "Fabrics", "Images")
        Assert.Equal({"Denim_1.png", "Denim_2.JPG"}, {udtFabric.Image1, udtFabric.Image2})
        ' The original keeps its full width. A 600-wide photo is copied at 265 wide, while a
        ' 200-wide photo stays at 200 because it is under the limit and is not enlarged.
        Assert.Equal(600, Width(Path.Combine(sImages, "Original", "Denim_1.png")))
        Assert.Equal(265, Width(Path.Combine(sImages, "Denim_1.png")))
        Assert.Equal(200, Width(Path.Combine(sImages, "Original", "Denim_2.JPG")))
        Assert.Equal(200, Width(Path.Combine(sImages, "Denim_2.JPG")))
        Assert.Empty(Messages)
    End Sub

    '**************************************************************** Gallery

    <Fact>
    Public Sub GalleryListsPhotosOfInactiveRecordsOnlyInTheShowAllView()
        ' An active record and an inactive record in each of Fabrics and Projects, each with one
        ' photo file on disk. Projects use Image3, not Image1.
        InsertRecord("Fabrics", "Name", "Denim", "Active", True, "Construction", "Woven", "ColorFamily", "Blue", "Image1", "Denim_1.png")
        InsertRecord("Fabrics", "Name", "Old_Felt", "Active", False, "Construction", "Woven", "ColorFamily", "Gray", "Image1", "Old_Felt_1.png")
        InsertRecord("Projects", "Name", "Quilt", "Active", True, "Type", "Bed", "Image3", "Quilt_3.png")
        InsertRecord("Projects", "Name", "Old_Bag", "Active", False, "Type", "Bag", "Image3", "Old_Bag_3.png")
        For Each sPhoto As String In {"Fabrics/Images/Denim_1.png", "Fabrics/Images/Old_Felt_1.png", "Projects/Images/Quilt_3.png", "Projects/Images/Old_Bag_3.png"}
            NewPhoto(Path.Combine(gsSystemPath, sPhoto), 300, 200)
        Next
        udtShow = New NewShowSetting With {.ShowView = "Show Active Only"}   ' as at start: no screen has set its filters
        Dim sGallery As String = Path.Combine(gsSystemPath, "Contents", "HTML", "gallery.html")

        Dim hub As frmWelcome = MyProject.Forms.frmWelcome
        hub.MdiParent = MyProject.Forms.frmMain
        hub.Show()
        ' PerformClick on the hub's Gallery button writes gallery.html again each time.
        hub.btnGallery.PerformClick()
        Dim sPage As String = File.ReadAllText(sGallery)
        Assert.Contains("Denim_1.png", sPage)
        Assert.Contains("Quilt_3.png", sPage)
        Assert.DoesNotContain("Old_Felt", sPage)
        Assert.DoesNotContain("Old_Bag", sPage)
        ' The gallery's stylesheet is resolved from the Contents/HTML folder.
        Assert.True(File.Exists(LinkedCss(sPage, "Contents/HTML")))

        udtShow.ShowView = "Show All"
        hub.btnGallery.PerformClick()
        sPage = File.ReadAllText(sGallery)
        Assert.Contains("Old_Felt_1.png", sPage)
        Assert.Contains("Old_Bag_3.png", sPage)
        ' Every img src is checked as a path just as written, with backslashes turned to slashes,
        ' so each one must point at a photo file that exists.
        Assert.True(Regex.Matches(sPage, "<img src=""([^""]+)""").Cast(Of Match).All(Function(m) File.Exists(m.Groups(1).Value.Replace("\", "/"))))

        ' With a screen's filters set, a record they hide gives none of its photos, second to fourth included.
        Dim sFourth As Object() = {"Image3", "Hidden_3.png", "Image4", "Hidden_4.png"}
        ' Each tuple holds the table, the folder its photos sit in (Books use Publications), and
        ' the columns that put the record outside the filters set below. Patterns, Books and
        ' Projects also get Image3 and Image4.
        For Each t In {Tuple.Create("Fabrics", "Fabrics", New Object() {"ColorFamily", "Gray"}),
                Tuple.Create("Notions", "Notions", New Object() {"Type", "Bed", "ColorFamily", "Gray"}),
                Tuple.Create("Embroidery", "Embroidery", New Object() {"ColorFamily", "Gray"}),
                Tuple.Create("Equipment", "Equipment", New Object() {"Type", "Iron"}),
                Tuple.Create("Patterns", "Patterns", sFourth.Concat({"BodyType", "Petite"}).ToArray),
                Tuple.Create("Books", "Publications", sFourth.Concat({"Format", "Magazine"}).ToArray),
                Tuple.Create("Projects", "Projects", sFourth.Concat({"Type", "Bag"}).ToArray)}
            InsertRecord(t.Item1, New Object() {"Name", "Hidden", "Active", True, "Image2", "Hidden_2.png"}.Concat(t.Item3).ToArray)
            ' Photos 2 to 4 are written for every table, so a missing file is never the reason a
            ' photo is left out of the page.
            For i As Integer = 2 To 4
                NewPhoto(Path.Combine(gsSystemPath, t.Item2, "Images", "Hidden_" & i & ".png"), 300, 200)
            Next
        Next
        ' Each Hidden record fails at least one filter: Gray is not Blue, Iron is not Bed, Petite
        ' is not Misses, and Magazine is not Book. The Notions record matches Bed but fails on
        ' Gray. Denim (Blue) and the Quilt (Bed) still pass.
        udtShow.ShowColorFamily = "Blue" : udtShow.ShowType = "Bed" : udtShow.ShowBodyType = "Misses" : udtShow.ShowFormats = "Book"
        ' Called directly, with the view still "Show All", so inactive records are not what hides
        ' these photos.
        GenerateCatalogHTML("All", udtShow.ShowView, "Medium", "Medium")
        sPage = File.ReadAllText(sGallery)
        Assert.Contains("Denim_1.png", sPage)
        Assert.Contains("Quilt_3.png", sPage)
        Assert.DoesNotContain("Hidden", sPage)
    End Sub

End Class
