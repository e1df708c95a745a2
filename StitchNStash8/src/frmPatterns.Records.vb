' Code-behind for the pattern records screen: it sets up the filters and lists on load, copies one
' pattern between the udtPattern record and the form controls, and saves, deletes or clears that
' record. udtPattern is the state shared by every handler. A tree click stores only the selected
' Name; OpenPatternRecord then clears the form, reads the full row and fills the controls; Save
' copies the controls back and either updates or inserts. While bIsLoading is True the event
' handlers return at once, so control changes made during setup are not treated as user edits.
' bRecordSaved is set True after a load or save and False after New.
Imports System.IO
Imports System.Reflection

Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit

Partial Public Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

#Region " loading procedures "

    ''' <summary>
    ''' Sets up skins, filter combos, lists and saved settings. bIsLoading is reset in Finally, so
    ''' the event handlers work again even if a step throws and GeneralError reports it.
    ''' </summary>
    Private Sub frmPatterns_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Set before any control is touched so chkExpand and the tree handlers ignore the
            ' changes made below.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            'add show all to the show view combo
            cboShowView.Properties.Items.Add("Show All")
            ' Each filter combo and its udtShow field get the same starting value, so the stored
            ' filter state matches what the user sees.
            cboShowView.Properties.Items.Add("Show Active Only")
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"
            'add All to other show combos
            cboShowCompany.Text = "All"
            udtShow.ShowCompany = "All"
            cboShowCategory.Text = "All"
            udtShow.ShowCategory = "All"
            cboShowBodyType.Text = "All"
            udtShow.ShowBodyType = "All"

            ' Assigned before the loaders run, so anything after this point sees the Patterns
            ' stash type.
            gsStashType = "Patterns"

            'load form settings
            LoadPatternArrays()
            'load patterns treeview
            LoadPatternsListBox()
            'load vendors combobox
            LoadVendorsComboBox()
            'Updated 11/02/2025
            'load companies combobox
            LoadPatternCompaniesCombo()
            'Updated 11/02/2025
            'load categories combobox
            LoadPatternCategoriesCombo()
            'load body types combobox
            LoadPatternBodyTypesCombo()
            'load settings
            LoadPatternSettings()

            ' Called here so sImagePath is available to the image code in OpenPatternRecord and
            ' btnDelete_Click.
            GetReportsFilePath(sImagePath)
            ' Setting Checked raises chkExpand_CheckedChanged, but that handler exits while
            ' bIsLoading is True. This is why the tree is expanded or collapsed explicitly next.
            chkExpand.Checked = udtShow.TreeExpand
            Select Case udtShow.TreeExpand
                Case False
                    tvPatterns.CollapseAll()
                Case True
                    tvPatterns.ExpandAll()
            End Select
            'Updated 06/26/2024
            'hide print blank
            btnPrintBlank.Visibility = BarItemVisibility.Never
            'default to active
            udtPattern.Active = True
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub
#End Region

#Region " main menu "
    ''' <summary>
    ''' Copies the checkbox straight into udtPattern.Active. Save never resets Active, so this value
    ''' is what gets stored. It also fires when OpenPatternRecord sets the box, but then it only
    ''' writes back the value just loaded.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkPatternActive.CheckedChanged
        If bIsLoading Then Exit Sub
        udtPattern.Active = chkPatternActive.Checked
    End Sub
    ''' <summary>
    ''' Clears the form after confirmation. Only a response of 2 continues. bRecordSaved becomes
    ''' False because the form no longer shows a stored record. udtPattern.Name is not cleared, so
    ''' Open afterwards reloads the last selected pattern.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.ItemClick
        Try
            sMsg = "This command CANNOT be undone.  Clear the pattern record?"
            iResponse = CustomBox(sMsg, eCustomBox.YesNo)
            If iResponse = 2 Then
                ClearPatternRecord()
                bRecordSaved = False
            Else
                Exit Sub
            End If
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the pattern named in udtPattern.Name into every control. ClearPatternRecord runs
    ''' first; it keeps Name, so LoadPatternRecord still knows which row to read.
    ''' </summary>
    Private Sub OpenPatternRecord()
        Try

            ' Guards against being called with no tree selection; otherwise the form would be
            ' cleared and an empty name loaded.
            If udtPattern.Name = String.Empty Then
                sMsg = "Please select a pattern record to load."
                CustomBox(sMsg, eCustomBox.Okay)
                Exit Sub
            End If
            ClearPatternRecord()

            'load the record that was selected
            LoadPatternRecord()

            ' Assigning Checked raises chkActive_CheckedChanged, which writes the same value back
            ' to udtPattern.Active.
            chkPatternActive.Checked = udtPattern.Active
            txtName.Text = udtPattern.Name
            txtNumber.Text = udtPattern.Num
            cboCompany.Text = udtPattern.Company
            cboCategory.Text = udtPattern.Category
            cboBodyType.Text = udtPattern.BodyType
            txtSizeRange.Text = udtPattern.SizeRange
            txtStorage.Text = udtPattern.Storage
            cboVendors.Text = udtPattern.Source
            txtFabrics.Text = udtPattern.Fabrics
            txtWidth1.Text = udtPattern.Width1
            txtQty1.Text = udtPattern.Qty1
            txtWidth2.Text = udtPattern.Width2
            txtQty2.Text = udtPattern.Qty2
            txtNotions.Text = udtPattern.Notions
            txtZippers.Text = udtPattern.Zippers
            txtButtons.Text = udtPattern.Buttons
            txtHooks.Text = udtPattern.Hooks
            txtSnaps.Text = udtPattern.Snaps
            txtPrice.Text = udtPattern.Price
            txtDescription.Text = udtPattern.Description
            rtfNotes.Text = udtPattern.Notes

            ' Each of the four image slots is filled only when its file name is set and the file
            ' exists under sImagePath. The zoom button is enabled only in that case.
            ' ClearPatternRecord has already blanked the picture and disabled the button, so a
            ' missing file simply leaves that slot empty.
            If udtPattern.Image1 <> String.Empty Then
                'Updated 10/19/2023
                GetReportsFilePath(sImagePath)
                If File.Exists(sImagePath & udtPattern.Image1) Then
                    picPhoto1.Image = LoadImageFile(sImagePath & udtPattern.Image1)
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom1.Enabled = True
                End If
            End If

            If udtPattern.Image2 <> String.Empty Then
                'Updated 10/19/2023
                GetReportsFilePath(sImagePath)
                If File.Exists(sImagePath & udtPattern.Image2) Then
                    picPhoto2.Image = LoadImageFile(sImagePath & udtPattern.Image2)
                    picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom2.Enabled = True
                End If
            End If

            If udtPattern.Image3 <> String.Empty Then
                'Updated 10/19/2023
                GetReportsFilePath(sImagePath)
                If File.Exists(sImagePath & udtPattern.Image3) Then
                    picPhoto3.Image = LoadImageFile(sImagePath & udtPattern.Image3)
                    picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom3.Enabled = True
                End If
            End If

            If udtPattern.Image4 <> String.Empty Then
                'Updated 10/19/2023
                GetReportsFilePath(sImagePath)
                If File.Exists(sImagePath & udtPattern.Image4) Then
                    picPhoto4.Image = LoadImageFile(sImagePath & udtPattern.Image4)
                    picPhoto4.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom4.Enabled = True
                End If
            End If

            ' bRecordSaved is set True because the form now matches the stored record.
            LoadSummaries()
            bRecordSaved = True
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Validates the form, copies it into udtPattern and then updates or inserts the record. It
    ''' refreshes the tree and summaries afterwards so the saved name appears.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ItemClick
        Dim bRet As Boolean
        Try
            'if in evaluation mode only allow three pattern records
            If gbRetailMode = False Then
                Select Case GetPatternsRecordCount()
                    Case 3
                        sMsg = "This program is running in evaluation mode.  You may not save more than three pattern records."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Exit Sub
                End Select
            End If

            'clear all in case required fields aren't entered
            udtPattern.Num = String.Empty
            udtPattern.Company = String.Empty
            udtPattern.Category = String.Empty
            udtPattern.BodyType = String.Empty
            udtPattern.Storage = String.Empty
            udtPattern.SizeRange = String.Empty
            udtPattern.Source = String.Empty
            udtPattern.Fabrics = String.Empty
            udtPattern.Width1 = "0"
            udtPattern.Width2 = "0"
            udtPattern.Qty1 = "0"
            udtPattern.Qty2 = "0"
            udtPattern.Notions = String.Empty
            udtPattern.Zippers = String.Empty
            udtPattern.Buttons = String.Empty
            udtPattern.Hooks = String.Empty
            udtPattern.Snaps = String.Empty
            udtPattern.Price = String.Empty
            udtPattern.Description = String.Empty
            udtPattern.Notes = String.Empty
            'pass a value to udtPattern from all the controls on the form
            'check for pattern name
            If txtName.Text = String.Empty Then
                sMsg = "Please enter pattern name."
                CustomBox(sMsg, eCustomBox.Okay)
                txtName.Focus()
                Exit Sub
            Else
                udtPattern.Name = ReplaceInvalidSearchChars(txtName.Text)
            End If
            'check for pattern company
            If cboCompany.Text = String.Empty Then
                sMsg = "Please enter a company."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboCompany.Focus()
                Exit Sub
            Else
                udtPattern.Company = ReplaceInvalidSearchChars(cboCompany.Text)
            End If
            'Updated 11/02/2025
            'check for pattern category
            If cboCategory.Text = String.Empty Then
                sMsg = "Please enter a category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboCategory.Focus()
                Exit Sub
            Else
                udtPattern.Category = ReplaceInvalidSearchChars(cboCategory.Text)
            End If
            'check for pattern body type
            If cboBodyType.Text = String.Empty Then
                sMsg = "Please enter a body type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboBodyType.Focus()
                Exit Sub
            Else
                udtPattern.BodyType = ReplaceInvalidSearchChars(cboBodyType.Text)
            End If
            ' Each optional field is copied only when its control has text; some are trimmed
            ' first. Example: if txtWidth2 is empty, Width2 keeps the "0" set above.
            If txtNumber.Text <> String.Empty Then udtPattern.Num = txtNumber.Text
            If txtStorage.Text <> String.Empty Then udtPattern.Storage = Trim(txtStorage.Text)
            If txtSizeRange.Text <> String.Empty Then udtPattern.SizeRange = Trim(txtSizeRange.Text)
            If cboVendors.Text <> String.Empty Then udtPattern.Source = cboVendors.Text
            If txtFabrics.Text <> String.Empty Then udtPattern.Fabrics = Trim(txtFabrics.Text)
            If txtWidth1.Text <> String.Empty Then udtPattern.Width1 = txtWidth1.Text
            If txtQty1.Text <> String.Empty Then udtPattern.Qty1 = txtQty1.Text
            If txtWidth2.Text <> String.Empty Then udtPattern.Width2 = txtWidth2.Text
            If txtQty2.Text <> String.Empty Then udtPattern.Qty2 = txtQty2.Text
            If txtNotions.Text <> String.Empty Then udtPattern.Notions = Trim(txtNotions.Text)
            If txtZippers.Text <> String.Empty Then udtPattern.Zippers = txtZippers.Text
            If txtButtons.Text <> String.Empty Then udtPattern.Buttons = txtButtons.Text
            If txtHooks.Text <> String.Empty Then udtPattern.Hooks = txtHooks.Text
            If txtSnaps.Text <> String.Empty Then udtPattern.Snaps = txtSnaps.Text
            If txtPrice.Text <> String.Empty Then udtPattern.Price = txtPrice.Text
            If txtDescription.Text <> String.Empty Then udtPattern.Description = Trim(txtDescription.Text)
            If rtfNotes.Text <> String.Empty Then udtPattern.Notes = rtfNotes.Text
            ' A True result means a record for this name already exists, so it is updated;
            ' otherwise a new record is saved. A save from a blank form with a new name therefore
            ' inserts a record.
            bRet = CheckForPatternRecord()
            If bRet = True Then
                UpdatePatternRecord()
            Else
                SavePatternRecord()
            End If

            LoadPatternsListBox()
            LoadSummaries()
            bRecordSaved = True
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing until a tree click has supplied a name.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpen.ItemClick
        If udtPattern.Name <> String.Empty Then OpenPatternRecord()
    End Sub

    ''' <summary>
    ''' Deletes the selected pattern and its report files and images after confirmation; only a
    ''' response of 2 continues.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick
        Try
            sMsg = "This command CANNOT be undone.  Delete Pattern record " & udtPattern.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then
                ' The record is removed first and the files afterwards, while udtPattern still
                ' holds the deleted record's name and image paths; ClearPatternRecord has to stay
                ' last because it empties those paths. A tree click sets only the name, so the
                ' selected record's row is read first.
                If CheckForPatternRecord() Then LoadPatternRecord()
                DeletePatternRecord()
                'delete reports if they exist
                GetReportsFilePath(sImagePath)
                ' Report files sit in gsReportPath and are named after the pattern, for example
                ' Summer Dress.pdf and Summer Dress.docx.
                If File.Exists(gsReportPath & udtPattern.Name & ".pdf") Then Kill(gsReportPath & udtPattern.Name & ".pdf")
                If File.Exists(gsReportPath & udtPattern.Name & ".docx") Then Kill(gsReportPath & udtPattern.Name & ".docx")
                ' When an image name is empty, the test runs on sImagePath alone. File.Exists
                ' returns False for a directory, so nothing is deleted for that slot.
                If File.Exists(sImagePath & udtPattern.Image1) Then Kill(sImagePath & udtPattern.Image1)
                If File.Exists(sImagePath & udtPattern.Image2) Then Kill(sImagePath & udtPattern.Image2)
                If File.Exists(sImagePath & udtPattern.Image3) Then Kill(sImagePath & udtPattern.Image3)
                If File.Exists(sImagePath & udtPattern.Image4) Then Kill(sImagePath & udtPattern.Image4)
                'clear form
                ClearPatternRecord()
            End If
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' frmHelp is shown modeless; BringToFront raises it if it is already open behind other
    ''' windows.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.ItemClick
        'Updated 06/20/2024
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    ''' <summary>
    ''' Closes the screen and returns to the welcome form. The Active-only view is reset to Show All
    ''' before UpdateSettings stores the settings, so the next visit starts with all patterns.
    ''' TreeExpand is stored in the same call.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        If udtShow.ShowView = "Show Active Only" Then udtShow.ShowView = "Show All"
        UpdateSettings()
        ' The welcome form is shown as an MDI child of frmMain.
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub
#End Region

#Region " right click pop up menu "

    ''' <summary>
    ''' A single click only records the node's Tag as the selected name; nothing is loaded until
    ''' Open or a double click. The Tag is expected to hold the pattern name used to look up the
    ''' record.
    ''' </summary>
    Private Sub tvPatterns_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) _
    Handles tvPatterns.NodeMouseClick
        If bIsLoading Then Exit Sub
        'populate Pattern on single click
        udtPattern.Name = String.Empty
        udtPattern.Name = e.Node.Tag.ToString
    End Sub

    ''' <summary>
    ''' Opens the clicked pattern at once. Afterwards the tree is expanded again when the expand
    ''' setting is on.
    ''' </summary>
    Private Sub tvPatterns_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) _
    Handles tvPatterns.NodeMouseDoubleClick
        If bIsLoading Then Exit Sub
        'open the record from the list box
        udtPattern.Name = String.Empty
        udtPattern.Name = e.Node.Tag.ToString
        If udtPattern.Name <> String.Empty Then OpenPatternRecord()
        If udtShow.TreeExpand = True Then tvPatterns.ExpandAll()
    End Sub

    ''' <summary>
    ''' Stores the choice in udtShow.TreeExpand, which btnDone_Click saves through UpdateSettings,
    ''' and applies it to the tree straight away.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkExpand.CheckedChanged
        If bIsLoading Then Exit Sub
        'toggle expand / collapse all
        udtShow.TreeExpand = chkExpand.Checked
        Select Case udtShow.TreeExpand
            Case False
                tvPatterns.CollapseAll()
            Case True
                tvPatterns.ExpandAll()
        End Select
    End Sub
#End Region

#Region " pattern detail "
    ''' <summary>
    ''' Opens the vendor list modally, so the pattern form waits until it is closed.
    ''' </summary>
    Private Sub btnVendors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVendors.Click
        frmVendors.ShowDialog()
    End Sub
#End Region

#Region " utilities "
    ''' <summary>
    ''' Empties the form, resets udtPattern's detail fields and images, and clears gsReportName and
    ''' gsFooter. udtPattern.Name and Active are kept. OpenPatternRecord depends on that to reload
    ''' the selected record, and btnDelete_Click calls this only after the files have been removed.
    ''' </summary>
    Private Sub ClearPatternRecord()
        Try
            'clear all
            gsReportName = ""
            gsFooter = ""
            txtName.Text = String.Empty
            txtNumber.Text = String.Empty
            cboCompany.Text = String.Empty
            cboCategory.Text = String.Empty
            cboBodyType.Text = String.Empty
            txtStorage.Text = String.Empty
            txtSizeRange.Text = String.Empty
            cboVendors.Text = String.Empty
            txtPrice.Text = String.Empty
            txtFabrics.Text = String.Empty
            txtWidth1.Text = String.Empty
            txtQty1.Text = String.Empty
            txtWidth2.Text = String.Empty
            txtQty2.Text = String.Empty
            txtNotions.Text = String.Empty
            txtZippers.Text = String.Empty
            txtButtons.Text = String.Empty
            txtHooks.Text = String.Empty
            txtSnaps.Text = String.Empty
            txtDescription.Text = String.Empty
            'Updated 06/12/2024
            rtfNotes.Text = String.Empty
            'clear out udtPattern object
            udtPattern.Num = String.Empty
            udtPattern.Company = String.Empty
            udtPattern.Category = String.Empty
            udtPattern.BodyType = String.Empty
            udtPattern.Storage = String.Empty
            udtPattern.Source = String.Empty
            udtPattern.Fabrics = String.Empty
            ' Widths and quantities reset to "0" instead of empty, matching the defaults
            ' btnSave_Click uses for them.
            udtPattern.Width1 = "0"
            udtPattern.Width2 = "0"
            udtPattern.Qty1 = "0"
            udtPattern.Qty2 = "0"
            udtPattern.Notions = String.Empty
            udtPattern.Zippers = String.Empty
            udtPattern.Buttons = String.Empty
            udtPattern.Hooks = String.Empty
            udtPattern.Snaps = String.Empty
            udtPattern.Description = String.Empty
            udtPattern.Notes = String.Empty
            'clear the photo paths
            udtPattern.Image1 = String.Empty
            udtPattern.Image2 = String.Empty
            udtPattern.Image3 = String.Empty
            udtPattern.Image4 = String.Empty
            'disable the zoom btn
            btnPicZoom1.Enabled = False
            btnPicZoom2.Enabled = False
            btnPicZoom3.Enabled = False
            btnPicZoom4.Enabled = False
            'clear the pictureboxes
            picPhoto1.Image = Nothing
            picPhoto2.Image = Nothing
            picPhoto3.Image = Nothing
            picPhoto4.Image = Nothing

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region

End Class
