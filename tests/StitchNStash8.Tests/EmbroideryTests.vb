Imports System.Drawing

''' <summary>
''' The Embroidery screen (frmEmbroidery) opened as the hub opens it, driven through its own
''' handlers, and the embroidery data layer (modEmbroideryData) underneath it.
''' </summary>
Public Class EmbroideryTests
    Implements IDisposable

    ''' <summary>
    ''' The screen under test; it is kept so Dispose can close it if a test leaves it open.
    ''' </summary>
    Private frm As frmEmbroidery

    ''' <summary>
    ''' Each test starts from a fresh program folder and resets the shared globals the screen reads,
    ''' so no record, palette or tree setting carries over from an earlier test. Evaluation mode is
    ''' on (gbRetailMode False) unless a test changes it. The hub is shown first so the screen has a
    ''' live parent to attach to.
    ''' </summary>
    Public Sub New()
        NewProgramFolder()
        gbRetailMode = False
        udtEmbroidery = Nothing
        udtColor.Name = ""
        udtColor.NumColors = 0
        udtShow.TreeExpand = False
        MyProject.Forms.frmMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The check is needed because a test that clicks Done has already disposed the form.
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Dispose()
    End Sub

    ''' <summary>Opens the screen as the hub's Embroidery entry does.</summary>
    Private Sub OpenScreen()
        ' The welcome flag, the default form instance and the MDI parent are all set before Show,
        ' so anything that runs while the form loads already sees them.
        giWelcomeFlag = 4
        frm = MyProject.Forms.frmEmbroidery
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
    End Sub

    Private Shared Sub AddDesign(sName As String, bActive As Boolean, sCategory As String, sCompany As String, sColorFamily As String)
        ' Writes the row straight into the table, bypassing the screen, so the tree and filters
        ' must pick it up when the form loads.
        InsertRecord("Embroidery", "Name", sName, "Active", bActive, "Category", sCategory, "Company", sCompany, "ColorFamily", sColorFamily)
    End Sub

    Private Shared Function EmbroideryFile(sName As String) As String
        ' sName may hold a subfolder written with '/', such as "Images/Rose_1.png", which
        ' Path.Combine keeps and Windows file calls accept.
        Return Path.Combine(gsSystemPath, "Embroidery", sName)
    End Function

    Private Function Names() As String
        ' Joins the top-level node texts in tree order, so a whole listing can be checked with one
        ' string such as "Old_Lily,Owl,Rose".
        Return String.Join(",", frm.tvEmbroidery.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Function

    ''' <summary>Raises the tree's NodeMouseClick (1) or NodeMouseDoubleClick (2) on the node named sName.</summary>
    Private Sub ClickNode(sName As String, iClicks As Integer)
        ' The protected On... raisers are called through reflection because a TreeView has no
        ' public way to raise these events. The node is found by key, so this works only for nodes
        ' the screen added under their design name.
        GetType(TreeView).GetMethod(If(iClicks = 2, "OnNodeMouseDoubleClick", "OnNodeMouseClick"), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(frm.tvEmbroidery, {New TreeNodeMouseClickEventArgs(frm.tvEmbroidery.Nodes(sName), MouseButtons.Left, iClicks, 0, 0)})
    End Sub

    ''' <summary>Clicks photo slot iSlot's Open button and picks sFile in its file dialog.</summary>
    Private Sub OpenPhoto(iSlot As Integer, sFile As String)
        ' The dialog answer is armed before the click because the dialog is modal and the click
        ' does not return until it closes.
        PickFileWhenModal(frm.CD1, sFile)
        ' Slot 1 maps to tab page 0 and slot 2 to page 1, so the slot's Open button is on the page
        ' being shown when it is clicked.
        frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(iSlot - 1)
        If iSlot = 1 Then frm.btnPicOpen1.PerformClick() Else frm.btnPicOpen2.PerformClick()
    End Sub

    '**************************************************************** Jobs

    <Fact>
    Public Sub OpensWithTheTreeTheFiltersTheListsAndShowDetails()
        ' The inactive source must not reach the vendor combo. The filter combos list "All" ahead
        ' of the stored values, while the edit combos list only the stored values.
        SaveLookupRecord("EmbroideryCategories", "Floral")
        SaveLookupRecord("EmbroideryCompanies", "Anita")
        InsertRecord("Sources", "Name", "Thread Shop", "Active", True)
        InsertRecord("Sources", "Name", "Closed Shop", "Active", False)
        AddDesign("Rose", True, "Floral", "Anita", "Red")
        ExecuteSQL("UPDATE Embroidery SET Artist = 'Mia' WHERE Name = 'Rose'")
        OpenScreen()

        Assert.Equal("Rose", Names())
        Assert.Equal({"Show All", "Show Active Only"}, frm.cboShowView.Properties.Items.Cast(Of String))
        Assert.Equal({"Show All", "All", "All", "All"}, {frm.cboShowView.Text, frm.cboShowCategory.Text, frm.cboShowCompany.Text, frm.cboShowColorFamily.Text})
        Assert.Equal({"All", "Floral"}, frm.cboShowCategory.Properties.Items.Cast(Of String))
        Assert.Equal({"Floral"}, frm.cboCategory.Properties.Items.Cast(Of String))
        Assert.Equal({"Anita"}, frm.cboCompany.Properties.Items.Cast(Of String))
        Assert.Contains("Red", frm.cboColorFamily.Properties.Items.Cast(Of String))
        Assert.Contains("Red", frm.cboShowColorFamily.Properties.Items.Cast(Of String))
        Assert.Equal({"Thread Shop"}, frm.cboVendors.Properties.Items.Cast(Of String))

        ' Ticking Show Details expands the node to show its category, company, color family and
        ' artist, in that order, and unticking it collapses the node again.
        frm.chkExpand.Checked = True
        Assert.True(frm.tvEmbroidery.Nodes(0).IsExpanded)
        Assert.Equal({"Floral", "Anita", "Red", "Mia"}, frm.tvEmbroidery.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        frm.chkExpand.Checked = False
        Assert.False(frm.tvEmbroidery.Nodes(0).IsExpanded)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SavesANewDesignWithPaletteAndPhotosAndOpensItWithEveryField()
        InsertRecord("Sources", "Name", "Thread Shop", "Active", True)
        ' The palette holds two colors, so after loading, swatches 0 and 1 show them and swatch 2
        ' stays white.
        InsertRecord("ColorPalettes", "Name", "Sunset", "NumColors", 2, "Color0", Color.Orange.ToArgb, "ColorCode0", "O1", "ColorName0", "Orange",
                     "Color1", Color.Purple.ToArgb, "ColorCode1", "P2", "ColorName1", "Purple")
        Dim sPhoto As String = NewPicture()
        OpenScreen()
        frm.txtName.Text = "Rose Garden"
        frm.cboCategory.Text = "Floral"
        frm.cboCompany.Text = "Anita Goodesign"
        frm.cboColorFamily.Text = "Red"
        frm.txtArtist.Text = "Mia"
        frm.txtDescription.Text = "Roses in a hoop"
        frm.txtStitchCount.Text = "12000"
        frm.txtFormats.Text = "PES, DST"
        frm.txtDimensions.Text = "4x4"
        frm.txtColorStops.Text = "6"
        frm.txtNotes.Text = "Use tear-away"
        frm.cboVendors.SelectedIndex = 0
        frm.chkEmbroideryActive.Checked = False
        ' frmColors is modal, so the palette pick and Done must be queued before btnColors is
        ' clicked. The double-click is raised through reflection for the same reason as in
        ' ClickNode.
        WhenModal(Sub()
                      Dim c As frmColors = MyProject.Forms.frmColors
                      c.lstPalettes.SelectedIndex = 0
                      GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c.lstPalettes, {EventArgs.Empty})
                      ClickItem(c.btnDone)
                  End Sub)
        frm.btnColors.PerformClick()
        OpenPhoto(1, sPhoto)
        OpenPhoto(2, sPhoto)
        ClickItem(frm.btnSave)
        Assert.Empty(Messages)
        ' The tree shows the name with its space turned into an underscore, but the photo files
        ' keep the name exactly as typed.
        Assert.Equal("Rose_Garden", Names())
        Assert.True(File.Exists(EmbroideryFile("Images/Rose Garden_1.png")) AndAlso File.Exists(EmbroideryFile("Images/Rose Garden_2.png")))

        ' With Reply set to 2, the "clear the screen" question that New asks is answered so that
        ' the fields and photos are emptied.
        Reply = 2
        ClickItem(frm.btnNew)
        Assert.Equal("", frm.txtName.Text)
        Assert.Null(frm.picPhoto1.Image)
        ClickNode("Rose_Garden", 2)

        ' The colors box is built as code-name pairs, each followed by ';', in palette order:
        ' "O1-Orange;P2-Purple;".
        Assert.Equal({"Rose_Garden", "Floral", "Anita_Goodesign", "Red", "Mia", "Roses in a hoop", "12000", "PES, DST", "4x4", "6",
                      "O1-Orange;P2-Purple;", "Use tear-away", "Thread Shop"},
                     {frm.txtName.Text, frm.cboCategory.Text, frm.cboCompany.Text, frm.cboColorFamily.Text, frm.txtArtist.Text,
                      frm.txtDescription.Text, frm.txtStitchCount.Text, frm.txtFormats.Text, frm.txtDimensions.Text, frm.txtColorStops.Text,
                      frm.txtColors.Text, frm.txtNotes.Text, frm.cboVendors.Text})
        Assert.False(frm.chkEmbroideryActive.Checked)
        Assert.Equal("Sunset", udtEmbroidery.ColorName)
        Assert.Equal(Color.Orange.ToArgb, frm.picColor0.BackColor.ToArgb)
        Assert.Equal(Color.Purple.ToArgb, frm.picColor1.BackColor.ToArgb)
        Assert.Equal(Color.White.ToArgb, frm.picColor2.BackColor.ToArgb)
        Assert.NotNull(frm.picPhoto1.Image)
        Assert.NotNull(frm.picPhoto2.Image)
        Assert.True(frm.btnPicZoom1.Enabled AndAlso frm.btnPicZoom2.Enabled)
        ' The only message allowed is New's clear question, which is why the first message is
        ' skipped.
        Assert.Empty(Messages.Skip(1))
    End Sub

    <Fact>
    Public Sub SaveChangesUpdatesAndDeleteRemovesTheRowPhotosAndReports()
        AddDesign("Rose", True, "Floral", "Anita", "Red")
        AddDesign("Tulip", True, "Floral", "Anita", "Yellow")
        ExecuteSQL("UPDATE Embroidery SET Image1 = 'Rose_1.png', Image2 = 'Rose_2.png' WHERE Name = 'Rose'")
        OpenScreen()
        ' A single click only selects the node, so Open is needed to load it. Saving afterwards
        ' updates the existing row, and the record count stays at 2.
        ClickNode("Tulip", 1)
        ClickItem(frm.btnOpen)
        frm.txtArtist.Text = "Jo"
        ClickItem(frm.btnSave)
        Assert.Equal("Jo", GetRecordRow("Embroidery", "Tulip")("Artist"))
        Assert.Equal(2, GetEmbroideryRecordCount())

        ' These files stand for everything a design owns on disk: both photos plus the html, pdf
        ' and docx files named after it. Delete must remove all of them.
        Dim sFiles As String() = {"Images/Rose_1.png", "Images/Rose_2.png", "Rose.html", "Rose.pdf", "Rose.docx"}
        For Each sFile In sFiles
            File.WriteAllText(EmbroideryFile(sFile), "x")
        Next
        ClickNode("Rose", 1)
        ' Reply has not been set here, and the record survives this first Delete, as the next
        ' assertion shows.
        ClickItem(frm.btnDelete)
        Assert.True(CheckForEmbroideryRecord())
        Reply = 2
        ClickItem(frm.btnDelete)
        Assert.Equal("This command CANNOT be undone.  Delete embroidery record Rose?", Messages.Last)
        Assert.False(CheckForRecord("Embroidery", "Rose"))
        For Each sFile In sFiles
            Assert.False(File.Exists(EmbroideryFile(sFile)), sFile)
        Next
        Assert.Equal("Tulip", Names())
        ' The two messages are the two delete prompts; the earlier save raised none.
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub AddsAndDeletesCategoriesCompaniesAndColorFamilies()
        OpenScreen()
        Reply = 2
        frm.cboCategory.Text = "Holiday designs"
        frm.btnAddCategory.PerformClick()
        ' The second Add with the same text leaves a single entry in the lists, as the item
        ' assertions below show.
        frm.btnAddCategory.PerformClick()
        frm.cboCompany.Text = "Urban Threads"
        frm.btnAddCompany.PerformClick()
        frm.cboColorFamily.Text = "Teal"
        frm.btnAddColorFamily.PerformClick()
        ' Every lookup name is stored and shown with spaces turned into underscores, and each
        ' delete prompt uses that stored form.
        Assert.Equal({"Holiday_designs", "Urban_Threads", "Teal"}, {frm.cboCategory.Text, frm.cboCompany.Text, frm.cboColorFamily.Text})
        Assert.Equal({"All", "Holiday_designs"}, frm.cboShowCategory.Properties.Items.Cast(Of String))
        Assert.Equal({"Urban_Threads"}, frm.cboCompany.Properties.Items.Cast(Of String))
        Assert.Contains("Teal", frm.cboShowColorFamily.Properties.Items.Cast(Of String))

        frm.btnDeleteCategory.PerformClick()
        frm.btnDeleteCompany.PerformClick()
        frm.btnDeleteColorFamily.PerformClick()
        Assert.Equal({"This command CANNOT be undone.  Delete category Holiday_designs?",
                      "This command CANNOT be undone.  Delete company Urban_Threads?",
                      "This command CANNOT be undone.  Delete color family Teal?"}, Messages)
        Assert.False(CheckForRecord("EmbroideryCategories", "Holiday_designs"))
        Assert.False(CheckForRecord("EmbroideryCompanies", "Urban_Threads"))
        Assert.False(CheckForRecord("ColorFamilies", "Teal"))
        Assert.Equal({"All"}, frm.cboShowCategory.Properties.Items.Cast(Of String))
        Assert.Empty(frm.cboCompany.Properties.Items)
        Assert.DoesNotContain("Teal", frm.cboColorFamily.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SourcesButtonFillsTheVendorComboAndColorsAreCleared()
        OpenScreen()
        ' The vendors screen is modal, so the new source is entered and saved inside the queued
        ' callback. After it closes, the vendor combo holds the new entry.
        WhenModal(Sub()
                      Dim v As frmVendors = MyProject.Forms.frmVendors
                      v.txtVendorName.Text = "Barn"
                      ClickItem(v.btnSave)
                      ClickItem(v.btnDone)
                  End Sub)
        frm.btnVendors.PerformClick()
        Assert.Equal({"Barn"}, frm.cboVendors.Properties.Items.Cast(Of String))
        frm.cboVendors.SelectedItem = "Barn"
        ' Picking a vendor updates udtEmbroidery.Source at once, without waiting for a save.
        Assert.Equal("Barn", udtEmbroidery.Source)

        frm.txtName.Text = "Owl" : frm.cboCategory.Text = "Animals" : frm.cboCompany.Text = "Anita"
        ClickItem(frm.btnSave)
        Assert.Equal("Barn", GetRecordRow("Embroidery", "Owl")("Source"))
        Assert.True(File.Exists(EmbroideryFile("Owl.html")))

        ' A one-color state is set up by hand so the test can show that Clear Colors empties the
        ' text box, resets swatch 0 to white and sets the shared color count back to zero.
        frm.txtColors.Text = "O1-Orange;"
        frm.picColor0.BackColor = Color.Orange
        udtColor.NumColors = 1
        Reply = 2
        frm.btnClearColors.PerformClick()
        Assert.Equal("", frm.txtColors.Text)
        Assert.Equal(Color.White.ToArgb, frm.picColor0.BackColor.ToArgb)
        Assert.Equal(0, udtColor.NumColors)
    End Sub

    <Fact>
    Public Sub PhotoOpensZoomsAndClears()
        OpenScreen()
        ' Photo files are named after the design, so opening a photo with no name entered only
        ' shows this message.
        frm.btnPicOpen1.PerformClick()
        Assert.Equal("Please enter an embroidery name.", Messages.Last())

        frm.txtName.Text = "Owl"
        OpenPhoto(1, NewPicture())
        Assert.Equal("Owl_1.png", udtEmbroidery.Image1)
        Assert.NotNull(frm.picPhoto1.Image)
        ' The picked file is kept untouched under Images/Original, while Images gets a copy 265
        ' pixels wide.
        Assert.True(File.Exists(EmbroideryFile("Images/Original/Owl_1.png")))
        Using img As Image = Image.FromFile(EmbroideryFile("Images/Owl_1.png"))
            Assert.Equal(265, img.Width)
        End Using

        Dim iWidth As Integer
        ' The zoom window is modal, so its image width has to be read inside the queued callback
        ' before the window closes. It shows a 400-pixel-wide image rather than the 265-wide copy.
        WhenModal(Sub()
                      Dim z As frmFullSize = MyProject.Forms.frmFullSize
                      If z.picFullSize.Image IsNot Nothing Then iWidth = z.picFullSize.Image.Width
                      z.Close()
                  End Sub)
        frm.btnPicZoom1.PerformClick()
        Assert.Equal(400, iWidth)

        ' Clearing a photo deletes the copy in Images, blanks the stored file name and disables
        ' Zoom.
        frm.btnPicClear1.PerformClick()
        Assert.Null(frm.picPhoto1.Image)
        Assert.Equal("", udtEmbroidery.Image1)
        Assert.False(frm.btnPicZoom1.Enabled)
        Assert.False(File.Exists(EmbroideryFile("Images/Owl_1.png")))
    End Sub

    <Fact>
    Public Sub SummaryTabHelpAndDone()
        AddDesign("Rose", True, "Floral", "Anita", "Red")
        OpenScreen()
        ClickNode("Rose", 2)
        ' Removing the page first proves that choosing the Summary tab writes it again from the
        ' loaded record.
        File.Delete(EmbroideryFile("Rose.html"))
        frm.tabMain.SelectedTabPage = frm.tabSummary
        Assert.Contains("Anita", File.ReadAllText(EmbroideryFile("Rose.html")))

        ClickItem(frm.btnHelp)
        Assert.True(MyProject.Forms.frmHelp.Visible)
        MyProject.Forms.frmHelp.Dispose()

        ' The view and expand choices are changed before Done so the saved settings can be
        ' checked. The row keeps ShowView at "Show All" while TreeExpand follows the check box.
        frm.cboShowView.SelectedItem = "Show Active Only"
        frm.chkExpand.Checked = True
        ClickItem(frm.btnDone)
        Assert.True(frm.IsDisposed)
        Assert.True(MyProject.Forms.frmWelcome.Visible)
        MyProject.Forms.frmWelcome.Dispose()
        Dim dr As DataRow = GetDataTable("SELECT ShowView, TreeExpand FROM Settings WHERE ID = 0").Rows(0)
        Assert.Equal("Show All", dr("ShowView"))
        Assert.True(CBool(dr("TreeExpand")))
    End Sub

    '**************************************************************** Rules

    <Fact>
    Public Sub SaveNeedsANameACategoryAndACompany()
        OpenScreen()
        ' The checks run in the order name, category, company. Each failed save shows one message
        ' and stops, so three saves give three messages and no row.
        ClickItem(frm.btnSave)
        frm.txtName.Text = "Owl"
        ClickItem(frm.btnSave)
        frm.cboCategory.Text = "Animals"
        ClickItem(frm.btnSave)
        Assert.Equal({"Please enter embroidery name.", "Please enter a category.", "Please enter a company."}, Messages)
        Assert.Equal(0, GetEmbroideryRecordCount())
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthDesign()
        ' Two rows already exist, so C becomes the third record and saves. D would be the fourth,
        ' which evaluation mode refuses.
        AddDesign("A", True, "Floral", "Anita", "Red")
        AddDesign("B", True, "Floral", "Anita", "Red")
        OpenScreen()
        frm.txtName.Text = "C" : frm.cboCategory.Text = "Floral" : frm.cboCompany.Text = "Anita"
        ClickItem(frm.btnSave)
        frm.txtName.Text = "D"
        ClickItem(frm.btnSave)
        Assert.Equal({"This program is running in evaluation mode.  You may not save more than three embroidery records."}, Messages)
        Assert.Equal(3, GetEmbroideryRecordCount())
        Assert.False(CheckForRecord("Embroidery", "D"))
    End Sub

    <Fact>
    Public Sub TreeShowsActiveOnlyACategoryACompanyAColorFamilyOrAll()
        SaveLookupRecord("EmbroideryCategories", "Floral")
        SaveLookupRecord("EmbroideryCategories", "Animals")
        SaveLookupRecord("EmbroideryCompanies", "Anita")
        SaveLookupRecord("EmbroideryCompanies", "Urban")
        AddDesign("Rose", True, "Floral", "Anita", "Red")
        AddDesign("Owl", True, "Animals", "Urban", "Gray")
        AddDesign("Old_Lily", False, "Floral", "Urban", "White")
        OpenScreen()
        ' Filters combine: view, category, company and color family each narrow the tree together.
        ' For example, "Show All" with category Floral lists Old_Lily and Rose, and adding company
        ' Urban leaves only Old_Lily.
        Assert.Equal("Old_Lily,Owl,Rose", Names())

        frm.cboShowView.SelectedItem = "Show Active Only"
        Assert.Equal("Owl,Rose", Names())
        frm.cboShowCategory.SelectedItem = "Floral"
        Assert.Equal("Rose", Names())
        frm.cboShowView.SelectedItem = "Show All"
        Assert.Equal("Old_Lily,Rose", Names())
        frm.cboShowCompany.SelectedItem = "Urban"
        Assert.Equal("Old_Lily", Names())
        frm.cboShowCategory.SelectedItem = "All"
        frm.cboShowCompany.SelectedItem = "All"
        frm.cboShowColorFamily.SelectedItem = "Gray"
        Assert.Equal("Owl", Names())
        frm.cboShowColorFamily.SelectedItem = "All"
        Assert.Equal("Old_Lily,Owl,Rose", Names())
    End Sub

    '**************************************************************** Data layer

    <Fact>
    Public Sub EveryFieldRoundTripsThroughTheTable()
        ' Every field is filled with a distinct value, so a column that is dropped or swapped on
        ' the round trip makes the equality fail.
        udtEmbroidery = New NewEmbroidery With {.Name = "Rose", .Active = True, .Category = "Floral", .Artist = "Mia", .Company = "Anita",
            .Description = "d", .Colors = "c", .Dimensions = "4x4", .StitchCount = "9", .ColorStops = "3", .Formats = "PES", .Source = "Shop",
            .Price = "4.5", .Image1 = "Rose_1.png", .Image2 = "Rose_2.png", .Notes = "n", .ColorName = "Sunset", .ColorFamily = "Red", .Upgraded = True}
        Dim saved As NewEmbroidery = udtEmbroidery
        SaveEmbroideryRecord()
        ' Only the name is set before loading, so every other field must come back from the table.
        udtEmbroidery = New NewEmbroidery With {.Name = "Rose"}
        LoadEmbroideryRecord()
        Assert.Equal(saved, udtEmbroidery)
        Assert.Empty(Messages)
    End Sub

End Class
