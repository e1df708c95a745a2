' Manages a three-page settings window covering units of measure, program updates and program
' deactivation. Selecting a tab page enables only the toolbar buttons that page uses, and fills
' that page's labels and boxes from the shared udtGlobal record and the global flags. Clicking a
' unit option writes the choice into udtGlobal straight away, and Save then sets the rounding and
' conversion factor and persists them through UpdateSettings. Download, upgrade and confirmed
' deactivation can end the application, while closing the form or pressing Done reshows frmWelcome
' inside frmMain.
Imports System.IO
Imports DevExpress.XtraTab

Public Class frmSettings
    ''' <summary>
    ''' Shared message text passed to CustomBox by most handlers; SendLockEmail declares its own
    ''' local sMsg, which hides this field.
    ''' </summary>
    Dim sMsg As String
    ''' <summary>
    ''' sName, sTelephone and sEmail are refreshed from udtGlobal each time the deactivation page is
    ''' selected.
    ''' </summary>
    Dim sName As String
    Dim sTelephone As String
    Dim sEmail As String
    Dim sBackUpPath As String

    Dim SearchNode As TreeNode
    Dim varDirectory As String

    Dim bUnitsChanged As Boolean = False
    ''' <summary>
    ''' True only while Load sets the option buttons from the saved value, so optUnits_Click ignores
    ''' those changes and doesn't rewrite udtGlobal.
    ''' </summary>
    Dim bIsLoading As Boolean

    Private Sub frmSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any close of this form puts the welcome form back as a child of the main MDI window.
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bIsLoading = True

        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        ' An iUnits of 0 checks optUnits0, and every other value checks optUnits1.
        If udtGlobal.iUnits = 0 Then
            optUnits0.Checked = True
        Else
            optUnits1.Checked = True
        End If

        ' Opens directly on the update page (index 1) only when an update display was requested in
        ' retail mode; selecting it runs tabAll_SelectedPageChanged, which clears gbShowUpdate.
        If gbShowUpdate And gbRetailMode Then
            tabAll.SelectedTabPage = tabAll.TabPages(1)
        End If

        If gbRetailMode Then
            lnkUpdate.Enabled = True
        End If

        bIsLoading = False
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        ' Save acts only on the units page, and the other pages disable btnSave anyway.
        If tabAll.SelectedTabPage Is tabAll.TabPages(0) Then
            ' Derives both factors from iUnits: 1 gives RoundUnits 1 and dUnits 2.54, while any
            ' other value gives RoundUnits 3 and dUnits 1.
            If udtGlobal.iUnits = 1 Then
                udtGlobal.RoundUnits = 1
                udtGlobal.dUnits = 2.54
            Else
                udtGlobal.RoundUnits = 3
                udtGlobal.dUnits = 1
            End If

            UpdateSettings()

            sMsg = "Settings have been saved."
            CustomBox(sMsg, eMessageBoxButtons.OK)

        End If

    End Sub

    ''' <summary>
    ''' Both option buttons share this handler, and the clicked CheckEdit's Tag must convert with
    ''' CInt to its unit index. Only RoundUnits changes here, because dUnits is set on Save, so
    ''' until then the two can disagree.
    ''' </summary>
    Private Sub optUnits_Click(sender As Object, e As EventArgs) Handles optUnits0.Click, optUnits1.Click
        If bIsLoading Then Exit Sub

        udtGlobal.iUnits = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        bUnitsChanged = True

        If udtGlobal.iUnits = 0 Then
            udtGlobal.RoundUnits = 3
        ElseIf udtGlobal.iUnits = 1 Then
            udtGlobal.RoundUnits = 1
        End If
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        ' Disposes this form before showing the welcome form again.
        Me.Dispose()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub

    Private Sub btnLock_Click(sender As Object, e As EventArgs) Handles btnLock.ItemClick
        SendLockEmail()
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If e.Page Is tabAll.TabPages(0) Then
            Me.btnSave.Enabled = True
            Me.btnLock.Enabled = False
            Me.btnDownload.Enabled = False
        ElseIf e.Page Is tabAll.TabPages(1) Then
            ' LastUpdate is appended to the label text exactly as stored.
            Me.lblLastUpdate.Text = "This program was last updated on " & udtGlobal.LastUpdate

            ' Without a connection, no update check runs and lblUpdates keeps its previous text.
            If gbInternetConnection Then
                If gbRetailMode Then
                    Me.btnDownload.Enabled = True
                End If

                If CheckForUpdate() Then
                    Me.lblUpdates.Text = "There is an update for this program available.  Click the Download button above."
                Else
                    Me.lblUpdates.Text = "You are using the latest version of " & udtGlobal.ProgramTitle
                End If
            End If

            ' These button states are applied whether or not a connection exists.
            Me.btnSave.Enabled = False
            Me.btnLock.Enabled = False
            Me.btnDownload.Enabled = True

            ' Cleared so that a later Load opens on the units page instead of jumping to updates
            ' again.
            gbShowUpdate = False
        ElseIf e.Page Is tabAll.TabPages(2) Then
            Me.btnSave.Enabled = False
            Me.btnLock.Enabled = True
            Me.btnDownload.Enabled = False

            sName = udtGlobal.Name
            sTelephone = udtGlobal.Telephone
            sEmail = udtGlobal.Email

            txtName.Text = sName
            txtEmail.Text = sEmail

            ' The warning is advisory only, and the page stays usable offline.
            If gbInternetConnection = False Then
                sMsg = "An internet connection was not found. If this computer can be connected to the internet, we recommend you do so before deactivating your program.  If not, you will need to telephone or fax your deactivation information Sample Vendor Co."
                CustomBox(sMsg, eMessageBoxButtons.OK)
            End If
        End If

    End Sub

    Private Sub btnHelp1_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.ItemClick
        Dim sLink As String

        ' The link is fetched before the connection test, and with no connection the click does
        ' nothing.
        sLink = GetDownloadLink()

        If gbInternetConnection Then
            Try
                ' Opens the link through the shell, saves window state and settings, and deletes
                ' temp files. Any failure is logged without a dialog, and Finally then ends the
                ' process regardless.
                System.Diagnostics.Process.Start(sLink)
                udtGlobal.WindowState = CInt(Me.WindowState)
                If gbShowHelp Then frmHelp.Close()
                UpdateSettings()
                KillTempFiles()
            Catch ex As Exception
                ' The current method's name is taken by reflection and passed to the logger with
                ' the exception.
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(sProcName, ex)
            Finally
                End
            End Try
        End If
    End Sub

    Private Sub lnkUpdate_Click(sender As Object, e As EventArgs) Handles lnkUpdate.Click
        Dim sLink As String

        sLink = GetReleaseNotesLink()

        If gbInternetConnection = False Then
            sMsg = "An internet connection is required to access release notes.  Please connect to the internet and try again."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        Else
            System.Diagnostics.Process.Start(sLink)
        End If
    End Sub

    Private Sub btnUpgrade_Click(sender As Object, e As EventArgs) Handles btnUpgrade.Click
        Dim sUpgrade As String = gsSystemPath & "\SNSUpgradeWizard.exe"

        ' Refuses a second upgrade before doing anything else.
        If udtGlobal.Upgraded Then
            sMsg = "Stitch-n-Stash v8 has already been upgraded."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        End If

        If gbRetailMode Then
            Try
                ' Settings are saved and the application exits even when the wizard file is
                ' absent. An exception is logged, and the program then stays running.
                If File.Exists(sUpgrade) Then System.Diagnostics.Process.Start(sUpgrade)

                udtGlobal.WindowState = CInt(Me.WindowState)
                If gbShowHelp Then frmHelp.Close()
                UpdateSettings()
                Application.Exit()
            Catch ex As Exception
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(sProcName, ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deactivates after a yes-style answer from CustomBox, meaning a return of 2; any other answer
    ''' leaves everything unchanged. It then deletes the INI file, writes a report to
    ''' Deactivation.txt, shows the code, opens the file and ends the application.
    ''' </summary>
    Friend Sub SendLockEmail()
        Dim sFileName As String = gsSystemPath & "\Deactivation.txt"
        Dim sMailFile As String
        Dim sMAC As String
        Dim sFile As String
        Dim sMsg As String
        Dim iResult As Integer

        sMsg = "This command will deactivate your program so that it can be moved to a new computer and CANNOT be undone. Do you wish to continue?"
        iResult = CustomBox(sMsg, 2)
        If iResult <> 2 Then
            Exit Sub
        End If

        ' The INI file is removed before the report is written, so it is already gone if a later
        ' step fails.
        sFile = gsSystemPath & "\" & GetINIFile()
        If File.Exists(sFile) Then
            Kill(sFile)
        End If

        ' The code is LicenseID-ComputerID-date. For example, LicenseID 123 and ComputerID 456
        ' give "123-456-" followed by today's date in the current culture's short format.
        sMAC = CStr(udtGlobal.LicenseID) & "-" & CStr(udtGlobal.ComputerID) & "-" & Today.ToShortDateString()

        sMailFile = "Name: " & udtGlobal.Name & Environment.NewLine
        sMailFile = sMailFile & "Telephone: " & udtGlobal.Telephone & Environment.NewLine
        sMailFile = sMailFile & "eMail: " & udtGlobal.Email & Environment.NewLine & Environment.NewLine

        sMailFile = sMailFile & "Program: " & udtGlobal.ProgramTitle & Environment.NewLine
        sMailFile = sMailFile & "Product Key: " & CStr(udtGlobal.LicenseID) & "-" & udtGlobal.LicensePW & Environment.NewLine
        sMailFile = sMailFile & "De-activation Code: " & sMAC & Environment.NewLine & Environment.NewLine

        sMailFile = sMailFile & "Your program has been successfully de-activated." & Environment.NewLine & Environment.NewLine
        sMailFile = sMailFile & "Please send the De-activation Code to support@samplevendor.example so that we can reset your license record." & Environment.NewLine & Environment.NewLine
        sMailFile = sMailFile & "Once we have reset your license record, you can install and activate your program on your new computer." & Environment.NewLine & Environment.NewLine
        sMailFile = sMailFile & "Please note your Product Key.  You will need it for activation on the new computer." & Environment.NewLine & Environment.NewLine

        sMailFile = sMailFile & "Please review the Move Program articles in our Wiki at samplevendor.example for details on moving your program to a new computer." & Environment.NewLine & Environment.NewLine

        ' The old file is deleted first because the StreamWriter below opens in append mode, so
        ' the file then holds only this report.
        If File.Exists(sFileName) Then
            File.Delete(sFileName)
        End If

        ' Finally closes the writer even if WriteLine throws.
        Dim writer As New StreamWriter(sFileName, True)
        With writer
            Try
                .WriteLine(sMailFile)
            Finally
                .Close()
            End Try
        End With

        ' The dialog repeats the code and points to the saved file, which is then opened with its
        ' associated program before End stops the application.
        sMsg = "Your program has been successfully deactivated.  Your Deactivation Code is " & sMAC & "." & vbCrLf & vbCrLf
        sMsg = sMsg & "This form has been saved to the file - DEACTIVATION.TXT - and can be found in the program folder." & vbCrLf & vbCrLf
        sMsg = sMsg & "Attach this file or copy and paste the text in an email and send to support@samplevendor.example." & vbCrLf & vbCrLf
        sMsg = sMsg & "Once we receive your de-activation code, we will reset your license record." & vbCrLf & vbCrLf
        sMsg = sMsg & "Please note your Product Key.  You will need it for activation on the new computer." & vbCrLf & vbCrLf
        CustomBox(sMsg, 1)

        If File.Exists(sFileName) Then
            System.Diagnostics.Process.Start(sFileName)
        End If

        End
    End Sub

End Class
