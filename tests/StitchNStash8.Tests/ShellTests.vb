Imports System.Data.SqlServerCe

''' <summary>
''' The program's start, licence screens, hub, help, message boxes, settings and closing, through
''' the program's own code.
''' </summary>
Public Class ShellTests

    Private Shared Function SettingsRow() As DataRow
        Dim dt As New DataTable
        ' Fill opens and closes the connection itself. Rows(0) needs the Settings row with ID 0 to
        ' exist.
        Dim da As New SqlCeDataAdapter("SELECT * FROM Settings WHERE ID = 0", New SqlCeConnection(gsMaterialsData))
        da.Fill(dt)
        Return dt.Rows(0)
    End Function

    Private Shared Sub ExecuteSettings(ByVal sql As String)
        ' Runs a statement straight on the settings database, setting values that LoadSettings
        ' then reads.
        Dim cn As New SqlCeConnection(gsMaterialsData)
        cn.Open()
        Dim cmd As New SqlCeCommand(sql, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
    End Sub

    <Fact>
    Public Sub StartsInEvaluationAndEvaluateOpensTheHub()
        NewProgramFolder()
        ' Clearing the default instance makes StartProgram build a new main window.
        MyProject.Forms.frmMain = Nothing
        StartProgram()
        Assert.StartsWith("Stitch-n-Stash - Evaluation", MyProject.Forms.frmMain.Text)
        ' A fresh program folder starts in evaluation and shows the first licence screen inside
        ' the main window.
        Assert.Same(MyProject.Forms.frmMain, MyProject.Forms.frmLicense1.MdiParent)
        Assert.True(MyProject.Forms.frmLicense1.Visible)

        MyProject.Forms.frmLicense1.btnEvaluate.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("demonstration"))
        ' Evaluate keeps retail mode off and opens the hub maximized.
        Assert.False(gbRetailMode)
        Assert.True(MyProject.Forms.frmWelcome.Visible)
        Assert.Equal(FormWindowState.Maximized, MyProject.Forms.frmWelcome.WindowState)
        MyProject.Forms.frmWelcome.Dispose()
    End Sub

    <Fact>
    Public Sub ActivationRefusedByTheServerStaysInEvaluation()
        NewProgramFolder()
        GetLicenseID()
        MyProject.Forms.frmMain.Show()
        Dim frm As frmLicense = MyProject.Forms.frmLicense
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        ' The first Activate stops at the email check. The second passes that check but fails
        ' activation, and no licence ID is kept or saved.
        frm.txtProductKey.Text = "12345-ABCDEF"
        frm.txtEmail.Text = "not an address"
        frm.btnActivate.PerformClick()
        Assert.Contains("valid email", Messages.Last())

        frm.txtEmail.Text = "jo@example.com"
        frm.btnActivate.PerformClick()
        Assert.Contains("Activation failed", Messages.Last())
        Assert.Equal(0, udtGlobal.LicenseID)
        Assert.False(LoadLicenseRecord())

        ' Back returns to the first licence screen.
        frm.btnBack.PerformClick()
        Assert.True(MyProject.Forms.frmLicense1.Visible)
        MyProject.Forms.frmLicense1.Dispose()
    End Sub

    <Fact>
    Public Sub LicenceRecordLoadsOnlyOnTheComputerItWasSavedFor()
        NewProgramFolder()
        udtGlobal.LicenseID = 12345
        udtGlobal.LicensePW = "ABCDEF"
        ' Saved with the code made from this computer's name, the record loads. Saved with that
        ' code plus 1, it does not.
        Dim iThisComputer As Integer = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)
        SaveLicenseRecord(iThisComputer)
        Assert.True(LoadLicenseRecord())
        SaveLicenseRecord(iThisComputer + 1)
        Assert.False(LoadLicenseRecord())
        ' The licence globals are shared, so they are reset for the other tests.
        udtGlobal.LicenseID = 0
        udtGlobal.LicensePW = ""
    End Sub

    <Fact>
    Public Sub HubOpensAScreenWithItsFlag()
        NewProgramFolder()
        ' The flag is set to -1 first, so a 7 can only come from the Sources button.
        giWelcomeFlag = -1
        MyProject.Forms.frmMain.Show()
        Dim hub As frmWelcome = MyProject.Forms.frmWelcome
        hub.MdiParent = MyProject.Forms.frmMain
        hub.Show()
        hub.btnSources.PerformClick()
        Assert.Equal(7, giWelcomeFlag)
        Assert.True(MyProject.Forms.frmVendors.Visible)
        Assert.Same(MyProject.Forms.frmMain, MyProject.Forms.frmVendors.MdiParent)
        MyProject.Forms.frmVendors.Dispose()
    End Sub

    <Fact>
    Public Sub HelpWritesThePageOfTheChosenTopic()
        NewProgramFolder()
        Dim frm As frmHelp = MyProject.Forms.frmHelp
        frm.Show()
        Assert.True(gbShowHelp)
        ' Takes the last node of the help index. Selecting it writes Help.html holding its text,
        ' and gbShowHelp is true only while Help is open.
        Dim node As TreeNode = frm.tvIndex.Nodes(frm.tvIndex.Nodes.Count - 1)
        frm.tvIndex.SelectedNode = node
        Assert.Contains(node.Text.Trim(), File.ReadAllText(Path.Combine(gsSystemPath, "Contents", "HTML", "Help.html")))
        frm.Close()
        Assert.False(gbShowHelp)
    End Sub

    <Fact>
    Public Sub CustomBoxGivesTheReplyOfTheButtonPressed()
        NewProgramFolder()
        ' Given 2, CustomBox returns whichever button Reply names. Given 1, it returns 1 here.
        Reply = 2
        Assert.Equal(2, CustomBox("Delete?", 2))
        Reply = 1
        Assert.Equal(1, CustomBox("Delete?", 2))
        Assert.Equal(1, CustomBox("Saved.", 1))
    End Sub

    <Fact>
    Public Sub UnitsChosenInSettingsAreSavedAndReloaded()
        NewProgramFolder()
        MyProject.Forms.frmMain.Show()
        Dim frm As frmSettings = MyProject.Forms.frmSettings
        frm.MdiParent = MyProject.Forms.frmMain
        frm.Show()
        frm.optUnits1.Checked = True
        ' Setting Checked does not raise Click, so the protected OnClick is invoked by reflection
        ' to run the option's Click handler.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.optUnits1, New Object() {EventArgs.Empty})
        ClickItem(frm.btnSave)
        ClickItem(frm.btnDone)
        ' iUnits is zeroed so that only the reload can bring back 1, with 2.54 as its factor.
        udtGlobal.iUnits = 0
        LoadSettings()
        Assert.Equal(1, udtGlobal.iUnits)
        Assert.Equal(2.54, udtGlobal.dUnits)
        MyProject.Forms.frmWelcome.Dispose()
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowSavesItsPlace()
        NewProgramFolder()
        Dim frm As frmMain = MyProject.Forms.frmMain
        frm.Show()
        ' Normal state means the bounds set here are the size the window saves when it closes.
        frm.WindowState = FormWindowState.Normal
        frm.Bounds = New System.Drawing.Rectangle(40, 50, 900, 700)
        frm.Close()
        Dim dr As DataRow = SettingsRow()
        Assert.Equal(900, CInt(dr("formMainWidth")))
        Assert.Equal(700, CInt(dr("formMainHeight")))
    End Sub

    <Fact>
    Public Sub LoadSettingsPutsLostWindowsBackOnScreen()
        NewProgramFolder()
        ' These values are off screen or too small. LoadSettings moves X from -5 to 200, width
        ' from 100 to 1300, help Y from -1 to 200 and height from 50 to 800.
        ExecuteSettings("UPDATE Settings SET formMainX = -5, formMainWidth = 100, formHelpY = -1, formHelpHeight = 50 WHERE ID = 0")
        LoadSettings()
        Assert.Equal(200, udtGlobal.formMainPt.X)
        Assert.Equal(1300, udtGlobal.formMainSize.Width)
        Assert.Equal(200, udtGlobal.formHelpPt.Y)
        Assert.Equal(800, udtGlobal.formHelpSize.Height)
    End Sub

End Class
