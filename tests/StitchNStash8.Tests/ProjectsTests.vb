Imports System.Drawing

''' <summary>
''' The Projects screen (frmProjects) opened as the hub opens it, driven through its own handlers,
''' and the projects data layer (modProjectsData) underneath it.
''' </summary>
Public Class ProjectsTests

    ''' <summary>A fresh program folder with two types, patterns and fabrics (and what seed adds), and
    ''' the screen opened as the hub opens it.</summary>
    Private Shared Function OpenScreen(Optional seed As Action = Nothing) As frmProjects
        ' Each test gets a new folder with two project types, two patterns and two fabrics. These
        ' are seeded before the optional seed so every test starts with its combos filled.
        NewProgramFolder()
        For Each sType As String In {"Quilt", "Dress"}
            SaveLookupRecord("ProjectTypes", sType)
        Next
        InsertRecord("Patterns", "Name", "Butterick 5", "Active", True)
        InsertRecord("Patterns", "Name", "Vogue 9", "Active", True)
        InsertRecord("Fabrics", "Name", "Blue Denim", "Active", True)
        InsertRecord("Fabrics", "Name", "Red Linen", "Active", True)
        If seed IsNot Nothing Then seed()
        ' Evaluation mode and a reset project record are set before opening, just as for patterns.
        ' The fourth-project and missing-name tests depend on both.
        gbRetailMode = False
        udtProject = Nothing
        MyProject.Forms.frmMain.Show()
        giWelcomeFlag = 6
        ' frmMain is shown and the welcome flag is set first, matching the hub's order before the
        ' form loads.
        Dim frm As frmProjects = MyProject.Forms.frmProjects
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        Return frm
    End Function

    Private Shared Sub SeedProject(sName As String, bActive As Boolean, sType As String)
        ' Every seeded project points at pattern Vogue 9, which becomes its second child node.
        InsertRecord("Projects", "Name", sName, "Active", bActive, "Type", sType, "Pattern", "Vogue 9")
    End Sub

    ''' <summary>Clicks photo slot iSlot's Open button and picks sFile in its file dialog.</summary>
    Private Shared Sub OpenPhoto(frm As frmProjects, iSlot As Integer, sFile As String)
        ' The dialog's pick is queued before the modal click. Slot n selects tab page n-1 and the
        ' button named btnPicOpen plus the slot.
        PickFileWhenModal(frm.CD1, sFile)
        frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(iSlot - 1)
        CType(frm.Controls.Find("btnPicOpen" & iSlot, True)(0), Button).PerformClick()
    End Sub

    Private Shared Function ProjectFile(sName As String) As String
        ' Project files live under the Projects subfolder of gsSystemPath.
        Return Path.Combine(gsSystemPath, "Projects", sName)
    End Function

    <Fact>
    Public Sub OpensWithTheTreeTheListsAndShowDetails()
        Dim frm = OpenScreen(Sub() SeedProject("Apron", True, "Dress"))
        Try
            Assert.Empty(Messages)
            Assert.Equal({"Show All", "Show Active Only"}, frm.cboShowView.Properties.Items.Cast(Of String))
            ' The filter combo lists All, then the types alphabetically, even though Quilt was
            ' seeded before Dress.
            Assert.Equal({"All", "Dress", "Quilt"}, frm.cboShowType.Properties.Items.Cast(Of String))
            Assert.Equal({"Dress", "Quilt"}, frm.cboType.Properties.Items.Cast(Of String))
            ' The pattern combo and both fabric combos list the seeded names.
            Assert.Equal({"Butterick 5", "Vogue 9"}, frm.cboPattern.Properties.Items.Cast(Of String))
            Assert.Equal({"Blue Denim", "Red Linen"}, frm.cboFabric1.Properties.Items.Cast(Of String))
            Assert.Equal({"Blue Denim", "Red Linen"}, frm.cboFabric2.Properties.Items.Cast(Of String))
            Dim node As TreeNode = frm.tvProjects.Nodes(0)
            Assert.Equal("Apron", node.Tag)
            ' A project node has two children, its type and its pattern.
            Assert.Equal({"Dress", "Vogue 9"}, node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

            ' chkExpand toggles the node and records the choice in udtShow.TreeExpand.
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
    Public Sub SavesOpensUpdatesAndDeletesAProjectWithItsPhotos()
        Dim frm = OpenScreen()
        Try
            Dim sPicture As String = NewPicture()
            frm.txtName.Text = "Summer Quilt" : frm.cboType.Text = "Quilt"
            ' Both dates are set through EditValue so that the reopen below can compare them as
            ' dates.
            frm.dtPicker1.EditValue = New Date(2024, 3, 5) : frm.dtPicker2.EditValue = New Date(2024, 6, 30)
            frm.cboPattern.SelectedItem = "Butterick 5" : frm.txtSize.Text = "Queen"
            frm.cboFabric1.SelectedItem = "Blue Denim" : frm.cboFabric2.SelectedItem = "Red Linen"
            frm.txtColor.Text = "Blue" : frm.txtCost.Text = "42.50" : frm.txtInspiration.Text = "The sea"
            frm.txtDescription.Text = "A bed quilt" : frm.txtEmbellishment.Text = "Binding" : frm.rtfNotes.Text = "Wash first; it's cotton"
            ' Saving inactive proves the flag is stored and read back.
            frm.chkProjectActive.Checked = False
            For i As Integer = 1 To 4
                OpenPhoto(frm, i, sPicture)
            Next
            ClickItem(frm.btnSave)
            Assert.Empty(Messages)
            ' The space is stored as an underscore in the record name, while the image files below
            ' keep "Summer Quilt" with its space.
            Assert.Equal("Summer_Quilt", Names(frm.tvProjects))
            Dim sPhotos = {1, 2, 3, 4}.Select(Function(i) ProjectFile("Images/Summer Quilt_" & i & ".png")).ToArray()
            Assert.All(sPhotos, Sub(f) Assert.True(File.Exists(f)))

            Reply = 2
            ClickItem(frm.btnNew)
            ' New blanks the name and both date pickers; an empty picker Text means no date is
            ' shown.
            Assert.Equal({"", "", ""}, {frm.txtName.Text, frm.dtPicker1.Text, frm.dtPicker2.Text})
            Assert.Null(frm.picPhoto1.Image)
            ClickNode(frm.tvProjects, frm.tvProjects.Nodes(0))
            ClickItem(frm.btnOpen)
            ' No message containing Error may appear while a record with two dates and four photos
            ' loads.
            Assert.DoesNotContain(Messages, Function(m) m.Contains("Error"))
            Assert.Equal({"Summer_Quilt", "Quilt", "Butterick 5", "Queen", "Blue Denim", "Red Linen", "Blue", "42.50", "The sea",
                "A bed quilt", "Binding", "Wash first; it's cotton"},
                {frm.txtName.Text, frm.cboType.Text, frm.cboPattern.Text, frm.txtSize.Text, frm.cboFabric1.Text, frm.cboFabric2.Text,
                frm.txtColor.Text, frm.txtCost.Text, frm.txtInspiration.Text, frm.txtDescription.Text, frm.txtEmbellishment.Text, frm.rtfNotes.Text})
            ' The dates are read back through the pickers' Text and parsed with CDate, so the
            ' stored values must return as the same days.
            Assert.Equal({New Date(2024, 3, 5), New Date(2024, 6, 30)}, {CDate(frm.dtPicker1.Text), CDate(frm.dtPicker2.Text)})
            Assert.False(frm.chkProjectActive.Checked)
            Assert.All({frm.picPhoto1, frm.picPhoto2, frm.picPhoto3, frm.picPhoto4}, Sub(p) Assert.NotNull(p.Image))
            Assert.True(frm.btnPicZoom4.Enabled)

            frm.txtDescription.Text = "Changed"
            ClickItem(frm.btnSave)
            ' Saving the opened record updates it, so the count stays at 1.
            Assert.Equal(1, GetProjectsRecordCount())
            Assert.Equal("Changed", GetRecordRow("Projects", "Summer_Quilt")("Description"))

            ' Empty .pdf and .docx files named after the record must be removed by the delete
            ' along with the images.
            File.WriteAllText(ProjectFile("Summer_Quilt.pdf"), "")
            File.WriteAllText(ProjectFile("Summer_Quilt.docx"), "")
            ClickItem(frm.btnDelete)
            ' The confirmation uses the underscored name, and the Reply of 2 set above accepts it.
            Assert.Contains("Delete project record Summer_Quilt?", Messages.Last())
            Assert.False(CheckForRecord("Projects", "Summer_Quilt"))
            Assert.Empty(frm.tvProjects.Nodes)
            Assert.All(sPhotos.Concat({ProjectFile("Summer_Quilt.pdf"), ProjectFile("Summer_Quilt.docx")}), Sub(f) Assert.False(File.Exists(f)))
            Assert.Equal("", frm.txtName.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ClearingTheEndDateStoresNoneWithoutAnError()
        ' The record is seeded with both Start and Finish so that clearing one can be checked
        ' against the other.
        Dim frm = OpenScreen(Sub() InsertRecord("Projects", "Name", "Coat", "Active", True, "Type", "Dress",
                                                "Start", New Date(2024, 1, 2), "Finish", New Date(2024, 2, 3)))
        Try
            ' The record is chosen by setting udtProject.Name directly, without the tree, before
            ' Open.
            udtProject.Name = "Coat"
            ClickItem(frm.btnOpen)
            ' A Nothing EditValue clears the finish date. Save must then store DBNull in Finish
            ' without any message, and Start must keep its value.
            frm.dtPicker2.EditValue = Nothing
            ClickItem(frm.btnSave)
            Assert.Empty(Messages)
            Assert.True(DBNull.Value.Equals(GetRecordRow("Projects", "Coat")("Finish")))
            Assert.Equal(New Date(2024, 1, 2), CDate(GetRecordRow("Projects", "Coat")("Start")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveNeedsNameAndType()
        Dim frm = OpenScreen()
        Try
            ' Name is checked before type, so with neither filled only the name message appears.
            ClickItem(frm.btnSave)
            Assert.Equal("Please enter project name.", Messages.Last())
            frm.txtName.Text = "Bag"
            ClickItem(frm.btnSave)
            Assert.Equal("Please enter project type.", Messages.Last())
            ' Nothing is written while a required field is missing.
            Assert.Equal(0, GetProjectsRecordCount())
            frm.cboType.Text = "Quilt"
            ClickItem(frm.btnSave)
            Assert.Equal(1, GetProjectsRecordCount())
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthProject()
        Dim frm = OpenScreen()
        Try
            ' Reply 2 answers any prompt New raises between saves.
            Reply = 2
            For Each sName As String In {"One", "Two", "Three", "Four"}
                frm.txtName.Text = sName : frm.cboType.Text = "Quilt"
                ClickItem(frm.btnSave)
                ClickItem(frm.btnNew)
            Next
            ' Three saves succeed and the fourth is refused with this message, leaving no Four
            ' record.
            Assert.Contains(Messages, Function(m) m = "This program is running in evaluation mode.  You may not save more than three project records.")
            Assert.Equal(3, GetProjectsRecordCount())
            Assert.False(CheckForRecord("Projects", "Four"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TreeFiltersByViewAndType()
        Dim frm = OpenScreen(Sub()
                                 SeedProject("Apron", True, "Dress")
                                 SeedProject("Blanket", False, "Quilt")
                                 SeedProject("Cushion", True, "Quilt")
                             End Sub)
        Try
            Assert.Equal("Apron,Blanket,Cushion", Names(frm.tvProjects))
            ' The filters combine: Active Only drops Blanket, and adding type Quilt then drops
            ' Apron, leaving Cushion.
            frm.cboShowView.SelectedItem = "Show Active Only"
            Assert.Equal("Apron,Cushion", Names(frm.tvProjects))
            frm.cboShowType.SelectedItem = "Quilt"
            Assert.Equal("Cushion", Names(frm.tvProjects))
            ' Returning to Show All while keeping Quilt brings back the inactive Blanket.
            frm.cboShowView.SelectedItem = "Show All"
            Assert.Equal("Blanket,Cushion", Names(frm.tvProjects))
            frm.cboShowType.SelectedItem = "All"
            Assert.Equal("Apron,Blanket,Cushion", Names(frm.tvProjects))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AddsAndDeletesAProjectType()
        Dim frm = OpenScreen()
        Try
            frm.cboType.Text = "Bag"
            frm.btnAddType.PerformClick()
            ' Add is clicked twice with the same text, and only one Bag row may exist.
            frm.btnAddType.PerformClick()
            Assert.Equal(1, GetDataTable("SELECT Name FROM ProjectTypes WHERE Name = 'Bag'").Rows.Count)
            ' Bag sorts before Dress and Quilt in both combos, and All stays first in the filter
            ' combo.
            Assert.Equal({"Bag", "Dress", "Quilt"}, frm.cboType.Properties.Items.Cast(Of String))
            Assert.Equal({"All", "Bag", "Dress", "Quilt"}, frm.cboShowType.Properties.Items.Cast(Of String))

            ' Reply 1 declines the delete and the type stays; Reply 2 accepts it, and the exact
            ' confirmation text is checked.
            Reply = 1
            frm.btnDeleteType.PerformClick()
            Assert.True(CheckForRecord("ProjectTypes", "Bag"))
            Reply = 2
            frm.btnDeleteType.PerformClick()
            Assert.Equal("This command CANNOT be undone.  Delete project type Bag?", Messages.Last())
            Assert.False(CheckForRecord("ProjectTypes", "Bag"))
            ' The deleted type leaves the edit combo, restoring the two seeded types.
            Assert.Equal({"Dress", "Quilt"}, frm.cboType.Properties.Items.Cast(Of String))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NotesPasteClearAndCopy()
        Dim frm = OpenScreen()
        Try
            ' The notes tab is selected first so the paste, copy and clear buttons act on the
            ' visible notes box.
            frm.XtraTabControl1.SelectedTabPage = frm.tabNotes
            Clipboard.SetText("from the clipboard")
            frm.btnPaste.PerformClick()
            Assert.Equal("from the clipboard", frm.rtfNotes.Text)
            frm.rtfNotes.Text = "copied notes"
            frm.btnCopyNotes.PerformClick()
            Assert.Equal("copied notes", Clipboard.GetText())
            frm.btnClearNotes.PerformClick()
            Assert.Equal("", frm.rtfNotes.Text)
            ' Copying the cleared, empty notes leaves the clipboard holding the earlier "copied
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
            frm.tabAll.SelectedTabPage = frm.tabImage1
            ' With no name entered, Open is refused with a prompt before any dialog, so no file
            ' pick is queued.
            frm.btnPicOpen3.PerformClick()
            Assert.Equal("Please enter a project name.", Messages.Last())

            frm.txtName.Text = "Cape"
            OpenPhoto(frm, 3, NewPicture())
            ' The record keeps only the file name, built from the project name, _3 and the picked
            ' file's extension.
            Assert.Equal("Cape_3.png", udtProject.Image3)
            Assert.NotNull(frm.picPhoto3.Image)
            ' The picked file is kept under Images/Original and a copy is stored under Images for
            ' the form.
            Assert.True(File.Exists(ProjectFile("Images/Original/Cape_3.png")))
            Assert.True(File.Exists(ProjectFile("Images/Cape_3.png")))

            Dim iWidth As Integer
            ' The modal full-size window is inspected and closed from inside WhenModal.
            WhenModal(Sub()
                          Dim f As frmFullSize = MyProject.Forms.frmFullSize
                          If f.picFullSize.Image IsNot Nothing Then iWidth = f.picFullSize.Image.Width
                          f.Close()
                      End Sub)
            frm.btnPicZoom3.PerformClick()
            ' giImageClicked records which slot asked for the zoom, here 3, and the window shows
            ' an image 400 pixels wide.
            Assert.Equal(3, giImageClicked)
            Assert.Equal(400, iWidth)

            ' Clear empties the picture box and the record field, disables zoom, and deletes the
            ' stored copy.
            frm.btnPicClear3.PerformClick()
            Assert.Null(frm.picPhoto3.Image)
            Assert.Equal("", udtProject.Image3)
            Assert.False(frm.btnPicZoom3.Enabled)
            Assert.False(File.Exists(ProjectFile("Images/Cape_3.png")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SummaryTabHelpAndDone()
        Dim frm = OpenScreen()
        Try
            frm.txtName.Text = "Skirt" : frm.cboType.Text = "Dress" : frm.cboPattern.SelectedItem = "Vogue 9"
            ClickItem(frm.btnSave)
            ' The summary written by Save is deleted, so reading it after the tab switch proves
            ' that selecting Summary writes it again and includes the chosen pattern.
            File.Delete(ProjectFile("Skirt.html"))
            frm.tabMain.SelectedTabPage = frm.tabSummary
            Assert.Contains("Vogue 9", File.ReadAllText(ProjectFile("Skirt.html")))

            ClickItem(frm.btnHelp)
            Assert.True(MyProject.Forms.frmHelp.Visible)
            MyProject.Forms.frmHelp.Dispose()

            ' The view and expand choices are changed just before Done, so the Settings row shows
            ' what Done stores.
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
            frm.Dispose()
        End Try
    End Sub

End Class
