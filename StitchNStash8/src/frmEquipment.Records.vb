' Handlers for the equipment form's toolbar, tree, combos and picture buttons, all working through
' the shared udtEquipment and udtShow structures. A tree click only stores the record name in
' udtEquipment.Name; Open, double-click and Delete then act on that name. Save copies the editors
' into udtEquipment and then either updates or inserts the record, after which it reloads the tree
' and summaries and sets bRecordSaved, which the single-record report needs. Handlers that react
' to control changes return early while bIsLoading is set, so filling the form does not write back
' into the shared state.
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab

Partial Public Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Validates the form and writes it to storage, choosing between update and insert with
    ''' CheckForEquipmentRecord; any exception is routed to GeneralError with this handler's name.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.ItemClick

        Try

            'This program is in Evaluation Mode

            If Not gbRetailMode Then

                ' The limit is checked before any field is read and before the update-or-insert
                ' choice, so with three records saved in evaluation mode even editing an existing
                ' record is refused.
                If GetEquipmentRecordCount() = 3 Then
                    sMsg = "This program is running in evaluation mode.  You may not save more than three equipment records."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Return
                End If

            End If

            'clear udtEquipment
            udtEquipment.Name = String.Empty
            ' Source, Image1, Image2 and DatePurchased are not reset here, so the vendor combo and
            ' picture buttons can set them earlier and their values carry into this save.
            udtEquipment.Storage = String.Empty
            udtEquipment.Type = String.Empty
            udtEquipment.Mfg = String.Empty
            udtEquipment.Model = String.Empty
            udtEquipment.Serial = String.Empty
            udtEquipment.Warranty = String.Empty
            udtEquipment.Description = String.Empty
            udtEquipment.Dimensions = String.Empty
            udtEquipment.Accessories = String.Empty
            udtEquipment.Notes = String.Empty
            ' Numeric fields are kept as strings and default to "0" when their text box is left
            ' empty.
            udtEquipment.Price = "0"
            udtEquipment.Quantity = "0"
            udtEquipment.QtyLeft = "0"

            'name
            If txtName.Text = String.Empty Then
                sMsg = "Please enter equipment name."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                txtName.Focus()
                Return
            Else
                ' Only name and type pass through ReplaceInvalidSearchChars; the remaining text
                ' fields are stored as typed, and only some of them are trimmed.
                udtEquipment.Name = ReplaceInvalidSearchChars(txtName.Text)
            End If

            'type
            If cboType.Text = String.Empty Then
                sMsg = "Please enter equipment type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboType.Focus()
                Return
            Else
                udtEquipment.Type = ReplaceInvalidSearchChars(cboType.Text)
            End If

            'optional fields
            'storage
            If txtStorage.Text <> String.Empty Then
                udtEquipment.Storage = Trim(txtStorage.Text)
            End If

            'mfg
            If txtMfg.Text <> String.Empty Then
                udtEquipment.Mfg = txtMfg.Text
            End If

            'model
            If txtModel.Text <> String.Empty Then
                udtEquipment.Model = txtModel.Text
            End If

            'serial
            If txtSerialNum.Text <> String.Empty Then
                udtEquipment.Serial = txtSerialNum.Text
            End If

            'warranty
            If txtWarranty.Text <> String.Empty Then
                udtEquipment.Warranty = txtWarranty.Text
            End If

            'description
            If txtDescription.Text <> String.Empty Then
                udtEquipment.Description = Trim(txtDescription.Text)
            End If

            'accessories
            If txtAccessories.Text <> String.Empty Then
                udtEquipment.Accessories = Trim(txtAccessories.Text)
            End If

            'dimensions
            If txtDimensions.Text <> String.Empty Then
                udtEquipment.Dimensions = Trim(txtDimensions.Text)
            End If

            'notes
            If rtfNotes.Text <> String.Empty Then
                udtEquipment.Notes = rtfNotes.Text
            End If

            'price
            If txtPrice.Text <> String.Empty Then
                udtEquipment.Price = txtPrice.Text
            End If

            'quantity
            If txtQtyBought.Text <> String.Empty Then
                udtEquipment.Quantity = txtQtyBought.Text
            End If

            'qty left
            If txtQtyLeft.Text <> String.Empty Then
                udtEquipment.QtyLeft = txtQtyLeft.Text
            End If

            ' The picker's value is converted to text on each save, as it is also done on every
            ' picker change.
            udtEquipment.DatePurchased = CStr(dtPicker1.EditValue)

            If CheckForEquipmentRecord() Then
                UpdateEquipmentRecord()
            Else
                SaveEquipmentRecord()
            End If

            ' The tree and summaries are rebuilt so a new or renamed record appears at once;
            ' bRecordSaved then allows the single-record report.
            LoadEquipmentListBox()
            LoadSummaries()
            bRecordSaved = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing until a tree click has put a name into udtEquipment.Name.
    ''' </summary>
    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.ItemClick
        If udtEquipment.Name <> String.Empty Then
            OpenEquipmentRecord()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.ItemClick

        Try
            ' The prompt names udtEquipment.Name, which is the last tree node clicked or the last
            ' record saved.
            sMsg = "This command CANNOT be undone.  Delete Equipment record " & udtEquipment.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)

            ' Only a response of 2 from CustomBox goes ahead with the delete; any other answer
            ' leaves everything in place.
            If iResponse = 2 Then
                ' A tree click sets only the name, so the selected record's row is read first.
                ' Image names are copied before ClearEquipmentRecord blanks Image1 and Image2;
                ' without these copies the file deletes below would only see empty names.
                If CheckForEquipmentRecord() Then LoadEquipmentRecord()
                Dim sImage1 As String = udtEquipment.Image1
                Dim sImage2 As String = udtEquipment.Image2

                DeleteEquipmentRecord()
                ClearEquipmentRecord()

                ' ClearEquipmentRecord leaves udtEquipment.Name untouched, so the report file
                ' names still use the deleted record's name.
                If IO.File.Exists(gsReportPath & udtEquipment.Name & ".pdf") Then
                    Kill(gsReportPath & udtEquipment.Name & ".pdf")
                End If

                If IO.File.Exists(gsReportPath & udtEquipment.Name & ".docx") Then
                    Kill(gsReportPath & udtEquipment.Name & ".docx")
                End If

                ' If a record had no picture, the name is empty and the path is just the folder,
                ' which File.Exists reports as absent, so nothing is deleted.
                If IO.File.Exists(sImagePath & sImage1) Then
                    Kill(sImagePath & sImage1)
                End If

                If IO.File.Exists(sImagePath & sImage2) Then
                    Kill(sImagePath & sImage2)
                End If

            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' Disposes this form, saves view settings and returns to the welcome form inside the main
    ''' window.
    ''' </summary>
    Private Sub btnDone_Click(sender As System.Object, e As System.EventArgs) Handles btnDone.ItemClick

        Dispose()

        ' The active-only view is turned back to show-all before the settings are written, so it
        ' is never the saved view.
        If udtShow.ShowView = "Show Active Only" Then udtShow.ShowView = "Show All"

        'save settings
        UpdateSettings()

        'load welcome
        frmWelcome.MdiParent = frmMain

        frmWelcome.Show()

    End Sub

    ''' <summary>
    ''' A single click only records which node was chosen; the node's Tag, not its text, supplies
    ''' the record name.
    ''' </summary>
    Private Sub tvEquipment_NodeMouseClick(sender As System.Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvEquipment.NodeMouseClick

        If bIsLoading Then Return

        'reset
        udtEquipment.Name = String.Empty
        udtEquipment.Name = e.Node.Tag.ToString

    End Sub

    ''' <summary>
    ''' Opens the record behind a double-clicked node and then applies the saved expand setting to
    ''' the tree again.
    ''' </summary>
    Private Sub tvEquipment_NodeMouseDoubleClick(sender As System.Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvEquipment.NodeMouseDoubleClick

        If bIsLoading Then Return

        'clear
        udtEquipment.Name = String.Empty

        'use this event to capture node name instead of node text since it is unique; node text may not be unique
        udtEquipment.Name = e.Node.Tag.ToString

        'if node has children then open record; otherwise, don't do anything because group heading was clicked
        If udtEquipment.Name <> String.Empty Then

            OpenEquipmentRecord()

        End If

        If udtShow.TreeExpand = True Then
            tvEquipment.ExpandAll()
        End If

    End Sub

    ''' <summary>
    ''' The checkbox state is kept in udtShow.TreeExpand, which UpdateSettings writes out when the
    ''' form is closed with Done.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading Then Return

        udtShow.TreeExpand = chkExpand.Checked
        Select Case udtShow.TreeExpand

            Case True
                tvEquipment.ExpandAll()

            Case False
                tvEquipment.CollapseAll()

        End Select

    End Sub

    Private Sub btnVendors_Click(sender As System.Object, e As System.EventArgs) Handles btnVendors.Click

        frmVendors.ShowDialog()

    End Sub

    ''' <summary>
    ''' Blanks every editor, both pictures and the record fields of udtEquipment, along with the
    ''' report name and footer. udtEquipment.Name and DatePurchased are left as they are, which the
    ''' delete handler relies on for the report file names.
    ''' </summary>
    Private Sub ClearEquipmentRecord()

        Try

            'clear report specific info
            gsReportName = ""
            gsFooter = ""

            'clear controls
            txtName.Text = String.Empty
            txtStorage.Text = String.Empty
            cboType.Text = String.Empty
            txtMfg.Text = String.Empty
            txtModel.Text = String.Empty
            txtSerialNum.Text = String.Empty
            txtWarranty.Text = String.Empty
            txtDescription.Text = String.Empty
            txtAccessories.Text = String.Empty
            txtDimensions.Text = String.Empty
            rtfNotes.Text = String.Empty
            cboVendors.Text = String.Empty
            txtPrice.Text = String.Empty
            txtQtyBought.Text = String.Empty
            txtQtyLeft.Text = String.Empty
            ' The date resets to today rather than to an empty value.
            dtPicker1.DateTime = Today
            picPhoto1.Image = Nothing
            picPhoto2.Image = Nothing

            'clear dataset
            udtEquipment.Storage = String.Empty
            udtEquipment.Type = String.Empty
            udtEquipment.Mfg = String.Empty
            udtEquipment.Model = String.Empty
            udtEquipment.Serial = String.Empty
            udtEquipment.Warranty = String.Empty
            udtEquipment.Description = String.Empty
            udtEquipment.Dimensions = String.Empty
            udtEquipment.Accessories = String.Empty
            udtEquipment.Notes = String.Empty
            udtEquipment.Source = String.Empty
            udtEquipment.Price = "0"
            udtEquipment.Quantity = "0"
            udtEquipment.QtyLeft = "0"
            udtEquipment.Image1 = String.Empty
            udtEquipment.Image2 = String.Empty

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Changing either filter combo stores the choice in udtShow and rebuilds the tree with it.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading Then Return
        udtShow.ShowView = cboShowView.Text
        LoadEquipmentListBox()

    End Sub

    Private Sub cboShowType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboShowType.SelectedIndexChanged

        If bIsLoading Then Return
        udtShow.ShowType = cboShowType.Text
        LoadEquipmentListBox()

    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboVendors.SelectedIndexChanged
        If bIsLoading Then Return
        udtEquipment.Source = cboVendors.Text
    End Sub

    Private Sub dtPicker1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles dtPicker1.EditValueChanged
        If bIsLoading Then Return
        udtEquipment.DatePurchased = CStr(dtPicker1.EditValue)
    End Sub

    ''' <summary>
    ''' The sanitized type is written back into the combo so the text shown matches what will be
    ''' stored.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboType.SelectedIndexChanged

        If bIsLoading Then Return

        udtEquipment.Type = ReplaceInvalidSearchChars(cboType.Text)
        cboType.Text = udtEquipment.Type

    End Sub

    ''' <summary>
    ''' Adds the typed type to the stored type list unless CheckForEquipmentTypeRecord already finds
    ''' it; the empty Then branch means an existing type is left unchanged.
    ''' </summary>
    Private Sub btnAddType_Click(sender As System.Object, e As System.EventArgs) Handles btnAddType.Click

        Try

            'type
            If cboType.Text = String.Empty Then
                sMsg = "Please enter equipment type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            udtEquipment.Type = ReplaceInvalidSearchChars(cboType.Text)
            cboType.Text = udtEquipment.Type

            If CheckForEquipmentTypeRecord() Then
            Else
                SaveEquipmentTypeRecord()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnDeleteType_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteType.Click

        'make sure that user has selected a type to delete
        If cboType.Text = String.Empty Then
            sMsg = "Please select equipment type."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Return
        End If

        ' The prompt shows udtEquipment.Type, the value last sanitized from the combo, rather than
        ' the combo's current text.
        sMsg = "This command CANNOT be undone.  Delete equipment type " & udtEquipment.Type & "?"
        iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)

        If iResponse = 2 Then
            DeleteEquipmentTypeRecord()
        End If

    End Sub

    ''' <summary>
    ''' Shared by both picture-open buttons; each button's Tag (1 or 2) picks which picture slot
    ''' OpenImage fills.
    ''' </summary>
    Private Sub btnPicOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click

        Dim sFileName As String
        Dim sFileExtension As String

        Dim iPicButton As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        Try

            If txtName.Text = String.Empty Then
                sMsg = "Please enter equipment name."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            Else
                ' Here the name is taken as typed, without the ReplaceInvalidSearchChars step that
                ' Save applies.
                udtEquipment.Name = txtName.Text
            End If

            CD1.DefaultExt = ".png"
            ' The first filter entry is "All Files", so any file can be picked;
            ' IsFileExtensionValid does the real check afterwards.
            CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = String.Empty

            If CD1.ShowDialog = Windows.Forms.DialogResult.OK Then

                sFileName = CD1.FileName
                sFileExtension = GetFileExtension(sFileName)

                'if not a valid image file then exit sub
                If IsFileExtensionValid(sFileName) Then
                    OpenImage(sFileName, sFileExtension, iPicButton)

                    '2-17-2022
                    'bug fix
                    Select Case iPicButton
                        Case 1
                            btnPicZoom1.Enabled = True
                        Case 2
                            btnPicZoom2.Enabled = True
                    End Select
                Else
                    sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Return
                End If

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Removes the picture from one slot: it clears the box, deletes the image file when possible,
    ''' blanks the stored name and disables that slot's zoom button.
    ''' </summary>
    Private Sub btnPicClear_Click(sender As System.Object, e As System.EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click

        Dim iPicButton As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        Try

            Select Case iPicButton

                Case 1
                    Dim sFileName As String = sImagePath & udtEquipment.Image1
                    picPhoto1.Image = Nothing

                    ' The file is only deleted when it exists and FileInUse reports it free;
                    ' because And does not short-circuit, FileInUse is called even when the file
                    ' is absent. The stored name is cleared in either case.
                    If IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
                        Kill(sFileName)
                    End If
                    udtEquipment.Image1 = String.Empty
                    btnPicZoom1.Enabled = False

                Case 2
                    Dim sFileName As String = sImagePath & udtEquipment.Image2
                    picPhoto2.Image = Nothing

                    If IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
                        Kill(sFileName)
                    End If
                    udtEquipment.Image2 = String.Empty
                    btnPicZoom2.Enabled = False

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' giImageClicked tells frmFullSize which slot, 1 or 2, to show.
    ''' </summary>
    Private Sub btnFullSize_Click(sender As System.Object, e As System.EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click

        Dim iPicButton As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        giImageClicked = iPicButton
        frmFullSize.Show()

    End Sub

    Private Sub btnPaste_Click(sender As System.Object, e As System.EventArgs) Handles btnPaste.Click
        ' Pasting replaces the whole notes text instead of inserting at the caret.
        rtfNotes.Text = Clipboard.GetText
    End Sub

    Private Sub btnClearNotes_Click(sender As System.Object, e As System.EventArgs) Handles btnClearNotes.Click
        rtfNotes.Text = String.Empty
    End Sub

    Private Sub btnCopyNotes_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyNotes.Click
        ' Clipboard.SetText throws on an empty string, so copying is skipped when the notes are
        ' blank.
        If rtfNotes.Text <> String.Empty Then
            Clipboard.SetText(rtfNotes.Text)
        End If
    End Sub

    ''' <summary>
    ''' The clicked item's Tag sets the report type. For example, Tag 1 sets the footer to "Active "
    ''' plus gsStashType, and Tag 0 needs bRecordSaved. Other tags go straight to the report.
    ''' </summary>
    Private Sub btnReports_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick, btnPrintAll.ItemClick, btnPrintBlank.ItemClick

        Dim iReportType As Integer = CInt(e.Item.Tag)

        Try

            Select Case iReportType
                Case 1
                    gsFooter = "Active " & gsStashType
                Case 0
                    If Not bRecordSaved Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Return
                    End If
            End Select

            'populate report datasets
            giReportType = iReportType
            LoadSummaries()
            Me.Dispose()

            ' The wait cursor is set on the main window because this form has already been
            ' disposed.
            frmMain.Cursor = System.Windows.Forms.Cursors.WaitCursor
            frmReport.MdiParent = frmMain
            frmReport.Show()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub tabMain_Click(sender As Object, e As TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged

        ' Summaries are rebuilt only when the second tab page (index 1) becomes selected, so it
        ' shows current totals.
        If e.Page Is tabMain.TabPages.Item(1) Then
            LoadSummaries()
        End If

    End Sub

End Class
