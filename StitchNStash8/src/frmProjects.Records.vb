' Lets the user browse, edit, save and delete sewing project records, with up to four photos each,
' and opens the report, help, full-size photo and welcome forms from this one. The form and its
' handlers share the module-level udtProject structure. A tree click puts a record's name into
' udtProject. OpenProjectRecord then clears the form, reads the row into udtProject and copies it
' into the controls. btnSave_Click works the other way, from the controls into udtProject and then
' to storage. Most change handlers do nothing while bIsLoading is set, so controls being filled in
' bulk are not copied back into udtProject.
Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab

Partial Public Class frmProjects
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Subroutines"

    ''' <summary>
    ''' Displays the record named by udtProject.Name and marks it saved, which the single-record
    ''' report needs before it will run.
    ''' </summary>
    Private Sub OpenProjectRecord()

        Try

            ' The name comes only from a tree click, so an empty name means nothing is selected
            ' yet.
            If udtProject.Name = String.Empty Then

                sMsg = "Please select a project record to load."
                CustomBox(sMsg, eMessageBoxButtons.OK)

                Exit Sub

            End If

            ' ClearProjectRecord resets every udtProject field except Name and Active. The name
            ' survives the clearing, so LoadProjectRecord can still find the row, and the values
            ' copied below are the ones it loaded.
            ClearProjectRecord()

            LoadProjectRecord()

            chkProjectActive.Checked = udtProject.Active

            txtName.Text = udtProject.Name
            cboType.Text = udtProject.Type
            cboPattern.Text = udtProject.Pattern
            dtPicker1.Text = udtProject.Start
            dtPicker2.Text = udtProject.Finish
            txtSize.Text = udtProject.ProjectSize
            cboFabric1.Text = udtProject.Fabric1
            cboFabric2.Text = udtProject.Fabric2
            txtColor.Text = udtProject.Color
            txtCost.Text = udtProject.Cost
            txtInspiration.Text = udtProject.Inspiration
            txtDescription.Text = udtProject.Description
            txtEmbellishment.Text = udtProject.Embellishment
            rtfNotes.Text = udtProject.Notes

            ' Each stored image value is a file name joined to sImagePath. If a file name is blank
            ' or the file is missing, that photo box stays empty and its zoom button stays
            ' disabled, as ClearProjectRecord left them.
            If udtProject.Image1 <> String.Empty Then

                GetReportsFilePath(sImagePath)

                If File.Exists(sImagePath & udtProject.Image1) Then

                    picPhoto1.Image = LoadImageFile(sImagePath & udtProject.Image1)
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom1.Enabled = True

                End If

            End If

            If udtProject.Image2 <> String.Empty Then

                GetReportsFilePath(sImagePath)

                If File.Exists(sImagePath & udtProject.Image2) Then

                    picPhoto2.Image = LoadImageFile(sImagePath & udtProject.Image2)
                    picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom2.Enabled = True

                End If

            End If

            If udtProject.Image3 <> String.Empty Then

                GetReportsFilePath(sImagePath)

                If File.Exists(sImagePath & udtProject.Image3) Then

                    picPhoto3.Image = LoadImageFile(sImagePath & udtProject.Image3)
                    picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom3.Enabled = True

                End If

            End If

            If udtProject.Image4 <> String.Empty Then

                GetReportsFilePath(sImagePath)

                If File.Exists(sImagePath & udtProject.Image4) Then

                    picPhoto4.Image = LoadImageFile(sImagePath & udtProject.Image4)
                    picPhoto4.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom4.Enabled = True

                End If

            End If

            LoadSummaries()

            ' A report of type 0 is refused until this flag is set, here or by a save.
            bRecordSaved = True

        Catch ex As Exception

            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

#End Region

#Region "Click Events"

    ''' <summary>
    ''' Validates the form, copies its controls into udtProject, then inserts or updates the record
    ''' and refreshes the tree and summaries.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ItemClick

        Try

            ' In evaluation mode, saving stops once the stored project count equals three.
            If gbRetailMode = False Then

                If GetProjectsRecordCount() = 3 Then

                    sMsg = "This program is running in evaluation mode.  You may not save more than three project records."
                    CustomBox(sMsg, eMessageBoxButtons.OK)

                    Exit Sub

                End If

            End If

            ' Fields are reset to their defaults first (empty, or "0" for Fabric2, Cost, Color and
            ' Inspiration), so a blank control saves the default instead of a value left from the
            ' previous record. Image1 to Image4 are not reset, so the photo file names already
            ' held are saved with the record.
            udtProject.Name = String.Empty
            udtProject.Type = String.Empty
            udtProject.Pattern = String.Empty
            udtProject.ProjectSize = String.Empty
            udtProject.Start = String.Empty
            udtProject.Finish = String.Empty
            udtProject.ProjectSize = String.Empty
            udtProject.Fabric1 = String.Empty
            udtProject.Fabric2 = "0"
            udtProject.Cost = "0"
            udtProject.Color = "0"
            udtProject.Inspiration = "0"
            udtProject.Embellishment = String.Empty
            udtProject.Description = String.Empty
            udtProject.Notes = String.Empty

            ' Name and type are the only required fields, and both pass through
            ' ReplaceInvalidSearchChars. The other fields are copied as typed, and some are
            ' trimmed.
            If txtName.Text = String.Empty Then

                sMsg = "Please enter project name."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                txtName.Focus()

                Exit Sub

            Else

                udtProject.Name = ReplaceInvalidSearchChars(txtName.Text)

            End If

            If cboType.Text = String.Empty Then

                sMsg = "Please enter project type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboType.Focus()

                Exit Sub

            Else

                udtProject.Type = ReplaceInvalidSearchChars(cboType.Text)

            End If

            If dtPicker1.Text <> String.Empty Then udtProject.Start = dtPicker1.Text
            If dtPicker2.Text <> String.Empty Then udtProject.Finish = dtPicker2.Text
            If cboPattern.Text <> String.Empty Then udtProject.Pattern = cboPattern.Text
            If txtSize.Text <> String.Empty Then udtProject.ProjectSize = txtSize.Text
            If cboFabric1.Text <> String.Empty Then udtProject.Fabric1 = Trim(cboFabric1.Text)
            If cboFabric2.Text <> String.Empty Then udtProject.Fabric2 = Trim(cboFabric2.Text)
            If txtColor.Text <> String.Empty Then udtProject.Color = txtColor.Text
            If txtCost.Text <> String.Empty Then udtProject.Cost = txtCost.Text
            If txtInspiration.Text <> String.Empty Then udtProject.Inspiration = txtInspiration.Text
            If txtDescription.Text <> String.Empty Then udtProject.Description = Trim(txtDescription.Text)
            If txtEmbellishment.Text <> String.Empty Then udtProject.Embellishment = txtEmbellishment.Text
            If rtfNotes.Text <> String.Empty Then udtProject.Notes = rtfNotes.Text

            ' Whether the record already exists decides between an update and an insert.
            If CheckForProjectRecord() Then

                UpdateProjectRecord()

            Else

                SaveProjectRecord()

            End If

            LoadProjectsListBox()

            LoadSummaries()

            bRecordSaved = True

        Catch ex As Exception

            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Does nothing until a tree node has set the project name.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpen.ItemClick

        If udtProject.Name <> String.Empty Then OpenProjectRecord()

    End Sub

    ''' <summary>
    ''' Report files are found by project name and photos by their file names, so the record is
    ''' cleared only after its files are deleted.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick

        Try

            sMsg = "This command CANNOT be undone.  Delete project record " & udtProject.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)

            If iResponse = 2 Then

                ' A tree click sets only the name, so the selected record's row is read first.
                If CheckForProjectRecord() Then LoadProjectRecord()
                DeleteProjectRecord()

                ' Each File.Exists test comes before Kill, which raises an error when the file
                ' does not exist, so a missing report or photo does not stop the later deletions.
                If File.Exists(gsReportPath & udtProject.Name & ".pdf") Then
                    Kill(gsReportPath & udtProject.Name & ".pdf")
                End If

                If File.Exists(gsReportPath & udtProject.Name & ".docx") Then
                    Kill(gsReportPath & udtProject.Name & ".docx")
                End If

                If File.Exists(sImagePath & udtProject.Image1) Then
                    Kill(sImagePath & udtProject.Image1)
                End If

                If File.Exists(sImagePath & udtProject.Image2) Then
                    Kill(sImagePath & udtProject.Image2)
                End If

                If File.Exists(sImagePath & udtProject.Image3) Then
                    Kill(sImagePath & udtProject.Image3)
                End If

                If File.Exists(sImagePath & udtProject.Image4) Then
                    Kill(sImagePath & udtProject.Image4)
                End If

                ClearProjectRecord()

            End If

        Catch ex As Exception

            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    ''' <summary>
    ''' Closes the form and returns to the welcome screen inside frmMain.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.ItemClick

        Dispose()

        ' "Show Active Only" is changed to "Show All" before UpdateSettings runs, so that filter
        ' is never the view handed on from here.
        If udtShow.ShowView = "Show Active Only" Then
            udtShow.ShowView = "Show All"
        End If

        UpdateSettings()

        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

    ''' <summary>
    ''' A single click only selects: the node's Tag becomes the project name for Open, Delete and
    ''' OpenProjectRecord.
    ''' </summary>
    Private Sub tvProjects_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvProjects.NodeMouseClick

        If bIsLoading = False Then

            udtProject.Name = String.Empty
            udtProject.Name = e.Node.Tag.ToString

        End If

    End Sub

    ''' <summary>
    ''' A double click selects and opens in one step. The tree is expanded again afterwards when the
    ''' user's expand setting is on.
    ''' </summary>
    Private Sub tvProjects_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvProjects.NodeMouseDoubleClick

        If bIsLoading = False Then

            udtProject.Name = String.Empty
            udtProject.Name = e.Node.Tag.ToString
            If udtProject.Name <> String.Empty Then OpenProjectRecord()
            If udtShow.TreeExpand = True Then tvProjects.ExpandAll()

        End If

    End Sub

    ''' <summary>
    ''' Stores the expand preference in udtShow and applies it to the tree at once.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading = False Then

            udtShow.TreeExpand = chkExpand.Checked

            Select Case udtShow.TreeExpand

                Case True

                    tvProjects.ExpandAll()

                Case False

                    tvProjects.CollapseAll()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Empties every control, photo box and report setting. It also resets udtProject to the same
    ''' defaults btnSave_Click uses and blanks the four image names. Name and Active are left alone,
    ''' which OpenProjectRecord depends on.
    ''' </summary>
    Private Sub ClearProjectRecord()

        Try

            gsReportName = ""
            gsFooter = ""
            txtName.Text = String.Empty
            cboType.Text = String.Empty
            cboPattern.Text = String.Empty
            dtPicker1.Text = String.Empty
            dtPicker2.Text = String.Empty
            cboFabric1.Text = String.Empty
            cboFabric2.Text = String.Empty
            txtColor.Text = String.Empty
            txtCost.Text = String.Empty
            txtInspiration.Text = String.Empty
            txtEmbellishment.Text = String.Empty
            txtSize.Text = String.Empty
            txtDescription.Text = String.Empty
            rtfNotes.Text = String.Empty
            btnPicZoom1.Enabled = False
            btnPicZoom2.Enabled = False
            btnPicZoom3.Enabled = False
            btnPicZoom4.Enabled = False
            picPhoto1.Image = Nothing
            picPhoto2.Image = Nothing
            picPhoto3.Image = Nothing
            picPhoto4.Image = Nothing

            udtProject.Type = String.Empty
            udtProject.Pattern = String.Empty
            udtProject.ProjectSize = String.Empty
            udtProject.Start = String.Empty
            udtProject.Finish = String.Empty
            udtProject.ProjectSize = String.Empty
            udtProject.Fabric1 = String.Empty
            udtProject.Fabric2 = "0"
            udtProject.Cost = "0"
            udtProject.Color = "0"
            udtProject.Inspiration = "0"
            udtProject.Embellishment = String.Empty
            udtProject.Description = String.Empty
            udtProject.Notes = String.Empty
            udtProject.Image1 = String.Empty
            udtProject.Image2 = String.Empty
            udtProject.Image3 = String.Empty
            udtProject.Image4 = String.Empty

        Catch ex As Exception

            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Stores the view filter and rebuilds the tree with it.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading = False Then

            udtShow.ShowView = cboShowView.Text
            LoadProjectsListBox()

        End If

    End Sub

    ''' <summary>
    ''' Stores the type filter and rebuilds the tree with it.
    ''' </summary>
    Private Sub cboShowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowType.SelectedIndexChanged

        If bIsLoading = False Then

            udtShow.ShowType = cboShowType.Text
            LoadProjectsListBox()

        End If

    End Sub

    ''' <summary>
    ''' The selection handlers below copy the chosen value into udtProject straight away, not
    ''' waiting for a save.
    ''' </summary>
    Private Sub cboPattern_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPattern.SelectedIndexChanged

        If bIsLoading = False Then udtProject.Pattern = cboPattern.Text

    End Sub

    Private Sub dtPicker1_EditValueChanged(sender As Object, e As EventArgs) Handles dtPicker1.EditValueChanged

        If bIsLoading = False Then udtProject.Start = CStr(dtPicker1.EditValue)

    End Sub

    Private Sub dtPicker2_EditValueChanged(sender As Object, e As EventArgs) Handles dtPicker2.EditValueChanged

        If bIsLoading = False Then udtProject.Finish = CStr(dtPicker2.EditValue)

    End Sub

    ''' <summary>
    ''' The cleaned type is written back to the box, so the user sees the same text that will be
    ''' stored and searched.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged

        If bIsLoading = False Then

            udtProject.Type = ReplaceInvalidSearchChars(cboType.Text)
            cboType.Text = udtProject.Type

        End If

    End Sub

    Private Sub cboFabric1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFabric1.SelectedIndexChanged

        If bIsLoading = False Then udtProject.Fabric1 = cboFabric1.Text

    End Sub

    Private Sub cboFabric2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFabric2.SelectedIndexChanged

        If bIsLoading = False Then udtProject.Fabric2 = cboFabric2.Text

    End Sub

    ''' <summary>
    ''' Adds the typed project type to the type list after cleaning it.
    ''' </summary>
    Private Sub btnAddType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click
        Try

            If cboType.Text = String.Empty Then
                sMsg = "Please enter project type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub

            Else

                udtProject.Type = ReplaceInvalidSearchChars(cboType.Text)
                cboType.Text = udtProject.Type

            End If

            ' The existence check keeps a type from being stored twice.
            If Not CheckForProjectTypeRecord() Then SaveProjectTypeRecord()

        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a project type after confirmation. The prompt names udtProject.Type, which the type
    ''' box handlers keep in step with the box.
    ''' </summary>
    Private Sub btnDeleteType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click
        Try

            If cboType.Text = String.Empty Then
                sMsg = "Please select project type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If

            sMsg = "This command CANNOT be undone.  Delete project type " & udtProject.Type & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' CustomBox returns 2 for the confirming answer.
            If iResponse = 2 Then
                DeleteProjectTypeRecord()
            End If

        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the four photo "open" buttons. The button's Tag (1 to 4) picks the photo slot, and
    ''' the same number picks which zoom button to enable.
    ''' </summary>
    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click, btnPicOpen3.Click, btnPicOpen4.Click

        Dim sFilePath As String
        Dim sExt As String
        Dim iTag As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        If txtName.Text = String.Empty Then

            sMsg = "Please enter a project name."
            CustomBox(sMsg, eMessageBoxButtons.OK)

            Exit Sub

        Else

            Try

                ' udtProject.Name is set from the name box so it matches the typed name before
                ' OpenImage runs.
                udtProject.Name = txtName.Text

                ' FileName is cleared so the dialog does not show the last file chosen. The filter
                ' offers "All Files" first, so the chosen extension is checked below.
                CD1.DefaultExt = ".png"
                CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
                CD1.AddExtension = True
                CD1.FileName = String.Empty

                If CD1.ShowDialog = DialogResult.OK Then
                    sFilePath = CD1.FileName
                    sExt = GetFileExtension(sFilePath)

                    If IsFileExtensionValid(sFilePath) Then
                        OpenImage(sFilePath, sExt, iTag)

                        ' A Tag outside 1 to 4 leaves every zoom button unchanged.
                        Select Case iTag

                            Case 1

                                btnPicZoom1.Enabled = True

                            Case 2

                                btnPicZoom2.Enabled = True

                            Case 3

                                btnPicZoom3.Enabled = True

                            Case 4

                                btnPicZoom4.Enabled = True

                        End Select

                    Else
                        sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                    End If

                End If

            Catch ex As Exception

                Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Shared by the four photo "clear" buttons and picked by Tag like the open buttons. The slot
    ''' is always emptied in the form and in udtProject, but its file is deleted from disk only if
    ''' it exists and FileInUse reports it free.
    ''' </summary>
    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click, btnPicClear3.Click, btnPicClear4.Click

        Dim iTag As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        Try

            Dim sFile As String

            Select Case iTag

                Case 1

                    sFile = sImagePath & udtProject.Image1
                    picPhoto1.Image = Nothing
                    If File.Exists(sFile) And Not FileInUse(sFile) Then Kill(sFile)
                    udtProject.Image1 = String.Empty
                    btnPicZoom1.Enabled = False

                Case 2

                    sFile = sImagePath & udtProject.Image2
                    picPhoto2.Image = Nothing
                    If File.Exists(sFile) And Not FileInUse(sFile) Then Kill(sFile)
                    udtProject.Image2 = String.Empty
                    btnPicZoom2.Enabled = False

                Case 3

                    sFile = sImagePath & udtProject.Image3
                    picPhoto3.Image = Nothing
                    If File.Exists(sFile) And Not FileInUse(sFile) Then Kill(sFile)
                    udtProject.Image3 = String.Empty
                    btnPicZoom3.Enabled = False

                Case 4

                    sFile = sImagePath & udtProject.Image4
                    picPhoto4.Image = Nothing
                    If File.Exists(sFile) And Not FileInUse(sFile) Then Kill(sFile)
                    udtProject.Image4 = String.Empty
                    btnPicZoom4.Enabled = False

            End Select

        Catch ex As Exception

            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' giImageClicked tells frmFullSize which of the four photos to show. It must be set before the
    ''' modal dialog opens.
    ''' </summary>
    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click, btnPicZoom3.Click, btnPicZoom4.Click

        Dim iTag As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
        giImageClicked = iTag

        frmFullSize.ShowDialog()

    End Sub

    ''' <summary>
    ''' Replaces the notes with the clipboard text, not inserting it at the cursor.
    ''' </summary>
    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click

        rtfNotes.Text = Clipboard.GetText

    End Sub

    Private Sub btnClearNotes_Click(sender As Object, e As EventArgs) Handles btnClearNotes.Click
        rtfNotes.Text = String.Empty
    End Sub

    Private Sub btnCopyNotes_Click(sender As Object, e As EventArgs) Handles btnCopyNotes.Click
        ' Clipboard.SetText raises an error for an empty string, so nothing is copied when the
        ' notes are blank.
        If rtfNotes.Text <> String.Empty Then Clipboard.SetText(rtfNotes.Text)
    End Sub

    ''' <summary>
    ''' Shared by the three report buttons, whose item Tag becomes giReportType for frmReport.
    ''' </summary>
    Private Sub btnReports_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnPrint.ItemClick, btnPrintAll.ItemClick, btnPrintBlank.ItemClick

        Dim iType As Integer = CInt(e.Item.Tag)

        Try

            ' Type 1 sets a footer naming the active stash type. Type 0 needs a loaded or saved
            ' record. Any other type goes straight on.
            Select Case iType

                Case 1

                    gsFooter = "Active " & gsStashType

                Case 0

                    If bRecordSaved = False Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)

                        Exit Sub

                    End If

            End Select

            giReportType = iType

            ' Summaries are recalculated before this form is disposed and the report form opens
            ' inside frmMain, with a wait cursor shown meanwhile.
            LoadSummaries()
            Dispose()
            frmMain.Cursor = Cursors.WaitCursor
            frmReport.MdiParent = frmMain
            frmReport.Show()

        Catch ex As Exception

            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Summaries are recalculated only when the second tab page (index 1) is selected.
    ''' </summary>
    Private Sub tabMain_Click(sender As Object, e As TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged

        If e.Page Is tabMain.TabPages(1) Then LoadSummaries()

    End Sub

#End Region

End Class
