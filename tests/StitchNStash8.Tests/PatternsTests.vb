Imports System.Drawing

''' <summary>
''' The Patterns screen (frmPatterns) opened as the hub opens it, driven through its own handlers,
''' and the patterns data layer (modPatternsData) underneath it.
''' </summary>
Public Class PatternsTests

    ''' <summary>A fresh program folder, seeded by seed, and the screen opened as the hub opens it.</summary>
    Private Shared Function OpenScreen(Optional seed As Action = Nothing) As frmPatterns
        NewProgramFolder()
        If seed IsNot Nothing Then seed()
        ' Evaluation mode is forced on every open. The fourth-save test depends on it to reach the
        ' three-record limit.
        gbRetailMode = False
        ' The shared pattern record is reset so no name carries over from an earlier test. The
        ' photo test relies on this for its missing-name prompt.
        udtPattern = Nothing
        ' frmMain is shown and the welcome flag is set before the form instance is fetched. This
        ' matches the order the hub uses, so the form's load code sees the same state it would in
        ' the program.
        MyProject.Forms.frmMain.Show()
        giWelcomeFlag = 2
        Dim frm As frmPatterns = MyProject.Forms.frmPatterns
        ' Making the form an MDI child of frmMain before Show lets it load inside the hub. Done is
        ' later expected to bring frmWelcome back from there.
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>Two companies, a category, a body type and a source.</summary>
    Private Shared Sub SeedLists()
        SaveLookupRecord("PatternCompanies", "Simplicity")
        SaveLookupRecord("PatternCompanies", "Vogue")
        SaveLookupRecord("PatternCategories", "Dress")
        SaveLookupRecord("PatternBodyTypes", "Misses")
        InsertRecord("Sources", "Name", "Fabric Shop", "Active", True)
    End Sub

    Private Shared Sub SeedPattern(sName As String, bActive As Boolean, sCompany As String, sCategory As String, sBodyType As String)
        InsertRecord("Patterns", "Name", sName, "Active", bActive, "Company", sCompany, "Category", sCategory, "BodyType", sBodyType)
    End Sub

    ''' <summary>Clicks photo slot iSlot's Open button and picks sFile in its file dialog.</summary>
    Private Shared Sub OpenPhoto(frm As frmPatterns, iSlot As Integer, sFile As String)
        ' The file pick is queued before the click because the Open button raises a modal dialog
        ' that would otherwise block the test.
        PickFileWhenModal(frm.CD1, sFile)
        ' Photo slots are numbered from 1 and tab pages from 0, so slot 2 selects TabPages(1). The
        ' slot's tab is selected first so its button is the one a user could reach.
        frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(iSlot - 1)
        ' Controls.Find searches child controls recursively and the first match is taken, so each
        ' name btnPicOpen1 to btnPicOpen4 must be unique on the form.
        CType(frm.Controls.Find("btnPicOpen" & iSlot, True)(0), Button).PerformClick()
    End Sub

    Private Shared Function PatternFile(sName As String) As String
        ' Files the screen writes are checked under the Patterns subfolder of gsSystemPath. For
        ' example, PatternFile("Wrap_Dress.pdf") is gsSystemPath\Patterns\Wrap_Dress.pdf.
        Return Path.Combine(gsSystemPath, "Patterns", sName)
    End Function

    <Fact>
    Public Sub OpensWithTheTreeTheListsAndShowDetails()
        Dim frm = OpenScreen(Sub()
                                 SeedLists()
                                 SeedPattern("Wrap", True, "Simplicity", "Dress", "Misses")
                             End Sub)
        Try
            ' An empty message list shows the load raised no prompt or error.
            Assert.Empty(Messages)
            Assert.Equal({"Show All", "Show Active Only"}, frm.cboShowView.Properties.Items.Cast(Of String))
            ' The filter combo gets a leading All entry, while the edit combo cboCompany gets the
            ' bare list. Both are in alphabetical order from PatternCompanies.
            Assert.Equal({"All", "Simplicity", "Vogue"}, frm.cboShowCompany.Properties.Items.Cast(Of String))
            Assert.Equal({"Simplicity", "Vogue"}, frm.cboCompany.Properties.Items.Cast(Of String))
            Assert.Equal({"All", "Dress"}, frm.cboShowCategory.Properties.Items.Cast(Of String))
            Assert.Equal({"Misses"}, frm.cboBodyType.Properties.Items.Cast(Of String))
            Assert.Equal({"Fabric Shop"}, frm.cboVendors.Properties.Items.Cast(Of String))
            Assert.Equal("All", frm.cboShowBodyType.Text)
            ' Each pattern is a top-level node tagged with its name. Its children are company,
            ' category and body type, in that order.
            Dim node As TreeNode = frm.tvPatterns.Nodes(0)
            Assert.Equal("Wrap", node.Tag)
            Assert.Equal({"Simplicity", "Dress", "Misses"}, node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

            ' Toggling chkExpand expands and collapses the node and records the choice in
            ' udtShow.TreeExpand, which Done later writes to Settings.
            frm.chkExpand.Checked = True
            Assert.True(node.IsExpanded)
            frm.chkExpand.Checked = False
            Assert.False(node.IsExpanded)
            Assert.False(udtShow.TreeExpand)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SavesOpensUpdatesAndDeletesAPatternWithItsPhotos()
        Dim frm = OpenScreen(AddressOf SeedLists)
        Try
            Dim sPicture As String = NewPicture()
            frm.txtName.Text = "Wrap Dress"
            ' Several properties are set per line with the colon separator. cboVendors takes
            ' SelectedItem because its value must be one of the seeded Sources.
            frm.txtNumber.Text = "S1234" : frm.cboCompany.Text = "Simplicity" : frm.cboCategory.Text = "Dress"
            frm.cboBodyType.Text = "Misses" : frm.txtSizeRange.Text = "8-16" : frm.txtStorage.Text = "Box 2"
            frm.cboVendors.SelectedItem = "Fabric Shop"
            frm.txtFabrics.Text = "Linen" : frm.txtWidth1.Text = "45" : frm.txtQty1.Text = "3" : frm.txtWidth2.Text = "60"
            frm.txtQty2.Text = "2" : frm.txtNotions.Text = "Thread" : frm.txtZippers.Text = "1" : frm.txtButtons.Text = "4"
            frm.txtHooks.Text = "2" : frm.txtSnaps.Text = "3" : frm.txtPrice.Text = "12.50"
            frm.txtDescription.Text = "A wrap dress" : frm.rtfNotes.Text = "Lined; it's easy"
            ' The record is saved inactive so that the reopened check box proves the flag was
            ' stored and read back.
            frm.chkPatternActive.Checked = False
            For i As Integer = 1 To 4
                OpenPhoto(frm, i, sPicture)
            Next
            ClickItem(frm.btnSave)
            Assert.Empty(Messages)
            ' The space in the typed name is stored as an underscore, so "Wrap Dress" becomes the
            ' record and node name "Wrap_Dress".
            Assert.Equal("Wrap_Dress", Names(frm.tvPatterns))
            ' Image files keep the name as typed, with its space, plus _slot. For example, slot 3
            ' is Images/Wrap Dress_3.png, which differs from the underscored record name.
            Dim sPhotos = {1, 2, 3, 4}.Select(Function(i) PatternFile("Images/Wrap Dress_" & i & ".png")).ToArray()
            Assert.All(sPhotos, Sub(f) Assert.True(File.Exists(f)))

            ' Reply holds the answer to the next prompt. With 2, New is expected to blank the
            ' fields and the first photo.
            Reply = 2
            ClickItem(frm.btnNew)
            Assert.Equal("", frm.txtName.Text)
            Assert.Null(frm.picPhoto1.Image)
            ' The record is reopened through the tree and then Open, so the values checked below
            ' come back from the database rather than from the controls.
            ClickNode(frm.tvPatterns, frm.tvPatterns.Nodes(0))
            ClickItem(frm.btnOpen)
            ' Every edited field must survive save and reopen exactly. This includes the name in
            ' its underscored form and notes containing a semicolon and an apostrophe.
            Assert.Equal({"Wrap_Dress", "S1234", "Simplicity", "Dress", "Misses", "8-16", "Box 2", "Fabric Shop", "Linen", "45", "3",
                "60", "2", "Thread", "1", "4", "2", "3", "12.50", "A wrap dress", "Lined; it's easy"},
                {frm.txtName.Text, frm.txtNumber.Text, frm.cboCompany.Text, frm.cboCategory.Text, frm.cboBodyType.Text,
                frm.txtSizeRange.Text, frm.txtStorage.Text, frm.cboVendors.Text, frm.txtFabrics.Text, frm.txtWidth1.Text,
                frm.txtQty1.Text, frm.txtWidth2.Text, frm.txtQty2.Text, frm.txtNotions.Text, frm.txtZippers.Text,
                frm.txtButtons.Text, frm.txtHooks.Text, frm.txtSnaps.Text, frm.txtPrice.Text, frm.txtDescription.Text, frm.rtfNotes.Text})
            Assert.False(frm.chkPatternActive.Checked)
            Assert.All({frm.picPhoto1, frm.picPhoto2, frm.picPhoto3, frm.picPhoto4}, Sub(p) Assert.NotNull(p.Image))
            ' The slot 4 zoom button is enabled only while that slot holds an image, as the photo
            ' test shows after Clear.
            Assert.True(frm.btnPicZoom4.Enabled)

            frm.txtDescription.Text = "Changed"
            ClickItem(frm.btnSave)
            ' Saving an opened record updates it in place: the count stays at 1 and only
            ' Description changes.
            Assert.Equal(1, GetPatternsRecordCount())
            Assert.Equal("Changed", GetRecordRow("Patterns", "Wrap_Dress")("Description"))

            ' Empty .pdf and .docx files named after the record are created, and the delete is
            ' expected to remove them along with the four images.
            File.WriteAllText(PatternFile("Wrap_Dress.pdf"), "")
            File.WriteAllText(PatternFile("Wrap_Dress.docx"), "")
            ClickItem(frm.btnDelete)
            ' The confirmation names the underscored record, and the Reply of 2 set above answers
            ' it with a delete.
            Assert.Contains("Delete Pattern record Wrap_Dress?", Messages.Last())
            Assert.False(CheckForPatternRecord())
            Assert.Empty(frm.tvPatterns.Nodes)
            Assert.All(sPhotos.Concat({PatternFile("Wrap_Dress.pdf"), PatternFile("Wrap_Dress.docx")}), Sub(f) Assert.False(File.Exists(f)))
            Assert.Equal("", frm.txtName.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveNeedsNameCompanyCategoryAndBodyType()
        Dim frm = OpenScreen()
        Try
            ' The four required fields are listed in the order Save checks them, and each index
            ' pairs a field with the message raised when it is missing.
            Dim fill = {frm.txtName, frm.cboCompany, frm.cboCategory, frm.cboBodyType}
            Dim sMessages = {"Please enter pattern name.", "Please enter a company.", "Please enter a category.", "Please enter a body type."}
            ' Each pass clicks Save with fields 0 to i-1 filled, expects message i, then fills
            ' field i. On pass 2, for example, name and company are set and the category message
            ' appears.
            For i As Integer = 0 To 3
                ClickItem(frm.btnSave)
                Assert.Equal(sMessages(i), Messages.Last())
                fill(i).Text = "x" & i
            Next
            ' No record exists until the last field is filled; the next Save then writes one.
            Assert.Equal(0, GetPatternsRecordCount())
            ClickItem(frm.btnSave)
            Assert.Equal(1, GetPatternsRecordCount())
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthPatternAndNewStartsBlank()
        Dim frm = OpenScreen()
        Try
            ' Reply 2 answers any prompt that New raises after each save.
            Reply = 2
            ' The first three saves succeed. The fourth is refused with the evaluation message, so
            ' only three records exist afterwards.
            For Each sName As String In {"One", "Two", "Three", "Four"}
                frm.txtName.Text = sName : frm.cboCompany.Text = "C" : frm.cboCategory.Text = "K" : frm.cboBodyType.Text = "B"
                ' Only the first pattern gets a size range, so an empty SizeRange on Two shows
                ' that New cleared it.
                If sName = "One" Then frm.txtSizeRange.Text = "6-14"
                ClickItem(frm.btnSave)
                ClickItem(frm.btnNew)
            Next
            Assert.Contains(Messages, Function(m) m = "This program is running in evaluation mode.  You may not save more than three pattern records.")
            Assert.Equal(3, GetPatternsRecordCount())
            Assert.False(CheckForRecord("Patterns", "Four"))
            ' New after a saved pattern leaves nothing of it for the next one.
            Assert.Equal("", GetRecordRow("Patterns", "Two")("SizeRange"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TreeFiltersByViewCompanyCategoryAndBodyType()
        ' Three patterns cover every filter: two companies, two categories, two body types and one
        ' inactive record. Petite has no lookup row and appears only on a pattern.
        Dim frm = OpenScreen(Sub()
                                 SeedPattern("Active Simplicity", True, "Simplicity", "Dress", "Misses")
                                 SeedPattern("Active Vogue", True, "Vogue", "Top", "Petite")
                                 SeedPattern("Retired Simplicity", False, "Simplicity", "Top", "Misses")
                                 For Each sName As String In {"Simplicity", "Vogue"}
                                     SaveLookupRecord("PatternCompanies", sName)
                                 Next
                                 SaveLookupRecord("PatternCategories", "Top")
                                 SaveLookupRecord("PatternBodyTypes", "Misses")
                             End Sub)
        Try
            Assert.Equal("Active Simplicity,Active Vogue,Retired Simplicity", Names(frm.tvPatterns))
            ' The filters combine, and each change rebuilds the tree from every current selection.
            ' Active Only drops Retired Simplicity.
            frm.cboShowView.SelectedItem = "Show Active Only"
            Assert.Equal("Active Simplicity,Active Vogue", Names(frm.tvPatterns))
            frm.cboShowView.SelectedItem = "Show All"
            frm.cboShowCompany.SelectedItem = "Simplicity"
            Assert.Equal("Active Simplicity,Retired Simplicity", Names(frm.tvPatterns))
            ' Company Simplicity with category Top leaves only Retired Simplicity, since Active
            ' Simplicity is a Dress.
            frm.cboShowCategory.SelectedItem = "Top"
            Assert.Equal("Retired Simplicity", Names(frm.tvPatterns))
            ' Setting company back to All while keeping Top brings back Active Vogue, the other
            ' Top pattern.
            frm.cboShowCompany.SelectedItem = "All"
            Assert.Equal("Active Vogue,Retired Simplicity", Names(frm.tvPatterns))
            ' Body type Misses drops Active Vogue, which is Petite, leaving one pattern.
            frm.cboShowBodyType.SelectedItem = "Misses"
            Assert.Equal("Retired Simplicity", Names(frm.tvPatterns))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AddsAndDeletesCompaniesCategoriesAndBodyTypes()
        Dim frm = OpenScreen()
        Try
            ' Each tuple ties together an edit combo, its filter combo, its add and delete
            ' buttons, and its lookup table, so one loop checks all three lists the same way.
            Dim lists = {
                Tuple.Create(frm.cboCompany, frm.cboShowCompany, frm.btnAddCompany, frm.btnDeleteCompany, "PatternCompanies"),
                Tuple.Create(frm.cboCategory, frm.cboShowCategory, frm.btnAddCategory, frm.btnDeleteCategory, "PatternCategories"),
                Tuple.Create(frm.cboBodyType, frm.cboShowBodyType, frm.btnAddType, frm.btnDeleteType, "PatternBodyTypes")}
            For Each l In lists
                l.Item1.Text = "Butterick"
                ' Add is clicked twice with the same text, and the table must still hold exactly
                ' one row.
                l.Item3.PerformClick()
                l.Item3.PerformClick()
                Assert.Equal(1, GetDataTable("SELECT Name FROM " & l.Item5).Rows.Count)
                Assert.Equal({"Butterick"}, l.Item1.Properties.Items.Cast(Of String))
                Assert.Equal({"All", "Butterick"}, l.Item2.Properties.Items.Cast(Of String))

                ' Reply 1 declines the delete confirmation and the row must stay; Reply 2 then
                ' accepts it.
                Reply = 1
                l.Item4.PerformClick()
                Assert.True(CheckForRecord(l.Item5, "Butterick"))
                Reply = 2
                l.Item4.PerformClick()
                Assert.Contains("Delete", Messages.Last())
                Assert.False(CheckForRecord(l.Item5, "Butterick"))
                ' The deleted entry also leaves the edit combo, which is empty again because the
                ' fresh folder seeded no entries.
                Assert.Empty(l.Item1.Properties.Items)
            Next
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SourcesButtonFillsTheVendorComboAndNotesPasteClearCopy()
        Dim frm = OpenScreen()
        Try
            ' btnVendors opens the Sources screen modally, so that screen is driven from inside
            ' WhenModal. The vendor is saved and Done closes the screen before control returns.
            WhenModal(Sub()
                          Dim v As frmVendors = MyProject.Forms.frmVendors
                          v.txtVendorName.Text = "Barn"
                          ClickItem(v.btnSave)
                          ClickItem(v.btnDone)
                      End Sub)
            frm.btnVendors.PerformClick()
            ' On return, the vendor combo is refilled from Sources, so the newly saved Barn is its
            ' only item.
            Assert.Equal({"Barn"}, frm.cboVendors.Properties.Items.Cast(Of String))
            frm.cboVendors.SelectedItem = "Barn"
            ' Choosing a vendor writes straight into udtPattern.Source, and Save then stores it in
            ' the Source column.
            Assert.Equal("Barn", udtPattern.Source)

            ' The screen's own summary after the Sources screen: Patterns\<Name>.html.
            frm.txtName.Text = "Tote" : frm.cboCompany.Text = "C" : frm.cboCategory.Text = "K" : frm.cboBodyType.Text = "B"
            ClickItem(frm.btnSave)
            Assert.Equal("Barn", GetRecordRow("Patterns", "Tote")("Source"))
            ' Save also writes an HTML summary named after the pattern into the Patterns folder.
            Assert.True(File.Exists(PatternFile("Tote.html")))

            ' The notes tab is selected first so that paste, copy and clear act on the visible
            ' notes box.
            frm.XtraTabControl1.SelectedTabPage = frm.tabNotes
            Clipboard.SetText("from the clipboard")
            frm.btnPaste.PerformClick()
            Assert.Equal("from the clipboard", frm.rtfNotes.Text)
            frm.rtfNotes.Text = "copied notes"
            frm.btnCopyNotes.PerformClick()
            Assert.Equal("copied notes", Clipboard.GetText())
            frm.btnClearNotes.PerformClick()
            Assert.Equal("", frm.rtfNotes.Text)
            ' Copying the now empty notes box leaves the clipboard holding the earlier "copied
            ' notes".
            frm.btnCopyNotes.PerformClick()
            Assert.Equal("copied notes", Clipboard.GetText())
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PhotoOpensZoomsAndClears()
        Dim frm = OpenScreen()
        Try
            ' With no name entered, Open is refused with a prompt, so no file pick is queued here.
            frm.tabAll.SelectedTabPage = frm.tabBack
            frm.btnPicOpen2.PerformClick()
            Assert.Equal("Please enter a pattern name.", Messages.Last())

            frm.txtName.Text = "Cape"
            OpenPhoto(frm, 2, NewPicture())
            ' The record keeps only the image's file name, built from the pattern name, _2 and the
            ' picked file's extension.
            Assert.Equal("Cape_2.png", udtPattern.Image2)
            Assert.NotNull(frm.picPhoto2.Image)
            ' The picked file is kept under Images/Original, and a copy 265 pixels wide is stored
            ' under Images for the form.
            Assert.True(File.Exists(PatternFile("Images/Original/Cape_2.png")))
            Using img As Image = Image.FromFile(PatternFile("Images/Cape_2.png"))
                Assert.Equal(265, img.Width)
            End Using

            Dim iWidth As Integer
            ' The full-size window is modal, so its image width is read and the window is closed
            ' from inside WhenModal.
            WhenModal(Sub()
                          Dim f As frmFullSize = MyProject.Forms.frmFullSize
                          If f.picFullSize.Image IsNot Nothing Then iWidth = f.picFullSize.Image.Width
                          f.Close()
                      End Sub)
            frm.btnPicZoom2.PerformClick()
            Assert.Equal(2, giImageClicked)
            ' The zoom shows an image 400 pixels wide, so the full-size window does not display
            ' the 265-pixel copy.
            Assert.Equal(400, iWidth)

            ' Clear empties the picture box and the record field, disables the zoom button, and
            ' deletes the scaled file.
            frm.btnPicClear2.PerformClick()
            Assert.Null(frm.picPhoto2.Image)
            Assert.Equal("", udtPattern.Image2)
            Assert.False(frm.btnPicZoom2.Enabled)
            Assert.False(File.Exists(PatternFile("Images/Cape_2.png")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SummaryTabHelpAndDone()
        Dim frm = OpenScreen()
        Try
            frm.txtName.Text = "Skirt" : frm.cboCompany.Text = "Vogue" : frm.cboCategory.Text = "K" : frm.cboBodyType.Text = "B"
            ClickItem(frm.btnSave)
            ' The summary written by Save is deleted first, so reading it after the tab switch
            ' proves that selecting Summary writes it again.
            File.Delete(PatternFile("Skirt.html"))
            frm.tabMain.SelectedTabPage = frm.tabSummary
            Assert.Contains("Vogue", File.ReadAllText(PatternFile("Skirt.html")))

            ClickItem(frm.btnHelp)
            Assert.True(MyProject.Forms.frmHelp.Visible)
            ' The Help form is disposed so it does not outlive the test.
            MyProject.Forms.frmHelp.Dispose()

            ' The view and expand choices are changed just before Done, so the Settings row read
            ' below shows what Done stores.
            frm.cboShowView.SelectedItem = "Show Active Only"
            frm.chkExpand.Checked = True
            ClickItem(frm.btnDone)
            Assert.True(frm.IsDisposed)
            Assert.True(MyProject.Forms.frmWelcome.Visible)
            Dim dr As DataRow = GetDataTable("SELECT * FROM Settings WHERE ID = 0").Rows(0)
            ' The stored view is Show All even though Active Only was selected, while TreeExpand
            ' keeps the checked state.
            Assert.Equal("Show All", dr("ShowView"))
            Assert.True(CBool(dr("TreeExpand")))
            MyProject.Forms.frmWelcome.Dispose()
        Finally
            ' Dispose in Finally runs even when an assertion fails; after Done the form is already
            ' disposed.
            frm.Dispose()
        End Try
    End Sub

End Class
