' Maintains vendor records: a list of vendors, an edit tab whose boxes mirror the shared udtVendor
' structure, and toolbar commands to clear, open, save, delete, report on and leave a record. The
' load, save and delete helpers all work on udtVendor, so each command first copies between the
' boxes and udtVendor and sets udtVendor.Name to pick the record. On load the form saves the
' caller's gsStashType and giWelcomeFlag and switches them to vendor values. Done, or a report
' when the saved caller flag is not 7, puts them back. bIsLoading keeps change events from writing
' state while the form is being set up.
Imports DevExpress.XtraBars
Imports System.IO
Imports DevExpress.XtraEditors

Public Class frmVendors
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' Starts True so that change events raised during designer setup and Load do not write into
    ''' udtVendor or reload the list. The Finally block in Load clears it.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim sFileName As String
    ''' <summary>
    ''' Set True once a record has been opened or saved, and False after a delete. A single-record
    ''' report (tag 0) is refused while it is False.
    ''' </summary>
    Dim bRecordSaved As Boolean
    Dim sReportPath As String
    Dim sImagePath As String
    ' The stash type and welcome flag of the screen this form was opened over, given back on Done.
    Dim sCallerStashType As String
    Dim iCallerWelcomeFlag As Integer
    Private Sub frmVendors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True

            dtDateEntered.Value = Date.Today
            udtVendor.VendorActive = True
            udtShow.ShowAllVendors = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The caller's values must be captured before the next two lines overwrite them.
            ' GiveBackToCaller restores them from these fields.
            sCallerStashType = gsStashType
            iCallerWelcomeFlag = giWelcomeFlag
            gsStashType = "Sources"
            giWelcomeFlag = modEnumerations.ReportsEnum.Vendors
            ' Both loaders run after the globals are switched, so anything they read from
            ' gsStashType or giWelcomeFlag sees the vendor values.
            LoadSourceArrays()
            LoadVendorsListBox()

            GetReportsFilePath(sImagePath)

            ' Starts with no vendor selected. The SelectedIndexChanged this raises is ignored
            ' because bIsLoading is still True.
            lstVendors.SelectedIndex = -1
            ' Setting Checked here raises CheckedChanged, but the handler skips it while loading,
            ' so the list is not loaded a second time.
            chkShowAllVendors.Checked = udtShow.ShowAllVendors

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            ' Runs even when loading fails, so the handlers are never left disabled.
            bIsLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' The caller must put the vendor's name in udtVendor.Name first. LoadVendorRecord fills
    ''' udtVendor from that name, and the fields are then copied to the boxes.
    ''' </summary>
    Private Sub GetVendorRecord()

        'Opens an existing record
        Try
            LoadVendorRecord()

            'display all variables, cast in appropriate forms
            txtVendorName.Text = udtVendor.Name
            txtContactName.Text = udtVendor.ContactName
            txtAddress1.Text = udtVendor.Address1
            txtAddress2.Text = udtVendor.Address2
            txtCity.Text = udtVendor.City
            txtZip.Text = udtVendor.Zip
            txtState.Text = udtVendor.State
            txtCountry.Text = udtVendor.Country
            txtTelephone.Text = udtVendor.Telephone
            txtFax.Text = udtVendor.Fax
            txtEmail.Text = udtVendor.Email
            txtURL.Text = udtVendor.URL
            txtNotes.Text = udtVendor.Notes
            dtDateEntered.Text = udtVendor.DateEntered
            chkVendorActive.Checked = udtVendor.VendorActive

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Empties the report globals, every box and every udtVendor field, including Name, and resets
    ''' Active to True. Callers that need the name set it again afterwards (Open, double-click) or
    ''' copy it beforehand (Delete).
    ''' </summary>
    Private Sub ClearSourceRecord()

        Try
            gsReportName = ""
            gsFooter = ""
            txtContactName.Text = String.Empty
            txtVendorName.Text = String.Empty
            txtAddress1.Text = String.Empty
            txtAddress2.Text = String.Empty
            txtCity.Text = String.Empty
            txtZip.Text = String.Empty
            txtState.Text = String.Empty
            txtCountry.Text = String.Empty
            txtTelephone.Text = String.Empty
            txtFax.Text = String.Empty
            txtEmail.Text = String.Empty
            txtURL.Text = String.Empty
            txtNotes.Text = String.Empty
            dtDateEntered.Text = Date.Today.ToShortDateString

            ' DateEntered is emptied while the picker shows today. Save takes the date from the
            ' picker, so the empty value is not what gets stored.
            udtVendor.DateEntered = String.Empty
            udtVendor.Name = String.Empty
            udtVendor.ContactName = String.Empty
            udtVendor.Address1 = String.Empty
            udtVendor.Address2 = String.Empty
            udtVendor.City = String.Empty
            udtVendor.Zip = String.Empty
            udtVendor.State = String.Empty
            udtVendor.Country = String.Empty
            udtVendor.Telephone = String.Empty
            udtVendor.Fax = String.Empty
            udtVendor.Email = String.Empty
            udtVendor.URL = String.Empty
            udtVendor.Notes = String.Empty
            udtVendor.VendorActive = True
            chkVendorActive.Checked = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub frmVendors_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'The next two lines provide the ability to tab through the
        'text fields using the enter or return keys.  The tabindex
        'properties in the ctor designer.vb contains
        'the tab order
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ' Is compares exact types, so only plain TextBox controls get Enter-as-Tab;
            ' Shift+Enter moves backwards through the tab order.
            If Me.ActiveControl.[GetType]() Is GetType(TextBox) Then
                e.SuppressKeyPress = True
                If e.Shift Then
                    ProcessTabKey(False)
                Else
                    ProcessTabKey(True)
                End If
            End If
        End If
    End Sub
    Private Sub chkVendorActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkVendorActive.CheckedChanged
        If bIsLoading = False Then
            ' Also runs when GetVendorRecord sets the box, but then it only writes back the value
            ' just loaded.
            udtVendor.VendorActive = chkVendorActive.Checked
        End If
    End Sub
    Private Sub lstVendors_DoubleClick(sender As Object, e As EventArgs) Handles lstVendors.DoubleClick
        If bIsLoading = False Then
            ' The clear comes first because it empties udtVendor.Name, which is then set from the
            ' list before the record is loaded.
            ClearSourceRecord()
            udtVendor.Name = lstVendors.Text
            GetVendorRecord()
            bRecordSaved = True
        End If
    End Sub
    Private Sub lstVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstVendors.SelectedIndexChanged
        If bIsLoading = False Then

            ' Selecting only records the name without loading fields, so Delete acts on the
            ' highlighted vendor even if the boxes show another.
            udtVendor.Name = lstVendors.Text
        End If
    End Sub
    Private Sub chkShowAllVendors_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowAllVendors.CheckedChanged

        If bIsLoading = False Then
            ' The choice is stored in udtShow before the list is reloaded.
            udtShow.ShowAllVendors = chkShowAllVendors.Checked
            LoadVendorsListBox()
        End If
    End Sub
    Private Sub tsNew_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnNew.ItemClick

        Try
            sMsg = "This command cannot be undone. Clear Vendor information?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' Only a response of 2 clears the record; Delete tests the same value.
            If iResponse = 2 Then
                ClearSourceRecord()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub tsOpen_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnOpen.ItemClick
        'Opens the record for editing purposes

        Try
            ' Same steps as a double-click on the list, plus a summaries refresh.
            ClearSourceRecord()
            udtVendor.Name = lstVendors.Text
            GetVendorRecord()
            LoadSummaries()
            bRecordSaved = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub tsSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick

        Try

            If gbRetailMode = False Then
                'Retail version is not limited to certain number of records.
                If GetVendorRecordCount() = 3 Then
                    sMsg = "This program is running in evaluation mode.  " & _
                          "You may not save more than three vendor records."

                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
            'Validate Vendor NAME
            If txtVendorName.Text = String.Empty Then
                sMsg = "Please enter the vendor name."
                CustomBox((sMsg), eMessageBoxButtons.OK)
                Exit Sub
            End If

            'Extra check needed in case user clicks the Save button
            'before navigating away from the description control
            udtVendor.DateEntered = dtDateEntered.Value.ToShortDateString

            ' The stored name is the cleaned text, which may differ from what was typed.
            ' CheckForVendorRecord below matches on this cleaned name.
            udtVendor.Name = ReplaceInvalidSearchChars(txtVendorName.Text)
            'clear all so a box the user emptied is saved empty, not with the opened record's value
            udtVendor.ContactName = String.Empty
            udtVendor.Address1 = String.Empty
            udtVendor.Address2 = String.Empty
            udtVendor.City = String.Empty
            udtVendor.Zip = String.Empty
            udtVendor.State = String.Empty
            udtVendor.Country = String.Empty
            udtVendor.Telephone = String.Empty
            udtVendor.Fax = String.Empty
            udtVendor.Email = String.Empty
            udtVendor.URL = String.Empty
            udtVendor.Notes = String.Empty
            If txtContactName.Text <> String.Empty Then
                udtVendor.ContactName = txtContactName.Text
            End If
            If txtAddress1.Text <> String.Empty Then
                udtVendor.Address1 = txtAddress1.Text
            End If
            If txtAddress2.Text <> String.Empty Then
                udtVendor.Address2 = txtAddress2.Text
            End If
            If txtCity.Text <> String.Empty Then
                udtVendor.City = txtCity.Text
            End If
            If txtZip.Text <> String.Empty Then
                udtVendor.Zip = txtZip.Text
            End If
            If txtState.Text <> String.Empty Then
                udtVendor.State = txtState.Text
            End If
            If txtCountry.Text <> String.Empty Then
                udtVendor.Country = txtCountry.Text

            End If
            If txtTelephone.Text <> String.Empty Then
                udtVendor.Telephone = txtTelephone.Text
            End If
            If txtFax.Text <> String.Empty Then
                udtVendor.Fax = txtFax.Text
            End If
            If txtEmail.Text <> String.Empty Then
                udtVendor.Email = txtEmail.Text
            End If
            If txtURL.Text <> String.Empty Then
                udtVendor.URL = txtURL.Text
            End If
            If txtNotes.Text <> String.Empty Then
                udtVendor.Notes = txtNotes.Text

            End If
            udtVendor.VendorActive = chkVendorActive.Checked
            ' An existing name is updated in place and stays on screen. A new one is inserted and
            ' the boxes are cleared for the next entry. Either way bRecordSaved becomes True.
            If CheckForVendorRecord() = True Then
                UpdateVendorRecord()
            Else
                SaveVendorRecord()
                ClearSourceRecord()
            End If
            LoadSummaries()
            bRecordSaved = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub tsDelete_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDelete.ItemClick

        Try
            ' udtVendor.Name comes from the last list selection or opened record, not from the
            ' name box.
            sMsg = "This command CANNOT be undone.  Delete vendor record " & udtVendor.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then
                ' The name is kept for the report files, because ClearSourceRecord empties it.
                Dim sName As String = udtVendor.Name
                DeleteVendorRecord()
                ClearSourceRecord()
                ' gsReportPath is refreshed before the three file names, vendor name plus .docx,
                ' .pdf and .html, are built. Each file is deleted only if it exists.
                GetReportsFilePath(sImagePath)
                If File.Exists(gsReportPath & sName & ".docx") Then
                    Kill(gsReportPath & sName & ".docx")
                End If
                If File.Exists(gsReportPath & sName & ".pdf") Then
                    Kill(gsReportPath & sName & ".pdf")
                End If
                If File.Exists(gsReportPath & sName & ".html") Then
                    Kill(gsReportPath & sName & ".html")
                End If
                ' A later single-record report is refused until another record is opened or saved.
                bRecordSaved = False
            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub tsHelp_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub
    Private Sub btnDone_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDone.ItemClick

        ' The form is disposed first. When the saved caller flag is 7, the welcome screen is shown
        ' as an MDI child and the globals keep the vendor values. Otherwise GiveBackToCaller
        ' restores them.
        Me.Dispose()
        Select Case iCallerWelcomeFlag
            Case 7
                frmWelcome.MdiParent = frmMain
                frmWelcome.Show()
                Exit Sub
            Case Else
                'do nothing	
        End Select
        Call GiveBackToCaller()
    End Sub
    ''' <summary>
    ''' The screen below gets its own stash type, welcome flag and report folder back, so its
    ''' summary and report files are of its own kind, in its own folder.
    ''' </summary>
    Private Sub GiveBackToCaller()
        gsStashType = sCallerStashType
        giWelcomeFlag = iCallerWelcomeFlag
        GetReportsFilePath(sImagePath)
        ' Runs after the caller's globals are restored, so it loads with the caller's stash type
        ' and flag.
        Call LoadVendorsComboBox()
    End Sub
    Private Sub btnReports_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick, btnPrintAll.ItemClick
        Dim iChoice As Integer

        ' The clicked bar item's Tag picks the report. Tag 1 sets the footer to "Active Sources",
        ' because gsStashType is "Sources" here. Tag 0 needs a loaded or saved record. Any other
        ' tag goes through unchecked.
        iChoice = e.Item.Tag
        Try
            Select Case iChoice
                Case 1
                    gsFooter = "Active " & gsStashType
                Case 0
                    If bRecordSaved = False Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Exit Sub
                    End If
            End Select
            ' The report type and summaries are set before this form is disposed and the report
            ' form opens as an MDI child of frmMain under a wait cursor.
            giReportType = iChoice
            LoadSummaries()
            Me.Dispose()
            frmMain.Cursor = Cursors.WaitCursor
            frmReport.MdiParent = frmMain
            frmReport.Show()
            ' The report is built; opened over a stash screen, the report's Done returns to it.
            If iCallerWelcomeFlag <> 7 Then GiveBackToCaller()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub tabMain_Click(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        ' Summaries are reloaded only when the second tab (index 1) becomes the selected page.
        If e.Page Is Me.tabMain.TabPages(1) Then LoadSummaries()
    End Sub
End Class
