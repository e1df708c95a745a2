''' <summary>
''' The record and active-records reports (frmReport, frmSaveReport, frmOpenReport), reached from
''' the screens' Report menus as a user reaches them.
''' </summary>
Public Class ReportsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance per test, so each test starts on a new program folder with the
    ''' main window shown as MDI parent.
    ''' </summary>
    Public Sub New()
        NewProgramFolder()
        MyProject.Forms.frmMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Reading a MyProject.Forms property builds a new form when the last one is Nothing or
        ' disposed. So this disposes whatever the tests left open, and builds and drops the rest.
        For Each frm As Form In {MyProject.Forms.frmReport, MyProject.Forms.frmFabrics, MyProject.Forms.frmEquipment,
                                 MyProject.Forms.frmVendors, MyProject.Forms.frmWelcome}
            frm.Dispose()
        Next
    End Sub

    ''' <summary>Opens a screen as the hub does.</summary>
    Private Shared Function OpenScreen(Of T As Form)(ByVal frm As T, ByVal iWelcomeFlag As Integer) As T
        ' The flag is set before Show, as the hub sets it. These tests pass 0 for Fabrics, 5 for
        ' Equipment and 7 for Sources.
        giWelcomeFlag = iWelcomeFlag
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>Saves a new fabric through the screen (its colour family left unpicked).</summary>
    Private Shared Sub SaveFabric(ByVal f As frmFabrics, ByVal sName As String, ByVal bActive As Boolean)
        ' Names are typed with spaces, but saved records use underscores, so Blue Denim becomes
        ' Blue_Denim.
        f.txtName.Text = sName
        f.cboConstruction.Text = "Woven"
        f.txtWidth.Text = "60"
        f.txtDescription.Text = "Heavy twill"
        f.chkMaterialActive.Checked = bActive
        ClickItem(f.btnSave)
    End Sub

    Private Shared Function Report() As frmReport
        Return MyProject.Forms.frmReport
    End Function

    Private Shared Function ReportText() As String
        Dim doc As DevExpress.XtraRichEdit.API.Native.Document = Report().rtfEdit.Document
        ' Returns the text of the whole rich-edit document, table cells included.
        Return doc.GetText(doc.Range)
    End Function

    ''' <summary>Label and value of row i of the report's table n.</summary>
    Private Shared Function TableRow(ByVal n As Integer, ByVal i As Integer) As String
        Dim doc As DevExpress.XtraRichEdit.API.Native.Document = Report().rtfEdit.Document
        Dim row As DevExpress.XtraRichEdit.API.Native.TableRow = doc.Tables(n).Rows(i)
        ' Cell 0 is the label and cell 1 the value, each trimmed and joined by a space.
        ' "Construction:" and "Woven" give "Construction: Woven".
        Return doc.GetText(row.Cells(0).Range).Trim() & " " & doc.GetText(row.Cells(1).Range).Trim()
    End Function

    <Fact>
    Public Sub SelectedRecord_ShowsTheOpenFabricWithItsFieldsInTheTable()
        Dim f As frmFabrics = OpenScreen(MyProject.Forms.frmFabrics, 0)
        SaveFabric(f, "Blue Denim", True)
        ' Printing the open record disposes the Fabrics screen and shows the report, leaving the
        ' main window's cursor at default.
        ClickItem(f.btnPrint)

        Assert.True(f.IsDisposed)
        Assert.True(Report().Visible)
        Assert.Empty(Messages)
        Assert.Equal(Cursors.Default, MyProject.Forms.frmMain.Cursor)
        Assert.StartsWith("Fabric Record: Blue_Denim", ReportText())
        Assert.Contains("Heavy twill", ReportText())
        ' Row 5 of the first table is Active, and the width sits in the second table.
        Assert.Equal({"Construction: Woven", "Active: Yes", "Width: 60"}, {TableRow(0, 0), TableRow(0, 5), TableRow(1, 0)})
        ' The report is also written as a .docx named after the record in the Fabrics folder.
        Assert.True(File.Exists(gsSystemPath & "\Fabrics\Blue_Denim.docx"))
    End Sub

    <Fact>
    Public Sub ActiveRecords_LeaveOutTheInactiveFabric()
        Dim f As frmFabrics = OpenScreen(MyProject.Forms.frmFabrics, 0)
        SaveFabric(f, "Denim", True)
        ' Reply 2 answers New's box. Messages is cleared so only the second save's messages count.
        Reply = 2
        ClickItem(f.btnNew)
        Messages.Clear()
        SaveFabric(f, "Old Linen", False)
        ' Show Active Only makes Print All report only active fabrics. Both the footer and the
        ' file name become Active Fabrics.
        f.cboShowView.Text = "Show Active Only"
        ClickItem(f.btnPrintAll)

        Assert.Empty(Messages)
        Assert.Equal("Active Fabrics", gsFooter)
        Assert.Contains("Fabric Record: Denim", ReportText())
        Assert.DoesNotContain("Old_Linen", ReportText())
        Assert.True(File.Exists(gsSystemPath & "\Fabrics\Active Fabrics.docx"))

        ' Back on the screen, an opened record's summary is that record's page again.
        Report().btnDone.PerformClick()
        ' Fabrics was disposed when the report opened, so the property is read again to get the
        ' screen that Done brought back.
        f = MyProject.Forms.frmFabrics
        ClickNode(f.tvMaterials, f.tvMaterials.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Denim"))
        ClickItem(f.btnOpen)
        Dim sPage As String = File.ReadAllText(gsSystemPath & "\Fabrics\Denim.html")
        Assert.Contains("Fabric Record: Denim", sPage)
        ' After a Print All, an opened record's page shows only that record, not the "Fabric
        ' Records" heading.
        Assert.DoesNotContain("Fabric Records", sPage)
    End Sub

    <Fact>
    Public Sub SavedReport_OpensAgainWithTheSameText()
        Dim f As frmFabrics = OpenScreen(MyProject.Forms.frmFabrics, 0)
        SaveFabric(f, "Denim", True)
        ClickItem(f.btnPrint)
        Dim sSaved As String = ReportText()
        ' InModal takes the click that opens the modal dialog and the steps to run on it. Here the
        ' report is saved into the tree's Fabrics folder as Kept.
        FabricsTests.InModal(Of frmSaveReport)(Sub() Report().btnSave.PerformClick(),
            Sub(s)
                s.tvReports.SelectedNode = s.tvReports.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Fabrics")
                s.txtName.Text = "Kept"
                s.btnSave.PerformClick()
            End Sub)
        Assert.True(File.Exists(gsSystemPath & "\Fabrics\Kept.docx"))

        Report().btnDone.PerformClick()
        f = MyProject.Forms.frmFabrics
        ClickItem(f.btnPrintAll)
        ' Print All changes the report text first, so equality after Open proves the text came
        ' back from Kept.
        Assert.NotEqual(sSaved, ReportText())
        FabricsTests.InModal(Of frmOpenReport)(Sub() Report().btnOpen.PerformClick(),
            Sub(o)
                o.tvReports.SelectedNode = o.tvReports.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Fabrics")
                Assert.Contains("Kept", o.lstReports.Items.Cast(Of String))
                o.lstReports.SelectedItem = "Kept"
                o.btnOpen.PerformClick()
            End Sub)
        Assert.Equal(sSaved, ReportText())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub Print_ShowsThePreviewOfTheReport()
        Dim f As frmFabrics = OpenScreen(MyProject.Forms.frmFabrics, 0)
        SaveFabric(f, "Denim", True)
        ClickItem(f.btnPrint)
        Dim bShown As Boolean
        FabricsTests.InModal(Of DevExpress.XtraPrinting.PrintPreviewFormEx)(Sub() Report().btnPrint.PerformClick(),
            Sub(p)
                ' The preview that appears is the report's own PrintingSystem1 preview form.
                bShown = p Is Report().PrintingSystem1.PreviewFormEx
                p.Close()
            End Sub)
        Assert.True(bShown)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub Equipment_SelectedRecord_ThenDone_BackToTheEquipmentScreen()
        Dim e As frmEquipment = OpenScreen(MyProject.Forms.frmEquipment, 5)
        e.txtName.Text = "Serger"
        e.cboType.Text = "Machine"
        e.txtMfg.Text = "Juki"
        ClickItem(e.btnSave)
        ClickItem(e.btnPrint)
        Assert.StartsWith("Equipment Record: Serger", ReportText())
        Assert.Equal({"Type: Machine", "Manufacturer: Juki"}, {TableRow(0, 0), TableRow(0, 1)})

        Dim r As frmReport = Report()
        ' Done disposes the report and returns to the Equipment screen it came from.
        r.btnDone.PerformClick()
        Assert.True(r.IsDisposed)
        Assert.True(MyProject.Forms.frmEquipment.Visible)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub Sources_ActiveRecords_LeaveOutTheInactiveSource_ThenDone_BackToSources()
        ' The inactive source is in the data before the screen opens, so Print All has to leave it
        ' out.
        InsertRecord("Sources", "Name", "Old_Shop", "Active", False)
        Dim v As frmVendors = OpenScreen(MyProject.Forms.frmVendors, 7)
        v.txtVendorName.Text = "Fabric Shop"
        v.txtCity.Text = "Leeds"
        ClickItem(v.btnSave)
        ClickItem(v.btnPrintAll)

        Assert.Equal("Active Sources", gsFooter)
        ' Row 2 of the first table is City.
        Assert.Equal({"Name: Fabric_Shop", "City: Leeds"}, {TableRow(0, 0), TableRow(0, 2)})
        Assert.DoesNotContain("Old_Shop", ReportText())

        Report().btnDone.PerformClick()
        Assert.True(MyProject.Forms.frmVendors.Visible)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SourcesOverFabrics_SummaryAndSelectedRecordAreTheSources()
        InsertRecord("Sources", "Name", "Quilt_Barn", "Active", True)
        Dim f As frmFabrics = OpenScreen(MyProject.Forms.frmFabrics, 0)
        SaveFabric(f, "Blue Calico", True)
        ' Sources opens modally over Fabrics. The source is opened, its summary page is checked
        ' and its record is printed, all inside the modal.
        FabricsTests.InModal(Of frmVendors)(Sub() f.btnVendors.PerformClick(),
            Sub(v)
                v.lstVendors.SelectedIndex = v.lstVendors.Items.IndexOf("Quilt_Barn")
                ClickItem(v.btnOpen)
                v.tabMain.SelectedTabPage = v.tabSummary
                Assert.Contains("Source Record: Quilt_Barn", File.ReadAllText(gsSystemPath & "\Sources\Quilt_Barn.html"))
                ClickItem(v.btnPrint)
            End Sub)
        ' The report is the source's summary, saved as a .docx in the Sources folder.
        Assert.StartsWith("Vendor Summary", ReportText())
        Assert.Equal("Name: Quilt_Barn", TableRow(0, 0))
        Assert.True(File.Exists(gsSystemPath & "\Sources\Quilt_Barn.docx"))

        ' The report's Done returns to Fabrics, whose summary is the fabric's own page again.
        Report().btnDone.PerformClick()
        ' Done returns to the same Fabrics form, which takes back the summary browser.
        Assert.Same(f, MyProject.Forms.frmMain.ActiveMdiChild)
        Assert.Same(f.webPrint, webPrint)
        ' Deleting the page and reselecting Summary shows the page is rebuilt for the fabric, not
        ' the source.
        File.Delete(gsSystemPath & "\Fabrics\Blue_Calico.html")
        f.tabMain.SelectedTabPage = f.tabSummary
        Assert.Contains("Fabric Record: Blue_Calico", File.ReadAllText(gsSystemPath & "\Fabrics\Blue_Calico.html"))
        Assert.Empty(Messages)
    End Sub

End Class
