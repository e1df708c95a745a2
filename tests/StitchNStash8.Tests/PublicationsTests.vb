Imports System.Drawing
Imports DevExpress.XtraEditors

''' <summary>
''' The Publications screen (books), opened as the hub opens it, through its own handlers; and the
''' rules its jobs rest on: required fields, the evaluation limit and the tree filters.
''' </summary>
Public Class PublicationsTests
    Implements IDisposable

    ''' <summary>A fresh program folder, the SQL lines run on it, then the screen as the hub opens it.</summary>
    Private Shared Function OpenScreen(ByVal ParamArray sSeed() As String) As frmPublications
        ' Each screen opens on a newly made program folder, so the seed rows and the asserts never
        ' see data from another test. The seed SQL runs before the form is created, so the screen
        ' already reads those rows when it opens.
        NewProgramFolder()
        For Each sSQL As String In sSeed
            ExecuteSQL(sSQL)
        Next
        ' The flag is set before Show, as the hub sets it before opening a screen
        ' (HubOpensAScreenWithItsFlag sees 7 for Sources). The main window is shown first so the
        ' screen has an MDI parent to join.
        giWelcomeFlag = 3
        MyProject.Forms.frmMain.Show()
        Dim frm As frmPublications = MyProject.Forms.frmPublications
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' xUnit calls this after each test. Every MDI child left open is disposed, so the next test's
    ''' MyProject.Forms lookups build fresh forms. Reply goes back to 1 for the next test's message
    ''' boxes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In MyProject.Forms.frmMain.MdiChildren
            frm.Dispose()
        Next
        Reply = 1
    End Sub

    ''' <summary>
    ''' bActive goes into the SQL as a number, so tests pass 1 or 0. Authors, Publisher, Subject and
    ''' Format are fixed, so seeded books differ only in name, state and category.
    ''' </summary>
    Private Shared Function Book(ByVal sName As String, ByVal bActive As Integer, ByVal sCategory As String) As String
        Return "INSERT INTO Books (Name, Active, Category, Authors, Publisher, Subject, Format) VALUES ('" &
            sName & "', " & bActive & ", '" & sCategory & "', 'Jo', 'Pub', 'Piecing', 'Paperback')"
    End Function

    ''' <summary>
    ''' Sets the six fields Save checks, in the order
    ''' SaveAsksForEachRequiredFieldInTurnAndWritesNothing meets their messages: title, category,
    ''' publisher, author, subject, format.
    ''' </summary>
    Private Shared Sub FillRequired(ByVal frm As frmPublications, ByVal sTitle As String)
        frm.txtTitle1.Text = sTitle
        frm.cboCategory.Text = "Quilting"
        frm.cboPublisher.Text = "Pub"
        frm.cboAuthor.Text = "Jo Smith"
        frm.cboSubject.Text = "Piecing"
        frm.cboFormat.Text = "Paperback"
    End Sub

    ''' <summary>
    ''' Item texts in list order, so asserts on it check both the entries and their sorting.
    ''' </summary>
    Private Shared Function Names(ByVal cbo As ComboBoxEdit) As String()
        Return cbo.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    Private Shared Function BookFile(ByVal ParamArray sParts() As String) As String
        ' Builds paths under the program's Publications folder: BookFile("Images", "Quilt
        ' Basics_1.png") gives gsSystemPath\Publications\Images\Quilt Basics_1.png.
        Return Path.Combine({gsSystemPath, "Publications"}.Concat(sParts).ToArray())
    End Function

    ''' <summary>Runs act inside the modal loop, once dlg is on screen.</summary>
    Private Shared Sub WhenShown(ByVal dlg As Form, ByVal act As Action)
        ' The timer ticks on the UI thread's message loop, so it still fires while a modal
        ' dialog's own loop runs. Ticks that come before the dialog is visible do nothing.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               If Not dlg.Visible Then Return
                               ' Stopped before act runs, so a later tick cannot start act a
                               ' second time while act pumps messages or closes the dialog.
                               t.Stop()
                               act()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Opens a new picture in slot i (its tab, then its Open button), the file dialog answered with it.</summary>
    Private Shared Sub OpenPhoto(ByVal frm As frmPublications, ByVal i As Integer)
        Dim sFile As String = Path.Combine(gsSystemPath, "in.png")
        ' A blank 400 by 300 PNG is written on each call, so every slot gets a real image file to
        ' take in.
        Using bmp As New Bitmap(400, 300)
            bmp.Save(sFile, Imaging.ImageFormat.Png)
        End Using
        Dim fl = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' The dialog's form and file list are reached through FileDialog's non-public fields.
        ' WhenShown is armed before the click, so once the modal dialog shows, the file is put in
        ' and the form closes with OK as if picked.
        Dim dlgForm As Form = CType(GetType(FileDialog).GetField("form", fl).GetValue(frm.CD1), Form)
        WhenShown(dlgForm, Sub()
                               GetType(FileDialog).GetField("fileNames", fl).SetValue(frm.CD1, {sFile})
                               GetType(FileDialog).GetField("disable_form_closed_event", fl).SetValue(frm.CD1, True)
                               dlgForm.DialogResult = DialogResult.OK
                           End Sub)
        ' The slot's tab is selected first, then its Open button is found by name anywhere on the
        ' form. Slot 3, for example, uses tab page index 2 and btnPicOpen3.
        frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(i - 1)
        CType(frm.Controls.Find("btnPicOpen" & i, True)(0), SimpleButton).PerformClick()
    End Sub

    '**************************************************************** Jobs **************************************************************************

    <Fact>
    Public Sub OpeningFillsTheTreeTheFiltersAndTheLists()
        ' Categories go in as Quilting then Knitting, and one source is inactive. This lets the
        ' list asserts check both sorting and the active filter.
        Dim frm = OpenScreen(Book("Alpha", 1, "Quilting"), "INSERT INTO BookCategories VALUES ('Quilting')",
            "INSERT INTO BookCategories VALUES ('Knitting')", "INSERT INTO BookFormats VALUES ('Paperback')",
            "INSERT INTO Sources (Name, Active) VALUES ('Shop', 1)", "INSERT INTO Sources (Name, Active) VALUES ('Closed', 0)")
        Assert.Empty(Messages)
        Assert.Equal({"Show All", "Show Active Only"}, Names(frm.cboShowView))
        Assert.Equal("Show All", frm.cboShowView.Text)
        Assert.Equal({"All", "All", "All", "All", "All"}, {frm.cboShowCategory.Text, frm.cboShowAuthors.Text,
            frm.cboShowPublisher.Text, frm.cboShowSubject.Text, frm.cboShowFormat.Text})
        ' The filter combos list "All" ahead of the entries, while the edit combos hold only the
        ' entries. Both are sorted, so Knitting comes before Quilting.
        Assert.Equal({"All", "Knitting", "Quilting"}, Names(frm.cboShowCategory))
        Assert.Equal({"Knitting", "Quilting"}, Names(frm.cboCategory))
        Assert.Equal({"Paperback"}, Names(frm.cboFormat))
        Assert.Equal({"All", "Paperback"}, Names(frm.cboShowFormat))
        ' Closed has Active 0, so it is left out of the source list.
        Assert.Equal({"Shop"}, Names(frm.cboVendors))

        ' The tree has one node per book, tagged with the stored name. One of the book's child
        ' nodes shows its category.
        Dim node As TreeNode = frm.tvPublications.Nodes.Cast(Of TreeNode).Single()
        Assert.Equal("Alpha", node.Tag)
        Assert.Contains("Quilting", node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        frm.chkExpand.Checked = True
        Assert.True(node.IsExpanded)
        frm.chkExpand.Checked = False
        Assert.False(node.IsExpanded)
    End Sub

    <Fact>
    Public Sub ANewBookIsSavedWithEveryFieldItsSourceAndFourPhotosAndOpensAgain()
        ' Only an active source is seeded, so the vendor combo can offer and select Shop.
        Dim frm = OpenScreen("INSERT INTO Sources (Name, Active) VALUES ('Shop', 1)")
        FillRequired(frm, "Quilt Basics")
        frm.chkPublicationActive.Checked = False
        frm.txtTitle2.Text = "Volume 1"
        frm.txtDate.Text = "2020"
        frm.txtCost.Text = "12.50"
        frm.txtISBN.Text = "978-1"
        frm.txtLoaned.Text = "Ann"
        frm.txtStorage.Text = "Shelf 2"
        frm.cboVendors.SelectedItem = "Shop"
        frm.txtDescription.Text = "Blue cover"
        frm.rtfNotes.Text = "Hand piecing"
        ' One picture per slot, so the record gets all four image names.
        For i As Integer = 1 To 4
            OpenPhoto(frm, i)
        Next
        ClickItem(frm.btnSave)
        Assert.Empty(Messages)
        ' The typed title "Quilt Basics" is saved as Quilt_Basics, with spaces turned into
        ' underscores. Jo Smith likewise reads back as Jo_Smith.
        Assert.Equal("Quilt_Basics", frm.tvPublications.Nodes(0).Tag)

        ' Reply 2 answers New's box. The fields clear, but the tree still holds Quilt_Basics, so
        ' Open reloads it and every field is compared with what was typed.
        Reply = 2
        ClickItem(frm.btnNew)
        Assert.Equal("", frm.txtTitle1.Text & frm.cboCategory.Text & frm.rtfNotes.Text)
        Assert.Null(frm.picPhoto1.Image)
        ClickItem(frm.btnOpen)
        ' After the save left the list empty, exactly one message is recorded across New and Open.
        Assert.Single(Messages)
        Assert.False(frm.chkPublicationActive.Checked)
        Assert.Equal({"Quilt_Basics", "Volume 1", "Quilting", "Jo_Smith", "Pub", "Piecing", "Paperback", "2020", "12.50", "978-1",
            "Ann", "Shelf 2", "Shop", "Blue cover", "Hand piecing"},
            {frm.txtTitle1.Text, frm.txtTitle2.Text, frm.cboCategory.Text, frm.cboAuthor.Text, frm.cboPublisher.Text,
            frm.cboSubject.Text, frm.cboFormat.Text, frm.txtDate.Text, frm.txtCost.Text, frm.txtISBN.Text, frm.txtLoaned.Text,
            frm.txtStorage.Text, frm.cboVendors.Text, frm.txtDescription.Text, frm.rtfNotes.Text})
        ' Image names keep the title's space, unlike the record name: the title, "_", the slot
        ' number, then ".png".
        Assert.Equal({"Quilt Basics_1.png", "Quilt Basics_2.png", "Quilt Basics_3.png", "Quilt Basics_4.png"},
            {udtBook.Image1, udtBook.Image2, udtBook.Image3, udtBook.Image4})
        For Each pic As PictureBox In {frm.picPhoto1, frm.picPhoto2, frm.picPhoto3, frm.picPhoto4}
            Assert.NotNull(pic.Image)
        Next
        Assert.True(frm.btnPicZoom4.Enabled)
    End Sub

    <Fact>
    Public Sub SavingChangesUpdatesAndAConfirmedDeleteRemovesTheRowPhotosAndReports()
        Dim frm = OpenScreen()
        FillRequired(frm, "Quilt Basics")
        OpenPhoto(frm, 1)
        ' A second save of the same title changes the existing row rather than adding one. The
        ' count stays 1 and Storage holds the new value.
        ClickItem(frm.btnSave)
        frm.txtStorage.Text = "Box 3"
        ClickItem(frm.btnSave)
        Assert.Equal(1, GetBookRecordCount())
        Assert.Equal("Box 3", GetRecordRow("Books", "Quilt_Basics")("Storage"))

        ' Empty .pdf and .docx files named after the record are made so the delete can be seen
        ' removing them too.
        File.WriteAllText(BookFile("Quilt_Basics.pdf"), "")
        File.WriteAllText(BookFile("Quilt_Basics.docx"), "")
        ' New keeps the selected name, as a click in the tree sets it without opening the record.
        Reply = 2
        ClickItem(frm.btnNew)
        ' Reply 1 declines the confirmation and the row stays. Reply 2 then confirms it, and the
        ' box's text names the record.
        Reply = 1
        ClickItem(frm.btnDelete)
        Assert.Equal(1, GetBookRecordCount())
        Reply = 2
        ClickItem(frm.btnDelete)
        Assert.Equal("This command CANNOT be undone.  Delete publication record Quilt_Basics?", Messages.Last())
        Assert.Equal(0, GetBookRecordCount())
        ' The tree empties, and the slot 1 photo leaves Images along with both documents.
        Assert.Empty(frm.tvPublications.Nodes)
        Assert.False(File.Exists(BookFile("Images", "Quilt Basics_1.png")))
        Assert.False(File.Exists(BookFile("Quilt_Basics.pdf")))
        Assert.False(File.Exists(BookFile("Quilt_Basics.docx")))
    End Sub

    <Fact>
    Public Sub EachListAddsAnEntryOnceAndDeletesIt()
        Dim frm = OpenScreen()
        ' Reply 2 is set once and confirms every Delete in the loop.
        Reply = 2
        ' Each tuple is the edit and filter combos, the Add button, the Delete button, and the
        ' table. One loop checks all five lists alike.
        For Each k In {({frm.cboCategory, frm.cboShowCategory}, frm.btnAddCategory, frm.btnDeleteCategory, "BookCategories"),
                ({frm.cboAuthor, frm.cboShowAuthors}, frm.btnAddAuthor, frm.btnDeleteAuthor, "BookAuthors"),
                ({frm.cboPublisher, frm.cboShowPublisher}, frm.btnAddPublisher, frm.btnDeletePublisher, "BookPublishers"),
                ({frm.cboSubject, frm.cboShowSubject}, frm.btnAddSubject, frm.btnDeleteSubject, "BookSubjects"),
                ({frm.cboFormat, frm.cboShowFormat}, frm.btnAddFormat, frm.btnDeleteFormat, "BookFormats")}
            ' Cleared on each pass, so Single sees only that list's delete prompt.
            Messages.Clear()
            k.Item1(0).Text = "New Entry"
            ' Add is clicked twice with the same text. The single row and the empty message list
            ' show the second click adds nothing and warns of nothing.
            k.Item2.PerformClick()
            k.Item2.PerformClick()
            Assert.Empty(Messages)
            Assert.Equal(1, GetRecordCount(k.Item4))
            ' "New Entry" is stored as New_Entry and shows in both combos, the filter one listing
            ' it after "All".
            Assert.Equal({"New_Entry"}, Names(k.Item1(0)))
            Assert.Equal({"All", "New_Entry"}, Names(k.Item1(1)))

            k.Item3.PerformClick()
            Assert.EndsWith(" New_Entry?", Messages.Single())
            Assert.Equal(0, GetRecordCount(k.Item4))
            ' After Delete the edit combo is empty, and the filter combo keeps only "All".
            Assert.Empty(Names(k.Item1(0)))
            Assert.Equal({"All"}, Names(k.Item1(1)))
        Next
    End Sub

    <Fact>
    Public Sub SourcesButtonFillsTheVendorComboAndTheNotesPasteClearAndCopy()
        Dim frm = OpenScreen()
        ' Sources opens modally, so its steps are queued with WhenShown before the click that
        ' opens it. A source is saved, then Done closes the dialog and the click returns.
        WhenShown(MyProject.Forms.frmVendors, Sub()
                                                  MyProject.Forms.frmVendors.txtVendorName.Text = "Shop"
                                                  ClickItem(MyProject.Forms.frmVendors.btnSave)
                                                  ClickItem(MyProject.Forms.frmVendors.btnDone)
                                              End Sub)
        frm.btnVendors.PerformClick()
        ' The screen is usable again once Sources is done.
        Assert.True(frm.Enabled)
        ' The vendor combo is refilled after Sources closes and now holds the new source.
        Assert.Equal({"Shop"}, Names(frm.cboVendors))
        ' Sources leaves the stash type and summary browser its own; Publications takes them back.
        Assert.Equal("Publications", gsStashType)
        Assert.Same(frm.webPrint, webPrint)

        frm.XtraTabControl1.SelectedTabPage = frm.tabNotes
        frm.btnCopyNotes.PerformClick()     ' empty notes: nothing to copy, no error
        ' Paste puts the clipboard text into the notes. Copy then puts the notes back on the
        ' clipboard, and Clear empties them.
        Clipboard.SetText("From the clipboard")
        frm.btnPaste.PerformClick()
        Assert.Equal("From the clipboard", frm.rtfNotes.Text)
        frm.rtfNotes.Text = "Copied"
        frm.btnCopyNotes.PerformClick()
        Assert.Equal("Copied", Clipboard.GetText())
        frm.btnClearNotes.PerformClick()
        Assert.Equal("", frm.rtfNotes.Text)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub APhotoOpensZoomsAndClears()
        Dim frm = OpenScreen()
        ' The title names the image files, so it is set before the photo is opened.
        frm.txtTitle1.Text = "Quilt Basics"
        OpenPhoto(frm, 2)
        Assert.NotNull(frm.picPhoto2.Image)
        ' The picture is stored twice, under Images and under Images\Original, both named as
        ' title_slot.png.
        Assert.True(File.Exists(BookFile("Images", "Quilt Basics_2.png")))
        Assert.True(File.Exists(BookFile("Images", "Original", "Quilt Basics_2.png")))

        Dim bShown As Boolean
        ' The full-size view is modal, so the check and Close run from WhenShown. bShown is read
        ' only after the click returns.
        WhenShown(MyProject.Forms.frmFullSize, Sub()
                                                   bShown = MyProject.Forms.frmFullSize.picFullSize.Image IsNot Nothing
                                                   MyProject.Forms.frmFullSize.Close()
                                               End Sub)
        frm.btnPicZoom2.PerformClick()
        Assert.True(bShown)

        ' Clear removes the picture, the name in udtBook and the working copy under Images, and it
        ' disables Zoom.
        frm.btnPicClear2.PerformClick()
        Assert.Null(frm.picPhoto2.Image)
        Assert.Equal("", udtBook.Image2)
        Assert.False(frm.btnPicZoom2.Enabled)
        Assert.False(File.Exists(BookFile("Images", "Quilt Basics_2.png")))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SummaryTabWritesThePageThenHelpAndDone()
        Dim frm = OpenScreen()
        FillRequired(frm, "Quilt Basics")
        ClickItem(frm.btnSave)
        ' The page is deleted after the save, so the tab change alone has to write it again.
        File.Delete(BookFile("Quilt_Basics.html"))
        frm.tabMain.SelectedTabPage = frm.tabSummary
        Assert.Contains("Quilt_Basics", File.ReadAllText(BookFile("Quilt_Basics.html")))

        ClickItem(frm.btnHelp)
        Assert.True(MyProject.Forms.frmHelp.Visible)
        MyProject.Forms.frmHelp.Close()

        ' Done after choosing Show Active Only still leaves udtShow.ShowView at "Show All". It
        ' disposes the screen and shows the hub.
        frm.cboShowView.SelectedItem = "Show Active Only"
        ClickItem(frm.btnDone)
        Assert.True(frm.IsDisposed)
        Assert.Equal("Show All", udtShow.ShowView)
        Assert.True(MyProject.Forms.frmWelcome.Visible)
        Assert.Empty(Messages)
    End Sub

    '**************************************************************** Rules **************************************************************************

    <Fact>
    Public Sub SaveAsksForEachRequiredFieldInTurnAndWritesNothing()
        Dim frm = OpenScreen()
        ' There are five fills for six messages. After each message is checked, the fill for that
        ' same field runs and is dropped, so the next Save stops at the following field. Format is
        ' never filled, so the last Save stops there.
        Dim fill As Action() = {Sub() frm.txtTitle1.Text = "Quilt Basics", Sub() frm.cboCategory.Text = "Quilting",
            Sub() frm.cboPublisher.Text = "Pub", Sub() frm.cboAuthor.Text = "Jo", Sub() frm.cboSubject.Text = "Piecing"}
        For Each sMessage As String In {"Please enter a publication title.", "Please enter a category.", "Please enter a publisher.",
                "Please enter an author.", "Please enter a subject.", "Please enter a format."}
            ClickItem(frm.btnSave)
            Assert.Equal(sMessage, Messages.Last())
            ' The count stays 0 after each refused Save.
            Assert.Equal(0, GetBookRecordCount())
            If fill.Length > 0 Then
                fill(0)()
                fill = fill.Skip(1).ToArray()
            End If
        Next
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthBook()
        ' Three books are seeded, so saving a fourth meets the evaluation limit. A new program
        ' folder starts in evaluation, as StartsInEvaluationAndEvaluateOpensTheHub shows.
        Dim frm = OpenScreen(Book("A", 1, "Quilting"), Book("B", 1, "Quilting"), Book("C", 1, "Quilting"))
        FillRequired(frm, "Fourth")
        ClickItem(frm.btnSave)
        Assert.Equal("This program is running in evaluation mode.  You may not save more than three publication records.", Messages.Single())
        Assert.Equal(3, GetBookRecordCount())
    End Sub

    <Fact>
    Public Sub TreeShowsActiveOnlyOneCategoryOrAll()
        ' Alpha is active in Quilting and Beta inactive in Knitting, so each filter keeps a
        ' different book.
        Dim frm = OpenScreen(Book("Alpha", 1, "Quilting"), Book("Beta", 0, "Knitting"),
            "INSERT INTO BookCategories VALUES ('Quilting')", "INSERT INTO BookCategories VALUES ('Knitting')")
        Dim shown As Func(Of String()) = Function() frm.tvPublications.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
        Assert.Equal({"Alpha", "Beta"}, shown())
        frm.cboShowView.SelectedItem = "Show Active Only"
        Assert.Equal({"Alpha"}, shown())
        ' The view goes back to Show All before Knitting is chosen, because the filters combine
        ' and Beta is inactive. With Active Only still set, the tree would be empty.
        frm.cboShowView.SelectedItem = "Show All"
        frm.cboShowCategory.SelectedItem = "Knitting"
        Assert.Equal({"Beta"}, shown())
        ' "All" for both filters brings both books back.
        frm.cboShowCategory.SelectedItem = "All"
        Assert.Equal({"Alpha", "Beta"}, shown())
    End Sub

End Class
