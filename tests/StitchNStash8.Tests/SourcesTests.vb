Imports System.Reflection

''' <summary>
''' The Sources screen (frmVendors) and its data layer (modVendorsData), opened as the hub opens it
''' and driven through its own handlers. Opening it over a stash screen with that screen's Sources
''' button is in NotionsTests.
''' </summary>
Public Class SourcesTests
    Implements IDisposable

    ''' <summary>
    ''' The screen under test, kept so Dispose can close it; it stays Nothing in any test that never
    ''' calls OpenScreen, which is why Dispose checks for Nothing.
    ''' </summary>
    Private frm As frmVendors

    ''' <summary>
    ''' Each test gets its own program folder and databases. udtVendor is a shared global, so it is
    ''' cleared to stop a record loaded by an earlier test leaking into this one. frmMain is shown
    ''' first so screens can open as its MDI children.
    ''' </summary>
    Public Sub New()
        NewProgramFolder()
        udtVendor = Nothing
        MyProject.Forms.frmMain.Show()
    End Sub

    ''' <summary>
    ''' Closes whichever of these forms a test opened. gbRetailMode is shared state and is set back
    ''' to False so a value left by one test does not carry into the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In {frm, MyProject.Forms.frmWelcome, MyProject.Forms.frmHelp}
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Dispose()
        Next
        gbRetailMode = False
    End Sub

    ''' <summary>The Sources screen opened as the hub does (giWelcomeFlag 7).</summary>
    Private Sub OpenScreen()
        ' Set before Show, as the hub does. The first test confirms the result: gsStashType reads
        ' "Sources" once the screen is open.
        giWelcomeFlag = 7
        frm = MyProject.Forms.frmVendors
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' The list items as display text, in list order, so assertions check the order too (for
    ''' example "Closed Shop" comes before "Fabric Barn").
    ''' </summary>
    Private Function ListNames() As String()
        Return frm.lstVendors.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray
    End Function

    Private Sub SelectSource(ByVal sName As String)
        ' IndexOf returns -1 for a name not in the list, and setting SelectedIndex to -1 clears
        ' the selection rather than throwing.
        frm.lstVendors.SelectedIndex = frm.lstVendors.Items.IndexOf(sName)
    End Sub

    Private Sub SaveSource(ByVal sName As String)
        ' The other boxes keep whatever the test typed; the save goes through the toolbar handler,
        ' as a click would.
        frm.txtVendorName.Text = sName
        ClickItem(frm.btnSave)
    End Sub

    <Fact>
    Public Sub OpensListingAllSourcesOrActiveOnly()
        ' One active source and one inactive source. The list starts with both shown, then
        ' unticking the show-all box drops the inactive one and ticking it again restores it. An
        ' empty Messages list means no dialog appeared.
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Fabric Barn', 1)")
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Closed Shop', 0)")
        OpenScreen()
        Assert.Equal("Sources", gsStashType)
        Assert.True(frm.chkShowAllVendors.Checked)
        Assert.Equal({"Closed Shop", "Fabric Barn"}, ListNames())
        frm.chkShowAllVendors.Checked = False
        Assert.Equal({"Fabric Barn"}, ListNames())
        frm.chkShowAllVendors.Checked = True
        Assert.Equal({"Closed Shop", "Fabric Barn"}, ListNames())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SaveOpenChangeNewAndDeleteASource()
        OpenScreen()
        ' boxes and sValues are parallel arrays: value i goes into box i, and they are compared in
        ' the same order after the record is reopened.
        Dim boxes As TextBox() = {frm.txtContactName, frm.txtAddress1, frm.txtAddress2, frm.txtCity, frm.txtZip, frm.txtState,
            frm.txtCountry, frm.txtTelephone, frm.txtFax, frm.txtEmail, frm.txtURL, frm.txtNotes}
        Dim sValues As String() = {"Ann Lee", "1 Mill Lane", "Unit 2", "Leeds", "LS1", "Yorks", "UK", "0113 555", "0113 556",
            "ann@example.com", "http://example.com", "Wool and buttons"}
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = sValues(i)
        Next
        ' The source is saved inactive so that reopening it proves the Active flag is stored and
        ' reloaded.
        frm.chkVendorActive.Checked = False
        SaveSource("Wool Shop")
        Assert.Empty(Messages)
        ' The name is typed with a space and listed with an underscore. After a new source is
        ' saved, the name box is cleared.
        Assert.Equal({"Wool_Shop"}, ListNames())
        Assert.Equal("", frm.txtVendorName.Text)

        SelectSource("Wool_Shop")
        ' OnDoubleClick is protected, so reflection is used to raise DoubleClick on the list as a
        ' real double-click would, which loads the selected source into the boxes.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.lstVendors, {EventArgs.Empty})
        Assert.Equal("Wool_Shop", frm.txtVendorName.Text)
        Assert.Equal(sValues, boxes.Select(Function(t) t.Text).ToArray)
        Assert.False(frm.chkVendorActive.Checked)
        ' udtVendor holds the record just loaded; its entry date is today's date as short-date
        ' text.
        Assert.Equal(Date.Today.ToShortDateString, udtVendor.DateEntered)

        ' Save changes: the same source, updated, stays on screen; a box emptied is saved empty.
        frm.txtCity.Text = "York"
        ' The emptied Notes box is checked after the record is reopened, to prove the empty value
        ' was saved.
        frm.txtNotes.Text = ""
        frm.chkVendorActive.Checked = True
        ClickItem(frm.btnSave)
        Assert.Equal("York", frm.txtCity.Text)
        ' Still one record: saving a source that is already open updates it rather than adding
        ' another.
        Assert.Equal(1, GetVendorRecordCount())

        ' Reply 2 answers Yes to any confirmation. It stays 2 for the later Delete, whose prompt
        ' must be accepted for the record to go.
        Reply = 2
        ClickItem(frm.btnNew)
        Assert.Equal({"", ""}, {frm.txtVendorName.Text, frm.txtCity.Text})
        SelectSource("Wool_Shop")
        ClickItem(frm.btnOpen)
        Assert.Equal({"Wool_Shop", "York", ""}, {frm.txtVendorName.Text, frm.txtCity.Text, frm.txtNotes.Text})
        Assert.True(frm.chkVendorActive.Checked)

        ' Report files take the source's name in the Sources folder. Saving already wrote the
        ' .html file; the .pdf and .docx files are added here so the test shows that Delete
        ' removes all three.
        Dim sReport As String = gsSystemPath & "\Sources\Wool_Shop"
        File.WriteAllText(sReport & ".pdf", "")
        File.WriteAllText(sReport & ".docx", "")
        Assert.True(File.Exists(sReport & ".html"))
        ClickItem(frm.btnDelete)
        Assert.Contains("Delete vendor record Wool_Shop?", Messages.Last())
        Assert.Equal(0, GetVendorRecordCount())
        Assert.Empty(ListNames())
        For Each sExt As String In {".html", ".pdf", ".docx"}
            Assert.False(File.Exists(sReport & sExt), sExt)
        Next
    End Sub

    <Fact>
    Public Sub NewAfterAnInactiveSourceSavesAnActiveOne()
        ' An inactive source is opened before New, so the new source comes out active only if New
        ' resets the Active box.
        ExecuteSQL("INSERT INTO Sources (Name, Active) VALUES ('Closed', 0)")
        OpenScreen()
        SelectSource("Closed")
        ClickItem(frm.btnOpen)
        Reply = 2
        ClickItem(frm.btnNew)
        SaveSource("Open")
        ' The record is reloaded from the database by name, so the assertion checks the stored
        ' flag and not the checkbox.
        udtVendor.Name = "Open"
        LoadVendorRecord()
        Assert.True(udtVendor.VendorActive)
    End Sub

    <Fact>
    Public Sub SummaryTabShowsTheSourcesPage()
        ExecuteSQL("INSERT INTO Sources (Name, Active, ContactName) VALUES ('Thread_Co', 1, 'Bea Small')")
        OpenScreen()
        SelectSource("Thread_Co")
        ClickItem(frm.btnOpen)
        ' The page is deleted after the source is opened, so its presence afterwards proves that
        ' selecting the Summary tab writes it again.
        File.Delete(gsSystemPath & "\Sources\Thread_Co.html")
        frm.tabMain.SelectedTabPage = frm.tabSummary
        Dim sPage As String = gsSystemPath & "\Sources\Thread_Co.html"
        Assert.True(File.Exists(sPage))
        Assert.Contains("Bea Small", File.ReadAllText(sPage))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextField()
        OpenScreen()
        frm.txtNotes.Focus()
        Assert.Same(frm.txtNotes, frm.ActiveControl)
        ' &H100 is the Windows key-down message, with the key code in wParam. ProcessKeyMessage is
        ' protected, so reflection sends Enter through the control's key handling. Focus must move
        ' off Notes, and no line break may be added to its text.
        Dim m As Message = Message.Create(frm.txtNotes.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.txtNotes, {m})
        Assert.NotSame(frm.txtNotes, frm.ActiveControl)
        Assert.Equal("", frm.txtNotes.Text)
    End Sub

    <Fact>
    Public Sub HelpAndDoneBackToTheHub()
        OpenScreen()
        ' Help opens frmHelp. Done must dispose the screen and bring the hub back inside frmMain.
        ClickItem(frm.btnHelp)
        Assert.True(MyProject.Forms.frmHelp.Visible)
        ClickItem(frm.btnDone)
        Assert.True(frm.IsDisposed)
        Assert.True(MyProject.Forms.frmWelcome.Visible)
        Assert.Same(MyProject.Forms.frmMain, MyProject.Forms.frmWelcome.MdiParent)
    End Sub

    <Fact>
    Public Sub SaveAsksForTheName()
        OpenScreen()
        ' A city without a name is refused with the message shown, and nothing is stored.
        frm.txtCity.Text = "Leeds"
        ClickItem(frm.btnSave)
        Assert.Equal("Please enter the vendor name.", Messages.Last())
        Assert.Equal(0, GetVendorRecordCount())
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthSource()
        OpenScreen()
        ' Nothing changes the settings the fresh folder starts with, so this relies on that
        ' default. The fourth save is refused with a single message, and only the first three
        ' sources are listed.
        For Each sName As String In {"A", "B", "C", "D"}
            SaveSource(sName)
        Next
        Assert.Equal(1, Messages.Count)
        Assert.Contains("You may not save more than three vendor records", Messages.Last())
        Assert.Equal({"A", "B", "C"}, ListNames())
    End Sub

End Class
