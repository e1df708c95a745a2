Imports System.Reflection

''' <summary>
''' The Notions screen (frmNotions) and its data layer (modNotionsData), opened as the hub opens it
''' and driven through its own handlers.
''' </summary>
Public Class NotionsTests
    Implements IDisposable

    ''' <summary>
    ''' The screen under test; Dispose frees it along with the other default forms a test may open.
    ''' </summary>
    Private frm As frmNotions

    ''' <summary>
    ''' Runs before each test: NewProgramFolder is called, udtNotion is reset, and the main form is
    ''' shown so it can be the MDI parent.
    ''' </summary>
    Public Sub New()
        NewProgramFolder()
        udtNotion = Nothing
        MyProject.Forms.frmMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The array can hold Nothing (frm, when the screen was never opened) and forms already
        ' disposed, and both are skipped; gbRetailMode is then put back to False.
        For Each f As Form In {frm, MyProject.Forms.frmWelcome, MyProject.Forms.frmFullSize, MyProject.Forms.frmHelp}
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Dispose()
        Next
        gbRetailMode = False
    End Sub

    ''' <summary>The Notions screen opened as the hub does (giWelcomeFlag 1).</summary>
    Private Sub OpenScreen()
        ' Flag 1 matches what the hub's Notions button leaves, as the hub test asserts.
        giWelcomeFlag = 1
        frm = MyProject.Forms.frmNotions
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
    End Sub

    ''' <summary>Fills the required fields and presses Save.</summary>
    Private Sub SaveNotion(ByVal sName As String, ByVal sType As String, Optional ByVal bActive As Boolean = True)
        ' Construction is fixed at "Knit" and width is left empty; the save rules here ask for
        ' name, construction and type only.
        frm.txtName.Text = sName
        frm.cboConstruction.Text = "Knit"
        frm.cboType.Text = sType
        frm.chkNotionActive.Checked = bActive
        ClickItem(frm.btnSave)
    End Sub

    Private Function TreeNames() As String()
        ' Top-level nodes only, so the detail nodes under a record are not counted.
        Return frm.tvNotions.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
    End Function

    Private Shared Sub Raise(ByVal ctrl As Control, ByVal sOnEvent As String)
        ' The method is looked up on Control, so only Control's own On handlers, such as
        ' OnDoubleClick, can be raised this way.
        GetType(Control).GetMethod(sOnEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the next showing of the photo file dialog with sFile, as a user typing the name and
    ''' pressing Open does (Mono's dialog is a form of its own).
    ''' </summary>
    Private Sub AnswerFileDialog(ByVal sFile As String)
        ' Must be called before the click that shows the dialog. It hooks the dialog form's
        ' VisibleChanged, acts on the first show only, unhooks itself, and posts the typing and
        ' the Open press with BeginInvoke so they run inside the dialog's message loop.
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim dlg As FileDialog = frm.CD1
        Dim dlgForm As Form = CType(GetType(FileDialog).GetField("form", flags).GetValue(dlg), Form)
        Dim answer As EventHandler = Nothing
        answer = Sub()
                     ' VisibleChanged also fires when the dialog hides; that case is ignored.
                     If Not dlgForm.Visible Then Return
                     RemoveHandler dlgForm.VisibleChanged, answer
                     dlgForm.BeginInvoke(New MethodInvoker(
                         Sub()
                             CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dlg), ComboBox).Text = sFile
                             CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dlg), Button).PerformClick()
                         End Sub))
                 End Sub
        AddHandler dlgForm.VisibleChanged, answer
    End Sub

    ''' <summary>A small picture file to attach.</summary>
    Private Shared Function MakePhoto(ByVal sName As String) As String
        ' A 40 by 30 PNG written into gsSystemPath; the full path is what the dialog gets as its
        ' answer.
        Dim sFile As String = Path.Combine(gsSystemPath, sName)
        Using bmp As New Drawing.Bitmap(40, 30)
            bmp.Save(sFile, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return sFile
    End Function

    ''' <summary>Picks the saved palette sPalette in the Colours dialog (double-click, Done).</summary>
    Private Sub ChoosePalette(ByVal sPalette As String)
        ' Hooks Shown on the default frmColors before the click and posts the pick with
        ' BeginInvoke so it runs once the modal dialog is up. The palette is found by name,
        ' double-clicked and closed with Done, which lets PerformClick return.
        Dim colors As frmColors = MyProject.Forms.frmColors
        AddHandler colors.Shown, Sub() colors.BeginInvoke(New MethodInvoker(
            Sub()
                colors.lstPalettes.SelectedIndex = colors.lstPalettes.Items.IndexOf(sPalette)
                Raise(colors.lstPalettes, "OnDoubleClick")
                ClickItem(colors.btnDone)
            End Sub))
        frm.btnColors.PerformClick()
    End Sub

    <Fact>
    Public Sub HubOpensNotionsWithTreeFiltersAndCombos()
        ' Rows go in by raw SQL, so the vendor keeps its space; the hub's button then opens the
        ' screen.
        ExecuteSQL("INSERT INTO Notions (Name, Active, Construction, Type, Storage) VALUES ('Zip', 1, 'Metal', 'Zippers', 'Box 1')")
        ExecuteSQL("INSERT INTO NotionsTypes (Name) VALUES ('Zippers')")
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Notion Shop', 1)")
        Dim hub As frmWelcome = MyProject.Forms.frmWelcome
        hub.MdiParent = MyProject.Forms.frmMain
        hub.Show()
        hub.btnNotions.PerformClick()
        frm = MyProject.Forms.frmNotions
        Assert.True(frm.Visible)
        ' The hub leaves flag 1 and the stash type "Notions".
        Assert.Equal(1, giWelcomeFlag)
        Assert.Equal("Notions", gsStashType)
        Assert.Equal({"Zip"}, TreeNames())
        Assert.Equal({"Show All", "All", "All", "All"}, {frm.cboShowView.Text, frm.cboShowNConstruction.Text, frm.cboShowNType.Text, frm.cboShowColorFamily.Text})
        Assert.Contains("Zippers", frm.cboType.Properties.Items.Cast(Of String))
        Assert.Contains("Zippers", frm.cboShowNType.Properties.Items.Cast(Of String))
        ' "Metal" reaches the construction filter from the notion row itself, while "Zippers" also
        ' has a NotionsTypes row.
        Assert.Contains("Metal", frm.cboShowNConstruction.Properties.Items.Cast(Of String))
        Assert.Contains("Blue", frm.cboColorFamily.Properties.Items.Cast(Of String))
        Assert.Contains("Notion Shop", frm.cboVendors.Properties.Items.Cast(Of String))
        Assert.NotEmpty(frm.cboUnits.Properties.Items)

        ' Show Details: the record's details under its node.
        frm.chkExpand.Checked = True
        ' Show Details hangs the record's fields under its node, and the storage "Box 1" is one of
        ' them.
        Assert.True(frm.tvNotions.Nodes(0).IsExpanded)
        Assert.Contains("Box 1", frm.tvNotions.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        frm.chkExpand.Checked = False
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SaveOpenChangeAndDeleteANotionWithPaletteAndPhotos()
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Notion Shop', 1)")
        ' The palette row stores each colour as an ARGB integer with a code and a name; the screen
        ' later shows the pairs as "101-Cherry;102-Brick;".
        ExecuteSQL("INSERT INTO ColorPalettes (Name, NumColors, Color0, ColorCode0, ColorName0, Color1, ColorCode1, ColorName1) VALUES ('Reds', 2, @C0, '101', 'Cherry', @C1, '102', 'Brick')",
                   "@C0", Drawing.Color.Red.ToArgb, "@C1", Drawing.Color.Maroon.ToArgb)
        OpenScreen()
        frm.txtName.Text = "Red Zip"
        frm.txtStorage.Text = "Drawer 2"
        frm.cboConstruction.Text = "Metal"
        frm.cboType.Text = "Zippers"
        frm.cboColorFamily.Text = "Red"
        frm.txtWidth.Text = "1.5"
        frm.txtWeight.Text = "3"
        frm.txtSize.Text = "7"
        frm.txtLength.Text = "22"
        frm.txtDescription.Text = "Separating zip"
        frm.txtFibers.Text = "Brass"
        frm.txtCare.Text = "Cool iron"
        frm.cboVendors.Text = "Notion Shop"
        frm.cboUnits.Text = "Each"
        frm.txtPrice.Text = "2.25"
        frm.txtQtyBought.Text = "4"
        frm.txtQtyLeft.Text = "3"
        frm.dtPicker1.DateTime = New Date(2023, 5, 6)
        ChoosePalette("Reds")
        ' ChoosePalette returns once Done closes the dialog, and by then the screen is enabled
        ' again.
        Assert.True(frm.Enabled)
        ' Each answer is set up before its button's click.
        AnswerFileDialog(MakePhoto("front.png"))
        frm.btnPicOpen1.PerformClick()
        frm.tabAll.SelectedTabPage = frm.tabBack
        AnswerFileDialog(MakePhoto("back.png"))
        frm.btnPicOpen2.PerformClick()
        ClickItem(frm.btnSave)
        Assert.Empty(Messages)
        ' The saved name shows with an underscore in the tree, yet the photos, picked before the
        ' save, were stored under the name as typed, "Red Zip".
        Assert.Equal({"Red_Zip"}, TreeNames())
        Dim sImages As String = gsSystemPath & "\Notions\Images\"
        Assert.True(File.Exists(sImages & "Red Zip_1.png"))
        Assert.True(File.Exists(sImages & "Red Zip_2.png"))

        ' Reply 2 confirms New and, later, the delete.
        Reply = 2
        ClickItem(frm.btnNew)
        Assert.Equal({"", "", ""}, {frm.txtName.Text, frm.txtStorage.Text, frm.txtColors.Text})
        Assert.Null(frm.picPhoto1.Image)
        ' Cleared so the reopened values must come from the database.
        udtNotion = Nothing
        ' A single click on the node, raised through TreeView's protected handler, followed by
        ' Open.
        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.tvNotions,
            {New TreeNodeMouseClickEventArgs(frm.tvNotions.Nodes(0), MouseButtons.Left, 1, 0, 0)})
        ClickItem(frm.btnOpen)
        Assert.Equal({"Red_Zip", "Drawer 2", "Metal", "Zippers", "Red"}, {frm.txtName.Text, frm.txtStorage.Text, frm.cboConstruction.Text, frm.cboType.Text, frm.cboColorFamily.Text})
        Assert.Equal({"1.5", "3", "7", "22"}, {frm.txtWidth.Text, frm.txtWeight.Text, frm.txtSize.Text, frm.txtLength.Text})
        Assert.Equal({"Separating zip", "101-Cherry;102-Brick;", "Brass", "Cool iron"}, {frm.txtDescription.Text, frm.txtColors.Text, frm.txtFibers.Text, frm.txtCare.Text})
        Assert.Equal({"Notion Shop", "Each", "2.25", "4", "3"}, {frm.cboVendors.Text, frm.cboUnits.Text, frm.txtPrice.Text, frm.txtQtyBought.Text, frm.txtQtyLeft.Text})
        Assert.Equal(New Date(2023, 5, 6), frm.dtPicker1.DateTime)
        Assert.True(frm.chkNotionActive.Checked)
        ' The palette has two colours, so the third swatch is White.
        Assert.Equal({Drawing.Color.Red.ToArgb, Drawing.Color.Maroon.ToArgb, Drawing.Color.White.ToArgb}, {frm.picColor0.BackColor.ToArgb, frm.picColor1.BackColor.ToArgb, frm.picColor2.BackColor.ToArgb})
        Assert.NotNull(frm.picPhoto1.Image)
        Assert.NotNull(frm.picPhoto2.Image)

        ' Save changes: the same record, updated.
        frm.txtStorage.Text = "Drawer 3"
        ClickItem(frm.btnSave)
        ' Blanked first so the load proves the changed storage reached the database; one row means
        ' an update, not a second insert.
        udtNotion.Storage = ""
        LoadNotionsRecord()
        Assert.Equal("Drawer 3", udtNotion.Storage)
        Assert.Equal(1, GetNotionsRecordCount())

        Dim sReport As String = gsSystemPath & "\Notions\Red_Zip"
        ' Empty pdf and docx files are put beside the html page the save wrote, so the delete is
        ' seen removing every report kind along with both photos and the tree node.
        File.WriteAllText(sReport & ".pdf", "")
        File.WriteAllText(sReport & ".docx", "")
        Assert.True(File.Exists(sReport & ".html"))
        ClickItem(frm.btnDelete)
        Assert.Contains("Delete notion record Red_Zip?", Messages.Last())
        Assert.False(CheckForNotionsRecord())
        Assert.Empty(TreeNames())
        For Each sFile As String In {sImages & "Red Zip_1.png", sImages & "Red Zip_2.png", sReport & ".pdf", sReport & ".docx", sReport & ".html"}
            Assert.False(File.Exists(sFile), sFile)
        Next
    End Sub

    <Fact>
    Public Sub NotionTypesAndColourFamiliesAreAddedAndDeleted()
        OpenScreen()
        ' Adding the same type twice leaves one NotionsTypes row and raises no message; the typed
        ' space becomes an underscore.
        frm.cboType.Text = "Snap Tape"
        frm.btnAddType.PerformClick()
        frm.btnAddType.PerformClick()
        Assert.Equal("Snap_Tape", frm.cboType.Text)
        Assert.Equal(1, GetDataTable("SELECT Name FROM NotionsTypes").Rows.Count)
        Assert.Contains("Snap_Tape", frm.cboShowNType.Properties.Items.Cast(Of String))
        frm.cboColorFamily.Text = "Teal"
        frm.btnAddColorFamily.PerformClick()
        Assert.Contains("Teal", frm.cboColorFamily.Properties.Items.Cast(Of String))
        Assert.Contains("Teal", frm.cboShowColorFamily.Properties.Items.Cast(Of String))
        Assert.Empty(Messages)

        ' Reply 2 confirms both deletes; each one removes the entry from its combos, and the
        ' colour family is also removed from its table.
        Reply = 2
        frm.btnDeleteType.PerformClick()
        Assert.Contains("Delete notion type Snap_Tape?", Messages.Last())
        Assert.DoesNotContain("Snap_Tape", frm.cboShowNType.Properties.Items.Cast(Of String))
        frm.btnDeleteColorFamily.PerformClick()
        Assert.Contains("Delete color family Teal?", Messages.Last())
        Assert.DoesNotContain("Teal", frm.cboColorFamily.Properties.Items.Cast(Of String))
        Assert.False(CheckForRecord("ColorFamilies", "Teal"))
    End Sub

    <Fact>
    Public Sub SourcesButtonRefreshesTheVendorsAndClearColoursEmptiesThePalette()
        OpenScreen()
        Dim vendors As frmVendors = MyProject.Forms.frmVendors
        ' The Sources dialog is answered from its Shown event; when the click returns, the dialog
        ' is disposed and the screen is enabled.
        AddHandler vendors.Shown, Sub() vendors.BeginInvoke(New MethodInvoker(
            Sub()
                vendors.txtVendorName.Text = "ButtonBox"
                ClickItem(vendors.btnSave)
                ClickItem(vendors.btnDone)
            End Sub))
        frm.btnVendors.PerformClick()
        Assert.True(vendors.IsDisposed)
        Assert.True(frm.Enabled)
        Assert.Contains("ButtonBox", frm.cboVendors.Properties.Items.Cast(Of String))
        frm.cboVendors.Text = "ButtonBox"
        ' Setting the vendor text writes udtNotion.Source at once, without a save.
        Assert.Equal("ButtonBox", udtNotion.Source)
        ' The screen's summary page goes to its own folder again.
        Assert.Equal("Notions", gsStashType)
        ' Saved after the Sources dialog, the summary page lands in the Notions folder.
        SaveNotion("Snaps", "Press")
        Assert.True(File.Exists(gsSystemPath & "\Notions\Snaps.html"))

        ' Clear colours.
        frm.txtColors.Text = "101-Cherry;"
        ' Swatch, text and colour count are set by hand, and Reply 2 confirms the "Clear colors?"
        ' question.
        frm.picColor0.BackColor = Drawing.Color.Red
        udtColor.NumColors = 1
        Reply = 2
        frm.btnClearColors.PerformClick()
        Assert.Contains("Clear colors?", Messages.Last())
        Assert.Equal("", frm.txtColors.Text)
        Assert.Equal(Drawing.Color.White.ToArgb, frm.picColor0.BackColor.ToArgb)
        Assert.Equal(0, udtColor.NumColors)
    End Sub

    <Fact>
    Public Sub APhotoIsOpenedZoomedAndCleared()
        OpenScreen()
        ' With no name the open is refused with a message, since the photo file is named after the
        ' notion.
        frm.btnPicOpen1.PerformClick()
        Assert.Equal("Please enter a notion name.", Messages.Last())
        frm.txtName.Text = "Snap"
        AnswerFileDialog(MakePhoto("snap.png"))
        frm.btnPicOpen1.PerformClick()
        Assert.NotNull(frm.picPhoto1.Image)
        ' Zoom shows frmFullSize without blocking, so the test checks the window and closes it
        ' itself.
        frm.btnPicZoom1.PerformClick()
        Assert.True(MyProject.Forms.frmFullSize.Visible)
        Assert.NotNull(MyProject.Forms.frmFullSize.picFullSize.Image)
        MyProject.Forms.frmFullSize.Close()

        Dim sFile As String = gsSystemPath & "\Notions\Images\Snap_1.png"
        Assert.True(File.Exists(sFile))
        ' Clear removes the picture, deletes Snap_1.png, empties Image1 and turns Zoom off.
        frm.btnPicClear1.PerformClick()
        Assert.Null(frm.picPhoto1.Image)
        Assert.False(File.Exists(sFile))
        Assert.Equal("", udtNotion.Image1)
        Assert.False(frm.btnPicZoom1.Enabled)

        ' A notion opened after the clear shows its photo with Zoom on. Delete of a notion picked
        ' in the tree, with Pin still open, removes the picked one's photo and keeps Pin's.
        Dim sImages As String = gsSystemPath & "\Notions\Images\"
        ' Pin and Hook rows get photo files copied from a fresh PNG; overwrite is allowed because
        ' MakePhoto reuses the name p.png.
        For Each sName As String In {"Pin", "Hook"}
            ExecuteSQL("INSERT INTO Notions (Name, Active, Construction, Type, Image1) VALUES (@Name, 1, 'Metal', 'Pins', @Image)", "@Name", sName, "@Image", sName & "_1.png")
            File.Copy(MakePhoto("p.png"), sImages & sName & "_1.png", True)
        Next
        ' The tree is reloaded so it shows the rows added by SQL.
        LoadNotionsListBox()
        ClickNode(frm.tvNotions, frm.tvNotions.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Pin"))
        ClickItem(frm.btnOpen)
        Assert.NotNull(frm.picPhoto1.Image)
        Assert.True(frm.btnPicZoom1.Enabled)
        ' Pin stays open on screen while Hook is only picked in the tree; the delete acts on the
        ' picked record.
        ClickNode(frm.tvNotions, frm.tvNotions.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Hook"))
        Reply = 2
        ClickItem(frm.btnDelete)
        Assert.False(File.Exists(sImages & "Hook_1.png"))
        Assert.True(File.Exists(sImages & "Pin_1.png"))
    End Sub

    <Fact>
    Public Sub SummaryTabHelpAndDone()
        ' Saves a notion, checks its summary page, opens Help, then leaves with Done after
        ' choosing Active Only.
        OpenScreen()
        SaveNotion("Buttons", "Sew-on")
        frm.tabMain.SelectedTabPage = frm.tabSummary
        Dim sPage As String = gsSystemPath & "\Notions\Buttons.html"
        Assert.True(File.Exists(sPage))
        Assert.Contains("Sew-on", File.ReadAllText(sPage))

        ClickItem(frm.btnHelp)
        Assert.True(MyProject.Forms.frmHelp.Visible)

        frm.cboShowView.Text = "Show Active Only"
        ClickItem(frm.btnDone)
        Assert.True(frm.IsDisposed)
        Assert.True(MyProject.Forms.frmWelcome.Visible)
        ' After Done the shared view is back to "Show All", though Active Only was chosen.
        Assert.Equal("Show All", udtShow.ShowView)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SaveAsksForNameConstructionAndType()
        ' The required fields are checked in the order name, construction, type, with one message
        ' per attempt and nothing stored.
        OpenScreen()
        ClickItem(frm.btnSave)
        Assert.Equal("Please enter notion name.", Messages.Last())
        frm.txtName.Text = "Hooks"
        ClickItem(frm.btnSave)
        Assert.Equal("Please enter construction type.", Messages.Last())
        frm.cboConstruction.Text = "Metal"
        ClickItem(frm.btnSave)
        Assert.Equal("Please enter notion type.", Messages.Last())
        Assert.Equal(0, GetNotionsRecordCount())
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthNotion()
        ' Of the four saves only D's is refused, with the single message, and the tree keeps A, B
        ' and C.
        OpenScreen()
        For Each sName As String In {"A", "B", "C", "D"}
            SaveNotion(sName, "Pins")
        Next
        Assert.Equal(1, Messages.Count)
        Assert.Contains("You may not save more than three notions records", Messages.Last())
        Assert.Equal({"A", "B", "C"}, TreeNames())
    End Sub

    <Fact>
    Public Sub TreeShowsActiveOnlyOrOneTypeOrAll()
        ' The tree lists names sorted, not in save order. LoadNotionsTypesCombo puts the new types
        ' in the filter combo before one is picked. Active Only hides Needles; Sharps keeps Pins;
        ' Show All with Sharps adds Needles; All in both restores the three.
        OpenScreen()
        SaveNotion("Pins", "Sharps")
        SaveNotion("Needles", "Sharps", False)
        SaveNotion("Hooks", "Closures")
        LoadNotionsTypesCombo()
        frm.cboShowView.Text = "Show Active Only"
        Assert.Equal({"Hooks", "Pins"}, TreeNames())
        frm.cboShowNType.Text = "Sharps"
        Assert.Equal({"Pins"}, TreeNames())
        frm.cboShowView.Text = "Show All"
        Assert.Equal({"Needles", "Pins"}, TreeNames())
        frm.cboShowNType.Text = "All"
        Assert.Equal({"Hooks", "Needles", "Pins"}, TreeNames())
    End Sub

End Class
