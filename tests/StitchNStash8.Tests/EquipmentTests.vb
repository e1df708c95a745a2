Imports System.Reflection

''' <summary>
''' The Equipment screen (frmEquipment) and its data layer (modEquipmentData), opened as the hub
''' opens it and driven through its own handlers.
''' </summary>
Public Class EquipmentTests
    Implements IDisposable

    ''' <summary>
    ''' The screen under test; Dispose closes it if a test leaves it open.
    ''' </summary>
    Private frm As frmEquipment

    Public Sub New()
        ' The hub is shown first so OpenScreen can attach the screen to it as its MDI child.
        NewProgramFolder()
        MyProject.Forms.frmMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Dispose()
        ' Retail mode is reset here because the evaluation test turns it on, and it would
        ' otherwise lift the three-record limit in later tests.
        gbRetailMode = False
    End Sub

    Private Sub OpenScreen()
        ' The welcome flag and the MDI parent are set before Show so anything that runs during
        ' load already sees them.
        giWelcomeFlag = 5
        frm = MyProject.Forms.frmEquipment
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
    End Sub

    Private Shared Sub AddRow(sName As String, bActive As Boolean, sType As String, Optional sImage1 As String = "")
        ' The manufacturer is fixed because no test here filters on it. Image1 defaults to empty,
        ' which means no photo.
        ExecuteSQL("INSERT INTO Equipment (Name, Active, Type, Mfg, Image1) VALUES (@Name, @Active, @Type, 'Singer', @Image1)",
                   "@Name", sName, "@Active", bActive, "@Type", sType, "@Image1", sImage1)
    End Sub

    Private Shared Function ImageFile(sName As String) As String
        Return Path.Combine(gsSystemPath, "Equipment", "Images", sName)
    End Function

    Private Shared Function NewPhoto(sFile As String) As String
        ' A 40x30 PNG is enough for a photo slot. The path is returned so the call can be used
        ' inline.
        Using bmp As New Drawing.Bitmap(40, 30)
            bmp.Save(sFile, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return sFile
    End Function

    Private Function NodeNames() As String
        Return String.Join(",", frm.tvEquipment.Nodes.Cast(Of TreeNode).Select(Function(tn) tn.Text))
    End Function

    Private Sub ClickNode(sName As String, iClicks As Integer)
        GetType(TreeView).GetMethod(If(iClicks = 2, "OnNodeMouseDoubleClick", "OnNodeMouseClick"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(
            frm.tvEquipment, {New TreeNodeMouseClickEventArgs(frm.tvEquipment.Nodes(sName), MouseButtons.Left, iClicks, 0, 0)})
    End Sub

    ''' <summary>Clicks a photo's Open button and answers the file dialog with sFile, as a user types it and presses Open.</summary>
    Private Sub PickPhoto(btn As DevExpress.XtraEditors.SimpleButton, sFile As String)
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        ' The dialog's hidden form is read through reflection so the timer can tell when the
        ' dialog is actually on screen.
        Dim dlg As Form = CType(GetType(CommonDialog).GetField("form", flags).GetValue(frm.CD1), Form)
        ' A WinForms timer ticks on the UI thread through the message loop, which keeps running
        ' while the modal dialog is open. It must be started before the click, because the click
        ' blocks until the dialog closes.
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     ' The timer keeps polling every 50 ms until the dialog is
                                     ' visible, then stops so it answers only once.
                                     If Not dlg.Visible Then Return
                                     tmr.Stop()
                                     ' The path is typed into the file-name box and Open is
                                     ' pressed, just as a user would do it.
                                     CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(frm.CD1), ComboBox).Text = sFile
                                     CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(frm.CD1), Button).PerformClick()
                                 End Sub
            tmr.Start()
            btn.PerformClick()
        End Using
    End Sub

    '**************************************************************** Jobs

    <Fact>
    Public Sub OpeningFillsTheTreeFiltersAndCombosAndShowDetailsExpands()
        ExecuteSQL("INSERT INTO EquipmentTypes (Name) VALUES ('Machine')")
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Sew Shop', 1)")
        AddRow("Singer_401", True, "Machine")
        OpenScreen()

        Assert.Equal("Singer_401", NodeNames())
        Assert.Equal({"Show All", "Show Active Only"}, frm.cboShowView.Properties.Items.Cast(Of String))
        Assert.Equal("Show All", frm.cboShowView.Text)
        Assert.Equal({"All", "Machine"}, frm.cboShowType.Properties.Items.Cast(Of String))
        Assert.Equal("All", frm.cboShowType.Text)
        Assert.Equal({"Machine"}, frm.cboType.Properties.Items.Cast(Of String))
        Assert.Equal({"Sew Shop"}, frm.cboVendors.Properties.Items.Cast(Of String))

        frm.chkExpand.Checked = False
        Assert.False(frm.tvEquipment.Nodes(0).IsExpanded)
        frm.chkExpand.Checked = True
        Assert.True(frm.tvEquipment.Nodes(0).IsExpanded)
        ' The expanded record node has two child nodes, and the check box also sets the shared
        ' TreeExpand setting.
        Assert.Equal(2, frm.tvEquipment.Nodes(0).Nodes.Count)
        Assert.True(udtShow.TreeExpand)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub NewRecordWithEveryFieldAndTwoPhotosSavesAndOpensAgain()
        ExecuteSQL("INSERT INTO EquipmentTypes (Name) VALUES ('Machine')")
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Sew Shop', 1)")
        Dim sPhoto As String = NewPhoto(Path.Combine(gsSystemPath, "photo.png"))
        OpenScreen()
        ' With Reply set to 2, both "clear the screen" questions (this one and the one after
        ' saving) are answered so the screen is cleared.
        Reply = 2
        ClickItem(frm.btnNew)
        frm.txtName.Text = "Singer 401"
        frm.cboType.SelectedIndex = 0
        frm.txtStorage.Text = "Closet"
        frm.txtMfg.Text = "Singer"
        frm.txtModel.Text = "401A"
        frm.txtSerialNum.Text = "NA123"
        frm.txtWarranty.Text = "none"
        frm.txtDescription.Text = "slant needle"
        frm.txtAccessories.Text = "cams"
        frm.txtDimensions.Text = "40x20"
        frm.rtfNotes.Text = "oiled"
        frm.cboVendors.SelectedIndex = 0
        frm.txtPrice.Text = "75"
        frm.txtQtyBought.Text = "2"
        frm.txtQtyLeft.Text = "1"
        frm.dtPicker1.DateTime = New Date(2021, 3, 14)
        frm.chkEquipmentActive.Checked = False
        PickPhoto(frm.btnPicOpen1, sPhoto)
        ' The back photo's Open button lives on the second tab, so that page is selected before it
        ' is clicked.
        frm.tabAll.SelectedTabPage = frm.tabBack
        PickPhoto(frm.btnPicOpen2, sPhoto)
        ClickItem(frm.btnSave)
        Assert.Equal(1, GetEquipmentRecordCount())
        Assert.Equal("Singer_401", NodeNames())

        ClickItem(frm.btnNew)
        Assert.Equal("", frm.txtName.Text)
        Assert.Null(frm.picPhoto1.Image)
        ClickNode("Singer_401", 1)
        ClickItem(frm.btnOpen)

        Assert.Equal({"Singer_401", "Machine", "Closet", "Singer", "401A", "NA123", "none", "slant needle", "cams", "40x20", "oiled", "Sew Shop", "75", "2", "1"},
                     {frm.txtName.Text, frm.cboType.Text, frm.txtStorage.Text, frm.txtMfg.Text, frm.txtModel.Text, frm.txtSerialNum.Text, frm.txtWarranty.Text,
                      frm.txtDescription.Text, frm.txtAccessories.Text, frm.txtDimensions.Text, frm.rtfNotes.Text, frm.cboVendors.Text, frm.txtPrice.Text,
                      frm.txtQtyBought.Text, frm.txtQtyLeft.Text})
        Assert.Equal(New Date(2021, 3, 14), frm.dtPicker1.DateTime)
        Assert.False(frm.chkEquipmentActive.Checked)
        ' The tree shows "Singer_401" with an underscore, while the photo file names keep the
        ' space exactly as typed.
        Assert.Equal({"Singer 401_1.png", "Singer 401_2.png"}, {udtEquipment.Image1, udtEquipment.Image2})
        Assert.True(File.Exists(ImageFile("Singer 401_2.png")))
        Assert.NotNull(frm.picPhoto1.Image)
        Assert.NotNull(frm.picPhoto2.Image)
        Assert.Equal(2, Messages.Count)   ' the two "Clear the screen?" questions, no error
    End Sub

    <Fact>
    Public Sub SaveChangesUpdatesAndDeleteRemovesTheRowPhotosAndReports()
        AddRow("Serger", True, "Machine", "Serger_1.png")
        NewPhoto(ImageFile("Serger_1.png"))
        OpenScreen()
        ' A double-click opens the record directly. The save that follows updates it in place and
        ' keeps its photo name.
        ClickNode("Serger", 2)
        frm.txtStorage.Text = "Shelf"
        ClickItem(frm.btnSave)
        Assert.Equal(1, GetEquipmentRecordCount())
        Assert.Equal("Shelf", GetRecordRow("Equipment", "Serger")("Storage"))
        Assert.Equal("Serger_1.png", GetRecordRow("Equipment", "Serger")("Image1"))

        File.WriteAllText(Path.Combine(gsSystemPath, "Equipment", "Serger.pdf"), "")
        File.WriteAllText(Path.Combine(gsSystemPath, "Equipment", "Serger.docx"), "")
        ' With Reply set to 1, the delete prompt is declined and the row stays. With 2, the row,
        ' its photo and its pdf and docx files are all removed.
        Reply = 1
        ClickItem(frm.btnDelete)
        Assert.True(CheckForEquipmentRecord())
        Reply = 2
        ClickItem(frm.btnDelete)
        Assert.False(CheckForEquipmentRecord())
        Assert.Equal("", NodeNames())
        Assert.False(File.Exists(ImageFile("Serger_1.png")))
        Assert.False(File.Exists(Path.Combine(gsSystemPath, "Equipment", "Serger.pdf")))
        Assert.False(File.Exists(Path.Combine(gsSystemPath, "Equipment", "Serger.docx")))
        ' The two messages are the two delete prompts.
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub TypesAreAddedOnceAndDeleted()
        OpenScreen()
        frm.cboType.Text = "Cover Stitch"
        frm.btnAddType.PerformClick()
        ' The second Add with the same text leaves a single row in the table, and the type name is
        ' stored with its space turned into an underscore.
        frm.btnAddType.PerformClick()
        Assert.Equal(1, GetDataTable("SELECT Name FROM EquipmentTypes").Rows.Count)
        Assert.Equal({"Cover_Stitch"}, frm.cboType.Properties.Items.Cast(Of String))
        Assert.Equal({"All", "Cover_Stitch"}, frm.cboShowType.Properties.Items.Cast(Of String))

        Reply = 2
        frm.btnDeleteType.PerformClick()
        Assert.Contains("Delete equipment type Cover_Stitch?", Messages.Last())
        Assert.Equal(0, GetDataTable("SELECT Name FROM EquipmentTypes").Rows.Count)
        Assert.Empty(frm.cboType.Properties.Items)
        Assert.Equal({"All"}, frm.cboShowType.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SourcesRefillTheVendorComboAndTheScreenKeepsItsOwnFolder()
        OpenScreen()
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Fabric Barn', 1)")
        Dim vendors As frmVendors = MyProject.Forms.frmVendors
        ' BeginInvoke queues the Done click to run after Shown returns, so the vendors form closes
        ' right after it has fully appeared. Afterwards the equipment screen is enabled again and
        ' its vendor combo is refilled.
        AddHandler vendors.Shown, Sub() vendors.BeginInvoke(New MethodInvoker(Sub() ClickItem(vendors.btnDone)))
        frm.btnVendors.PerformClick()
        Assert.True(frm.Enabled)
        Assert.Equal({"Fabric Barn"}, frm.cboVendors.Properties.Items.Cast(Of String))

        frm.txtName.Text = "Walking Foot"
        frm.cboType.Text = "Foot"
        frm.cboVendors.SelectedIndex = 0
        ClickItem(frm.btnSave)
        Assert.Equal("Fabric Barn", GetRecordRow("Equipment", "Walking_Foot")("Source"))
        Assert.True(File.Exists(Path.Combine(gsSystemPath, "Equipment", "Walking_Foot.html")))
        ' Showing the vendors screen must not write any files into the Sources folder.
        Assert.Empty(Directory.GetFiles(Path.Combine(gsSystemPath, "Sources")))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub NotesArePastedCopiedAndCleared()
        OpenScreen()
        frm.XtraTabControl1.SelectedTabPage = frm.tabNotes
        Clipboard.SetText("oil weekly")
        frm.btnPaste.PerformClick()
        Assert.Equal("oil weekly", frm.rtfNotes.Text)
        Clipboard.SetText("other")
        frm.btnCopyNotes.PerformClick()
        Assert.Equal("oil weekly", Clipboard.GetText())
        frm.btnClearNotes.PerformClick()
        Assert.Equal("", frm.rtfNotes.Text)
        ' Copying with empty notes leaves the clipboard as it was.
        Clipboard.SetText("other")
        frm.btnCopyNotes.PerformClick()
        Assert.Equal("other", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub OpeningARecordWithAPhotoTurnsZoomOnAndClearDeletesThePhoto()
        AddRow("Serger", True, "Machine", "Serger_1.png")
        NewPhoto(ImageFile("Serger_1.png"))
        OpenScreen()
        ' Clearing before any record is open only leaves Zoom disabled and raises no message.
        frm.btnPicClear1.PerformClick()
        Assert.False(frm.btnPicZoom1.Enabled)

        ClickNode("Serger", 2)
        Assert.NotNull(frm.picPhoto1.Image)
        Assert.True(frm.btnPicZoom1.Enabled)
        ' Here the zoom window is shown without blocking, so it can be checked and closed after
        ' the click returns.
        frm.btnPicZoom1.PerformClick()
        Dim full As frmFullSize = MyProject.Forms.frmFullSize
        Assert.True(full.Visible)
        Assert.NotNull(full.picFullSize.Image)
        full.Close()

        frm.btnPicClear1.PerformClick()
        Assert.Null(frm.picPhoto1.Image)
        Assert.False(File.Exists(ImageFile("Serger_1.png")))
        Assert.Equal("", udtEquipment.Image1)
        Assert.False(frm.btnPicZoom1.Enabled)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SummaryTabWritesTheRecordPageHelpShowsAndDoneSavesTheView()
        AddRow("Serger", True, "Machine")
        OpenScreen()
        ClickNode("Serger", 2)
        Dim sPage As String = Path.Combine(gsSystemPath, "Equipment", "Serger.html")
        ' The page is deleted first to prove that choosing the Summary tab writes it again with
        ' the record's heading.
        File.Delete(sPage)
        frm.tabMain.SelectedTabPage = frm.tabSummary
        Assert.Contains("Equipment Record: Serger", File.ReadAllText(sPage))

        ClickItem(frm.btnHelp)
        Assert.True(MyProject.Forms.frmHelp.Visible)
        MyProject.Forms.frmHelp.Close()

        ' Index 1 is "Show Active Only". The saved row still keeps ShowView at "Show All", while
        ' TreeExpand follows the check box.
        frm.cboShowView.SelectedIndex = 1
        frm.chkExpand.Checked = True
        ClickItem(frm.btnDone)
        Assert.True(frm.IsDisposed)
        Assert.True(MyProject.Forms.frmWelcome.Visible)
        MyProject.Forms.frmWelcome.Dispose()
        Dim dr As DataRow = GetDataTable("SELECT ShowView, TreeExpand FROM Settings WHERE ID = 0").Rows(0)
        Assert.Equal("Show All", dr("ShowView"))
        Assert.True(CBool(dr("TreeExpand")))
        Assert.Empty(Messages)
    End Sub

    '**************************************************************** Rules

    <Fact>
    Public Sub SaveNeedsANameAndAType()
        OpenScreen()
        ' The name is checked before the type, so each failing save reports only the first missing
        ' field.
        frm.cboType.Text = "Machine"
        ClickItem(frm.btnSave)
        Assert.Equal("Please enter equipment name.", Messages.Last())
        frm.txtName.Text = "Serger"
        frm.cboType.Text = ""
        ClickItem(frm.btnSave)
        Assert.Equal("Please enter equipment type.", Messages.Last())
        Assert.Equal(0, GetEquipmentRecordCount())
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthRecordButRetailSavesIt()
        AddRow("A", True, "Machine")
        AddRow("B", True, "Machine")
        AddRow("C", True, "Machine")
        OpenScreen()
        frm.txtName.Text = "D"
        frm.cboType.Text = "Machine"
        ClickItem(frm.btnSave)
        Assert.Contains("You may not save more than three equipment records.", Messages.Last())
        Assert.Equal(3, GetEquipmentRecordCount())

        ' In retail mode the same save goes through, and the new node sorts after A, B and C.
        gbRetailMode = True
        ClickItem(frm.btnSave)
        Assert.Equal(4, GetEquipmentRecordCount())
        Assert.Equal("A,B,C,D", NodeNames())
    End Sub

    <Fact>
    Public Sub TreeShowsActiveOnlyOneTypeOrAll()
        AddRow("A", True, "Machine")
        AddRow("B", False, "Machine")
        AddRow("C", True, "Serger")
        ExecuteSQL("INSERT INTO EquipmentTypes (Name) VALUES ('Machine')")
        ExecuteSQL("INSERT INTO EquipmentTypes (Name) VALUES ('Serger')")
        OpenScreen()
        Assert.Equal("A,B,C", NodeNames())
        ' Index 1 is "Show Active Only", which hides B. The type filter then narrows the list
        ' further, and "All" with index 0 lists every row again.
        frm.cboShowView.SelectedIndex = 1
        Assert.Equal("A,C", NodeNames())
        frm.cboShowType.SelectedItem = "Serger"
        Assert.Equal("C", NodeNames())
        frm.cboShowView.SelectedIndex = 0
        frm.cboShowType.SelectedItem = "Machine"
        Assert.Equal("A,B", NodeNames())
        frm.cboShowType.SelectedItem = "All"
        Assert.Equal("A,B,C", NodeNames())
    End Sub

End Class
