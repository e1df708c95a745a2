Imports System.Drawing

''' <summary>
''' The Fabrics screen (frmFabrics) opened as the hub opens it, driven through its own handlers.
''' </summary>
Public Class FabricsTests
    Implements IDisposable

    ''' <summary>
    ''' The screen under test, kept so Dispose can free it; it stays Nothing in a test that never
    ''' calls OpenFabrics.
    ''' </summary>
    Private f As frmFabrics

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this setup runs before each one:
    ''' NewProgramFolder is called, then the shared records the screen reads are reset so values
    ''' from an earlier test do not carry over.
    ''' </summary>
    Public Sub New()
        NewProgramFolder()
        udtFabric = Nothing
        udtColor.Name = ""
        udtColor.NumColors = 0
        udtShow.TreeExpand = False
    End Sub

    ''' <summary>
    ''' Called by xUnit after each test; once the default instance is disposed, the next access to
    ''' MyProject.Forms.frmFabrics builds a fresh form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Dispose()
    End Sub

    ''' <summary>Opens the screen as the hub's Fabrics entry does.</summary>
    Friend Function OpenFabrics() As frmFabrics
        ' The main form is shown first so it can serve as the MDI parent, and giWelcomeFlag is set
        ' before Show; the Notions tests open their screen with the flag at 1 instead.
        MyProject.Forms.frmMain.Show()
        giWelcomeFlag = 0
        f = MyProject.Forms.frmFabrics
        f.MdiParent = MyProject.Forms.frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Writes a fabric row straight to the database as alternating column and value arguments,
    ''' without going through the screen; Width is fixed at "45", which the save-changes test reads
    ''' back.
    ''' </summary>
    Friend Shared Sub AddFabric(ByVal sName As String, ByVal bActive As Boolean, ByVal sConstruction As String, ByVal sColorFamily As String)
        InsertRecord("Fabrics", "Name", sName, "Active", bActive, "Construction", sConstruction, "ColorFamily", sColorFamily, "Width", "45")
    End Sub

    ''' <summary>Every field of the Details tab with a value (the vendor is picked from its list).</summary>
    Private Function Fields() As (c As Control, v As String)()
        ' Each tuple pairs a Details control with the text typed into it. txtName comes first
        ' because the reload check drops it with Skip(1): a name with a space comes back with an
        ' underscore ("Blue Denim" reads "Blue_Denim").
        Return {(f.txtName, "Blue Denim"), (f.cboConstruction, "Woven"), (f.txtWidth, "60"), (f.txtStorage, "Shelf 2"),
            (f.cboDirection, "One Way"), (f.cboSpreadType, "With Nap"), (f.txtWeight, "12"), (f.txtTSelvage, "1"), (f.txtBSelvage, "2"),
            (f.cboHStretch, "Low"), (f.cboVStretch, "High"), (f.txtDescription, "Heavy twill"), (f.txtFibers, "Cotton"),
            (f.txtCare, "Cold wash"), (f.txtPrice, "9.5"), (f.txtQtyBought, "3"), (f.txtQtyLeft, "2"), (f.cboUnits, "Yards")}
    End Function

    ''' <summary>
    ''' Seeds one active fabric, one active and one inactive source and one construction type, then
    ''' checks the state the screen loads with.
    ''' </summary>
    <Fact>
    Public Sub Open_FillsTreeFiltersAndCombos_ShowDetailsExpands()
        AddFabric("Denim", True, "Woven", "Blue")
        InsertRecord("Sources", "Name", "Fabric_Shop", "Active", True)
        InsertRecord("Sources", "Name", "Old_Shop", "Active", False)
        SaveLookupRecord("ConstructionTypes", "Woven")
        OpenFabrics()

        Assert.Equal(1, f.tvMaterials.Nodes.Count)
        ' The node's Tag carries the fabric name.
        Assert.Equal("Denim", f.tvMaterials.Nodes(0).Tag)
        Assert.Equal({"Show All", "Show Active Only"}, f.cboShowView.Properties.Items.Cast(Of String))
        Assert.Equal("Show All", f.cboShowView.Text)
        Assert.Equal("All", f.cboShowConstruction.Text)
        Assert.Equal("All", f.cboShowColorFamily.Text)
        Assert.Equal({"Woven"}, f.cboConstruction.Properties.Items.Cast(Of String))
        ' The construction filter holds "All" ahead of the saved types, while the Details combo
        ' holds the types alone.
        Assert.Equal({"All", "Woven"}, f.cboShowConstruction.Properties.Items.Cast(Of String))
        Assert.Contains("Blue", f.cboColorFamily.Properties.Items.Cast(Of String))
        Assert.Equal("All", f.cboShowColorFamily.Properties.Items(0))
        ' Old_Shop is inactive, so the vendor list holds Fabric_Shop alone.
        Assert.Equal({"Fabric_Shop"}, f.cboVendors.Properties.Items.Cast(Of String))
        For Each cbo In {f.cboSpreadType, f.cboDirection, f.cboHStretch, f.cboVStretch, f.cboUnits}
            Assert.NotEmpty(cbo.Properties.Items)
        Next

        ' Toggling Show Details expands and collapses the node at once, with no other call in
        ' between.
        f.chkExpand.Checked = True
        Assert.True(f.tvMaterials.Nodes(0).IsExpanded)
        f.chkExpand.Checked = False
        Assert.False(f.tvMaterials.Nodes(0).IsExpanded)
    End Sub

    ''' <summary>
    ''' Fills every field, adds a two-colour palette and two photos, saves, clears with New, then
    ''' reopens the record by double-click and checks that each value came back.
    ''' </summary>
    <Fact>
    Public Sub SaveNew_WithPaletteAndPhotos_OpensFromTreeWithEveryField()
        InsertRecord("Sources", "Name", "Fabric_Shop", "Active", True)
        ColorsTests.AddPalette("Blues", Color.Navy, Color.SkyBlue)
        OpenFabrics()
        For Each fld In Fields()
            fld.c.Text = fld.v
        Next
        ' Unchecked so the reload proves the inactive state was stored rather than defaulted to
        ' active.
        f.chkMaterialActive.Checked = False
        ' Index 0 is Fabric_Shop, the one active source inserted above.
        f.cboVendors.SelectedIndex = 0
        f.dtPicker1.EditValue = New Date(2024, 5, 17)
        ' While frmColors is modal, the body picks the first palette, double-clicks it to take its
        ' colours and presses Done, which ends the modal loop and lets PerformClick return.
        InModal(Of frmColors)(Sub() f.btnColors.PerformClick(),
            Sub(c)
                c.lstPalettes.SelectedIndex = 0
                Raise(c.lstPalettes, "OnDoubleClick")
                ClickItem(c.btnDone)
            End Sub)
        PickPhoto(f.btnPicOpen1, MakePhoto("front.png"))
        ' The second photo is picked with the back tab selected.
        f.tabAll.SelectedTabPage = f.tabBack
        PickPhoto(f.btnPicOpen2, MakePhoto("back.png"))
        ClickItem(f.btnSave)

        ' Messages collects the text of each message box; an empty list means the save raised no
        ' warning.
        Assert.Empty(Messages)
        ' Reply is the answer given to the next questions; the delete test shows 1 declining and 2
        ' confirming, so New goes ahead here.
        Reply = 2
        ClickItem(f.btnNew)
        Assert.Equal("", f.txtName.Text)
        Assert.Null(f.picPhoto1.Image)

        ' Reopening goes through the tree, so the values must come from the stored record, not
        ' from the cleared controls.
        DoubleClickFirstNode()
        For Each fld In Fields().Skip(1)
            Assert.Equal(fld.v, fld.c.Text)
        Next
        ' The colours text is built from the palette's two colours as code-name pairs, each ending
        ' in ";".
        Assert.Equal({"Blue_Denim", "Fabric_Shop", "C0-Navy;C1-SkyBlue;"}, {f.txtName.Text, f.cboVendors.Text, f.txtColors.Text})
        Assert.False(f.chkMaterialActive.Checked)
        Assert.Equal(New Date(2024, 5, 17), CDate(f.dtPicker1.EditValue))
        Assert.Equal("Blues", udtFabric.ColorName)
        ' The palette has two colours, so the third swatch stays White.
        Assert.Equal({Color.Navy.ToArgb, Color.SkyBlue.ToArgb, Color.White.ToArgb}, {f.picColor0.BackColor.ToArgb, f.picColor1.BackColor.ToArgb, f.picColor2.BackColor.ToArgb})
        Assert.True(f.picPhoto1.Image IsNot Nothing AndAlso f.picPhoto2.Image IsNot Nothing AndAlso f.btnPicZoom1.Enabled AndAlso f.btnPicZoom2.Enabled)
    End Sub

    ''' <summary>
    ''' Unlike the save test, this opens the record with a single click followed by Open.
    ''' </summary>
    <Fact>
    Public Sub SaveChanges_OfARecordOpenedWithOpen_UpdatesIt()
        AddFabric("Denim", True, "Woven", "Blue")
        OpenFabrics()
        ClickFirstNode()
        ClickItem(f.btnOpen)
        Assert.Equal("45", f.txtWidth.Text)

        f.txtWidth.Text = "58"
        f.chkMaterialActive.Checked = False
        ClickItem(f.btnSave)

        ' One row after saving means the opened record was updated in place, not inserted again.
        Assert.Equal(1, GetFabricRecordCount())
        ' Blanking the in-memory Width first makes the next check prove the value was read back
        ' from the database.
        udtFabric.Width = ""
        LoadFabricRecord()
        Assert.Equal("58", udtFabric.Width)
        Assert.False(udtFabric.Active)
        ' ColorFamily was never touched on screen, so this shows that unedited columns survive the
        ' update.
        Assert.Equal("Blue", udtFabric.ColorFamily)
    End Sub

    ''' <summary>
    ''' Two fabrics so the tree still has a node after the delete; the first node is Denim, as the
    ''' confirmation text shows.
    ''' </summary>
    <Fact>
    Public Sub Delete_Confirmed_RemovesRowPhotosAndReportFiles()
        AddFabric("Denim", True, "Woven", "Blue")
        AddFabric("Linen", True, "Woven", "White")
        ' The image names are written into the row so the delete can find the photo files; the
        ' html and pdf report files sit beside them under Fabrics.
        ExecuteSQL("UPDATE Fabrics SET Image1 = 'Denim_1.png', Image2 = 'Denim_2.png' WHERE Name = 'Denim'")
        Dim sFiles As String() = {"\Fabrics\Images\Denim_1.png", "\Fabrics\Images\Denim_2.png", "\Fabrics\Denim.html", "\Fabrics\Denim.pdf"}
        For Each sFile In sFiles
            File.WriteAllText(gsSystemPath & sFile, "x")
        Next
        OpenFabrics()
        ClickFirstNode()

        ' Answer 1 declines the confirmation, so both rows remain.
        Reply = 1
        ClickItem(f.btnDelete)
        Assert.Equal(2, GetFabricRecordCount())

        ' Answer 2 confirms: the row, both photos and both report files go, and the tree is
        ' rebuilt without Denim.
        Reply = 2
        ClickItem(f.btnDelete)
        Assert.Equal("This command CANNOT be undone.  Delete fabric record Denim?", Messages.Last)
        Assert.False(CheckForRecord("Fabrics", "Denim"))
        For Each sFile In sFiles
            Assert.False(File.Exists(gsSystemPath & sFile), sFile)
        Next
        Assert.Equal({"Linen"}, f.tvMaterials.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub ConstructionTypeAndColorFamily_AddAndDelete()
        OpenFabrics()
        ' Reply is set to 2 before the adds so any question they raise is confirmed, and the later
        ' deletes are confirmed too.
        Reply = 2
        f.cboConstruction.Text = "Knit jersey"
        f.btnAddType.PerformClick()
        f.cboColorFamily.Text = "Teal"
        f.btnAddColorFamily.PerformClick()
        ' The typed "Knit jersey" is stored and shown as "Knit_jersey"; the same add fills the
        ' filter combo and the lookup table.
        Assert.Equal("Knit_jersey", f.cboConstruction.Text)
        Assert.Contains("Knit_jersey", f.cboShowConstruction.Properties.Items.Cast(Of String))
        Assert.Contains("Teal", f.cboShowColorFamily.Properties.Items.Cast(Of String))
        Assert.True(CheckForRecord("ConstructionTypes", "Knit_jersey"))

        ' No selection is made for the type delete because cboConstruction still shows Knit_jersey
        ' from the add, whereas the colour family is picked by index.
        f.btnDeleteType.PerformClick()
        f.cboColorFamily.SelectedIndex = f.cboColorFamily.Properties.Items.IndexOf("Teal")
        f.btnDeleteColorFamily.PerformClick()
        ' Messages.Last is the colour-family question, the later of the two deletes.
        Assert.Equal("This command CANNOT be undone.  Delete color family Teal?", Messages.Last)
        Assert.False(CheckForRecord("ConstructionTypes", "Knit_jersey"))
        Assert.False(CheckForRecord("ColorFamilies", "Teal"))
        Assert.DoesNotContain("Knit_jersey", f.cboConstruction.Properties.Items.Cast(Of String))
        Assert.DoesNotContain("Teal", f.cboShowColorFamily.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Sources_AddedInTheDialog_FillTheVendorCombo_AndTheSummaryStaysWithFabrics()
        ' A source typed with a space in the Sources dialog appears in the vendor combo with an
        ' underscore.
        OpenFabrics()
        InModal(Of frmVendors)(Sub() f.btnVendors.PerformClick(),
            Sub(v)
                v.txtVendorName.Text = "Fabric Shop"
                ClickItem(v.btnSave)
                ClickItem(v.btnDone)
            End Sub)
        Assert.Equal({"Fabric_Shop"}, f.cboVendors.Properties.Items.Cast(Of String))

        f.txtName.Text = "Denim"
        f.cboConstruction.Text = "Woven"
        f.txtWidth.Text = "60"
        ClickItem(f.btnSave)
        ' After the Sources dialog the summary page is written under Fabrics, and none is written
        ' under Sources for the vendor.
        Assert.Contains("Fabric Record: Denim", File.ReadAllText(gsSystemPath & "\Fabrics\Denim.html"))
        Assert.False(File.Exists(gsSystemPath & "\Sources\Fabric_Shop.html"))
    End Sub

    <Fact>
    Public Sub ClearColors_Confirmed_EmptiesTheSwatchesAndText()
        ' The swatch and text are set by hand, so the clear is tested on its own, without a
        ' palette pick.
        OpenFabrics()
        f.txtColors.Text = "NV-Navy;"
        f.picColor0.BackColor = Color.Navy
        Reply = 2
        f.btnClearColors.PerformClick()
        Assert.Equal("", f.txtColors.Text)
        Assert.Equal(Color.White, f.picColor0.BackColor)
        Assert.Equal(0, udtColor.NumColors)
    End Sub

    <Fact>
    Public Sub Photo_OpenZoomAndClear()
        OpenFabrics()
        ' The name is set first because the photo is stored as the fabric's name plus "_1" under
        ' Fabrics\Images, and udtFabric.Image1 holds that file name without its folder.
        f.txtName.Text = "Denim"
        PickPhoto(f.btnPicOpen1, MakePhoto("front.png"))
        Dim sFile As String = gsSystemPath & "\Fabrics\Images\Denim_1.png"
        Assert.True(File.Exists(sFile))
        Assert.Equal("Denim_1.png", udtFabric.Image1)

        Dim sShown As String = Nothing
        ' The full-size window is titled with the file name; closing it inside the body ends the
        ' modal loop.
        InModal(Of frmFullSize)(Sub() f.btnPicZoom1.PerformClick(),
            Sub(z)
                sShown = z.Text
                Assert.NotNull(z.picFullSize.Image)
                z.Close()
            End Sub)
        Assert.Equal("Denim_1.png", sShown)

        ' Clear removes the picture, deletes the stored file, empties Image1 and turns Zoom off.
        f.btnPicClear1.PerformClick()
        Assert.Null(f.picPhoto1.Image)
        Assert.False(File.Exists(sFile))
        Assert.Equal("", udtFabric.Image1)
        Assert.False(f.btnPicZoom1.Enabled)

        ' A file that is no picture is refused, and Zoom stays off.
        Dim sNotes As String = Path.Combine(gsSystemPath, "notes.txt")
        File.WriteAllText(sNotes, "notes")
        PickPhoto(f.btnPicOpen1, sNotes)
        Assert.False(f.btnPicZoom1.Enabled)
    End Sub

    <Fact>
    Public Sub SummaryTab_HelpAndDone()
        ' Opens a record, checks its summary page, opens and closes Help, then leaves with Done
        ' and reads what Done stored.
        AddFabric("Denim", True, "Woven", "Blue")
        OpenFabrics()
        DoubleClickFirstNode()
        f.tabMain.SelectedTabPage = f.tabSummary
        Assert.Contains("Denim", File.ReadAllText(gsSystemPath & "\Fabrics\Denim.html"))

        ClickItem(f.btnHelp)
        Assert.True(MyProject.Forms.frmHelp.Visible)
        ' Closed here so the help window does not stay open into the later checks.
        MyProject.Forms.frmHelp.Close()

        ' Index 1 is "Show Active Only" in the list checked by the first test.
        f.cboShowView.SelectedIndex = 1
        f.chkExpand.Checked = True
        ClickItem(f.btnDone)
        Assert.True(f.IsDisposed)
        Assert.True(MyProject.Forms.frmWelcome.Visible)
        MyProject.Forms.frmWelcome.Dispose()
        ' Settings row 0 holds the view as "Show All" even though Active Only was chosen, while
        ' TreeExpand keeps the checked state.
        Dim dr As DataRow = GetDataTable("SELECT ShowView, TreeExpand FROM Settings WHERE ID = 0").Rows(0)
        Assert.Equal("Show All", dr("ShowView"))
        Assert.True(CBool(dr("TreeExpand")))
    End Sub

    ' ---------------------------------------------------------------- rules

    <Fact>
    Public Sub Save_RequiresNameConstructionAndWidth()
        ' Each save fills one more required field, so the three messages arrive in the order name,
        ' construction, width, and no row is written.
        OpenFabrics()
        ClickItem(f.btnSave)
        f.txtName.Text = "Denim"
        ClickItem(f.btnSave)
        f.cboConstruction.Text = "Woven"
        ClickItem(f.btnSave)
        Assert.Equal({"Please enter fabric name.", "Please enter construction type.", "Please enter fabric width."}, Messages)
        Assert.Equal(0, GetFabricRecordCount())
    End Sub

    <Fact>
    Public Sub Evaluation_RefusesAFourthRecord()
        ' Two rows are seeded and C is saved through the screen as the third; D is then tried by
        ' changing only the name.
        AddFabric("A", True, "Woven", "Blue")
        AddFabric("B", True, "Woven", "Blue")
        OpenFabrics()
        f.txtName.Text = "C"
        f.cboConstruction.Text = "Woven"
        f.txtWidth.Text = "60"
        ClickItem(f.btnSave)
        f.txtName.Text = "D"
        ClickItem(f.btnSave)
        ' C's save raised no message, so the refusal of D is the only one.
        Assert.Equal({"This program is running in evaluation mode.  You may not save more than three fabric records."}, Messages)
        Assert.Equal(3, GetFabricRecordCount())
        Assert.False(CheckForRecord("Fabrics", "D"))
    End Sub

    <Fact>
    Public Sub TreeFilters_ActiveOnly_Construction_ColorFamily_All()
        AddFabric("Denim", True, "Woven", "Blue")
        AddFabric("Jersey", True, "Knit", "Red")
        AddFabric("Old_Linen", False, "Woven", "White")
        SaveLookupRecord("ConstructionTypes", "Woven")
        SaveLookupRecord("ConstructionTypes", "Knit")
        OpenFabrics()
        ' The three filters combine, and each change refilters the tree from the text alone.
        ' Active Only drops Old_Linen; adding Woven drops Jersey; Show All with Woven brings back
        ' Old_Linen; White keeps just Old_Linen; All in both restores the three.
        Dim shown = Function() f.tvMaterials.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
        Assert.Equal({"Denim", "Jersey", "Old_Linen"}, shown())

        f.cboShowView.Text = "Show Active Only"
        Assert.Equal({"Denim", "Jersey"}, shown())
        f.cboShowConstruction.Text = "Woven"
        Assert.Equal({"Denim"}, shown())
        f.cboShowView.Text = "Show All"
        Assert.Equal({"Denim", "Old_Linen"}, shown())
        f.cboShowColorFamily.Text = "White"
        Assert.Equal({"Old_Linen"}, shown())
        f.cboShowConstruction.Text = "All"
        f.cboShowColorFamily.Text = "All"
        Assert.Equal({"Denim", "Jersey", "Old_Linen"}, shown())
    End Sub

    ' ---------------------------------------------------------------- helpers

    Private Sub ClickFirstNode()
        ' TreeView offers no public way to click a node, so its protected OnNodeMouseClick is
        ' raised through Raise with a left single click at 0,0 on the first node.
        Raise(f.tvMaterials, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(f.tvMaterials.Nodes(0), MouseButtons.Left, 1, 0, 0))
    End Sub

    Private Sub DoubleClickFirstNode()
        ' Same path with a click count of 2, for the double-click handler.
        Raise(f.tvMaterials, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(f.tvMaterials.Nodes(0), MouseButtons.Left, 2, 0, 0))
    End Sub

    Private Shared Function MakePhoto(ByVal sName As String) As String
        ' Writes a 40 by 30 PNG into gsSystemPath and returns its full path for the file dialog.
        Dim sFile As String = Path.Combine(gsSystemPath, sName)
        Using bmp As New Bitmap(40, 30)
            bmp.Save(sFile, Imaging.ImageFormat.Png)
        End Using
        Return sFile
    End Function

    ''' <summary>Clicks a photo's open button and picks sFile in the file dialog.</summary>
    Private Sub PickPhoto(ByVal btn As Control, ByVal sFile As String)
        ' The file dialog runs as a form of its own here (Mono), and its private form, name box
        ' and Open button are reached by reflection on FileDialog. The isIt test matches only the
        ' dialog's own form, so other open forms are passed over.
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        InModal(Of Form)(Sub() CType(btn, Button).PerformClick(),
            Sub(frm)
                CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(f.CD1), ComboBox).Text = sFile
                CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(f.CD1), Button).PerformClick()
            End Sub, Function(frm) frm Is GetType(FileDialog).GetField("form", flags).GetValue(f.CD1))
    End Sub

    ''' <summary>
    ''' Runs open (which shows a modal window of type T) and, once that window is up, body on it;
    ''' a failure in body closes the window and is thrown here.
    ''' </summary>
    Friend Shared Sub InModal(Of T As Form)(ByVal open As Action, ByVal body As Action(Of T), Optional ByVal isIt As Func(Of T, Boolean) = Nothing)
        ' err starts as a "not shown" error and is cleared only when the window is found, so a
        ' window that never appears ends in an exception once open returns.
        Dim err As Exception = New Exception(GetType(T).Name & " was not shown")
        ' Declared before assignment so the lambda can remove itself from Application.Idle.
        Dim h As EventHandler = Nothing
        ' Idle fires while the modal window's message loop waits, which is where the body gets to
        ' run.
        h = Sub(s, e)
                ' A copy of OpenForms is walked because the body can close forms during the loop.
                For Each frm As Form In Application.OpenForms.Cast(Of Form).ToArray
                    Dim w As T = TryCast(frm, T)
                    If w Is Nothing OrElse Not w.Visible OrElse (isIt IsNot Nothing AndAlso Not isIt(w)) Then Continue For
                    ' Unhooked before body so the body runs once, even if more idle events fire
                    ' while it works.
                    RemoveHandler Application.Idle, h
                    err = Nothing
                    Try
                        body(w)
                    Catch ex As Exception
                        err = ex
                        ' Closing the window on failure ends the modal loop so open can return and
                        ' the error can be thrown here.
                        If Not w.IsDisposed Then w.Close()
                    End Try
                    Exit Sub
                Next
            End Sub
        AddHandler Application.Idle, h
        Try
            open()
        Finally
            ' Also unhooked here in case open throws or the window never showed.
            RemoveHandler Application.Idle, h
        End Try
        If err IsNot Nothing Then Throw New Exception("In the modal window", err)
    End Sub

    Friend Shared Sub Raise(ByVal target As Object, ByVal sOnEvent As String, Optional ByVal e As EventArgs = Nothing)
        ' Looks up the protected On method on the target's runtime type and invokes it, passing
        ' EventArgs.Empty when no e is given.
        target.GetType().GetMethod(sOnEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {If(e, EventArgs.Empty)})
    End Sub

End Class
