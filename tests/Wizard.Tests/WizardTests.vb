Imports System.Data.SqlServerCe

''' <summary>
''' The wizard's jobs through its own forms and modules, in one program folder made for the run.
''' Every message box is answered OK at once and its text kept, so a test can tell which appeared.
''' </summary>
Public Class WizardTests

    ''' <summary>
    ''' Shared across all tests, because the dialog handler added once in MakeRoot appends to it;
    ''' each test clears it before acting.
    ''' </summary>
    Private Shared ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Initialized once for the class, so every test shares this root and the globals MakeRoot
    ''' sets.
    ''' </summary>
    Private Shared ReadOnly Root As String = MakeRoot()

    Private Shared Function MakeRoot() As String
        ' Every "7" is removed from the random part so no path under the root contains a 7. This
        ' lets VerifyPath refuse Root\Stash, while the StitchNStash7 folder is the one with a 7.
        Dim sRoot As String = Path.Combine(Path.GetTempPath(), "snswizard" & Guid.NewGuid().ToString("N").Replace("7", ""))
        Directory.CreateDirectory(Path.Combine(sRoot, "app", "Databases"))
        gsSystemPath = Path.Combine(sRoot, "app")
        gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\SNS.sdf;"
        ' Added once, since MakeRoot runs once. Each dialog's text is recorded, and its Close is
        ' queued with BeginInvoke so it runs from the message loop, not inside the VisibleChanged
        ' event.
        AddHandler MyProject.Forms.frmDialog.VisibleChanged,
            Sub()
                If MyProject.Forms.frmDialog.Visible Then
                    Messages.Add(MyProject.Forms.frmDialog.lblInfo.Text)
                    MyProject.Forms.frmDialog.BeginInvoke(New MethodInvoker(AddressOf MyProject.Forms.frmDialog.Close))
                End If
            End Sub
        Return sRoot
    End Function

    Private Shared Sub RunSql(ByVal sFile As String, ByVal ParamArray sql() As String)
        ' Any earlier file at sFile is cut to zero bytes before the statements run, in order, on
        ' one connection.
        File.WriteAllBytes(sFile, New Byte() {})
        Dim cn As New SqlCeConnection("Data Source=" & sFile)
        cn.Open()
        For Each s As String In sql
            Dim cmd As New SqlCeCommand(s, cn)
            cmd.ExecuteNonQuery()
        Next
        cn.Close()
    End Sub

    Private Shared Function Query(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        ' A fresh connection for each query. Fill opens the closed connection and closes it again.
        Dim da As New SqlCeDataAdapter(sql, New SqlCeConnection(gsMaterialsData))
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>A version 7 folder: its database without the v8 columns, and one fabric photo.</summary>
    Private Shared Function MakeV7Folder() As String
        ' The folder's name contains a 7, which VerifyPath requires.
        Dim sV7 As String = Path.Combine(Root, "StitchNStash7")
        Directory.CreateDirectory(Path.Combine(sV7, "Databases"))
        Directory.CreateDirectory(Path.Combine(sV7, "Fabrics", "Images"))
        File.WriteAllText(Path.Combine(sV7, "Fabrics", "Images", "Silk_1.jpg"), "photo")
        ' Fabrics has no ColorFamily column and Settings has no Upgraded column; the upgrade must
        ' add both, as the asserts after it check.
        RunSql(Path.Combine(sV7, "Databases", "SNS.sdf"),
            "CREATE TABLE Settings (ID INT, Skin NVARCHAR(100))",
            "INSERT INTO Settings (ID, Skin) VALUES (0, 'Metropolis')",
            "CREATE TABLE Fabrics (Name NVARCHAR(100) PRIMARY KEY, Active BIT)",
            "INSERT INTO Fabrics (Name, Active) VALUES ('Silk', 1)",
            "CREATE TABLE Notions (Name NVARCHAR(100))",
            "CREATE TABLE Embroidery (Name NVARCHAR(100))",
            "CREATE TABLE FabricPrintSettings (ID INT)",
            "CREATE TABLE NotionsPrintSettings (ID INT)",
            "CREATE TABLE EmbroideryPrintSettings (ID INT)")
        Return sV7
    End Function

    <Fact>
    Public Sub UpgradeCopiesAndConvertsAVersion7Folder()
        Dim sV7 As String = MakeV7Folder()
        ' A shared global reset here so the flag it ends with reflects this run only.
        udtGlobal.Upgraded = False
        Messages.Clear()
        Dim frm As frmUpgrade = MyProject.Forms.frmUpgrade
        frm.Show()
        frm.txtFolder.Text = sV7
        ' A file standing where the Fabrics folder goes fails that copy: the upgrade is not
        ' reported done nor recorded, so it can be run again.
        Dim sBlocked As String = Path.Combine(gsSystemPath, "Fabrics")
        File.WriteAllText(sBlocked, "")
        ' Enabled is set by hand before each click, because PerformClick does nothing on a button
        ' that cannot be selected.
        frm.btnUpgrade.Enabled = True
        frm.btnUpgrade.PerformClick()
        Assert.False(udtGlobal.Upgraded)
        Assert.DoesNotContain("The upgrade to Stitch-n-Stash v8 has been completed.", Messages)
        File.Delete(sBlocked)
        Messages.Clear()
        frm.btnUpgrade.Enabled = True
        frm.btnUpgrade.PerformClick()
        frm.Close()

        ' After the retry: the photo has been copied, ColorFamilies holds ten rows, Silk's color
        ' family is "All", Upgraded is stored, and the completion message is the only one.
        Assert.True(File.Exists(Path.Combine(gsSystemPath, "Fabrics", "Images", "Silk_1.jpg")))
        Assert.Equal(10, Query("SELECT * FROM ColorFamilies").Rows.Count)
        Assert.Equal("All", Query("SELECT ColorFamily FROM Fabrics WHERE Name = 'Silk'").Rows(0)(0))
        Assert.True(CBool(Query("SELECT Upgraded FROM Settings WHERE ID = 0").Rows(0)(0)))
        Assert.Equal(New String() {"The upgrade to Stitch-n-Stash v8 has been completed."}, Messages.ToArray())
    End Sub

    <Fact>
    Public Sub StartKeepsTheUpgradeOffOnceUpgraded()
        Dim sDb As String = Path.Combine(gsSystemPath, "Databases", "SNS.sdf")
        ' The app database is rebuilt with Upgraded true, so LoadSettings reads the folder as
        ' already upgraded.
        RunSql(sDb, "CREATE TABLE Settings (ID INT, Upgraded BIT)", "INSERT INTO Settings (ID, Upgraded) VALUES (0, 'True')")
        udtGlobal.Upgraded = False
        Messages.Clear()
        LoadSettings()
        ' A fresh frmUpgrade instance: on showing it must disable both buttons and give one
        ' message.
        Using frm As New frmUpgrade
            frm.Show()
            Assert.False(frm.btnUpgrade.Enabled)
            Assert.False(frm.btnBrowse.Enabled)
        End Using
        Assert.Equal(New String() {"Stitch-n-Stash has already been upgraded to v8."}, Messages.ToArray())
    End Sub

    <Fact>
    Public Sub BrowseFillsTheFolderOfAValidPick()
        Dim sV7 As String = Path.Combine(Root, "StitchNStash7")
        Dim frm As frmBrowse = MyProject.Forms.frmBrowse
        frm.Show()
        Dim sNames As New List(Of String)
        For Each n As TreeNode In frm.TreeView.Nodes
            sNames.Add(n.Text)
        Next
        Assert.Contains("Computer", sNames)
        ' A node is added by hand with the folder path in Tag. The click is raised through
        ' protected OnNodeMouseClick, and OK must copy that path to frmUpgrade and enable its
        ' Upgrade button.
        Dim node As TreeNode = frm.TreeView.Nodes.Add("StitchNStash7")
        node.Tag = sV7
        Dim click As New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)
        GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.TreeView, New Object() {click})
        frm.btnOK.PerformClick()
        Assert.Equal(sV7, MyProject.Forms.frmUpgrade.txtFolder.Text)
        Assert.True(MyProject.Forms.frmUpgrade.btnUpgrade.Enabled)
    End Sub

    <Fact>
    Public Sub VerifyPathRefusesAFolderWithoutA7()
        Dim bOK As Boolean = False
        Messages.Clear()
        ' bOK comes back through the argument. The folder without a 7 is refused with one message,
        ' and the StitchNStash7 folder is accepted.
        VerifyPath(Path.Combine(Root, "Stash"), bOK)
        Assert.False(bOK)
        Assert.Single(Messages)
        VerifyPath(Path.Combine(Root, "StitchNStash7"), bOK)
        Assert.True(bOK)
    End Sub

    <Fact>
    Public Sub ErrorsShowADialogAndGoToTheLog()
        Dim sSaved As String = gsMaterialsData
        Messages.Clear()
        ' This points at a database file that does not exist, so UpdateSettings fails. Finally
        ' restores the real connection string for later tests. The failure gives one dialog, and
        ' error.txt names the method.
        gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\Missing.sdf;"
        Try
            UpdateSettings()
        Finally
            gsMaterialsData = sSaved
        End Try
        Assert.Single(Messages)
        Assert.Contains("UpdateSettings", File.ReadAllText(Path.Combine(gsSystemPath, "error.txt")))
    End Sub

End Class
