Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

#Region "ribbon"

    ''' <summary>
    ''' Shows the record named by udtEmbroidery.Name. It clears the screen, loads the row into
    ''' udtEmbroidery and copies each field to its control. It then fills the colour swatches from
    ''' the linked colour set, shows the photos that still exist and loads the summaries. Both
    ''' btnOpen and the tree double-click set Name and check it before calling.
    ''' </summary>
    Private Sub OpenEmbroideryRecord()
        Try

            ' With no name, nothing is cleared or loaded and bRecordSaved is left as it was.
            If udtEmbroidery.Name = String.Empty Then
                sMsg = "Please select an embroidery record to load."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            Else
                ' Cleared before it is loaded, because ClearEmbroideryRecord blanks Image1, Image2
                ' and ColorName. Name is kept, so it still keys the load.
                ClearEmbroideryRecord()
                LoadEmbroideryRecord()
            End If

            ' From here on, the controls show only what LoadEmbroideryRecord put into
            ' udtEmbroidery. The clear does not reset Active, so its value is whatever the load
            ' left.
            chkEmbroideryActive.Checked = udtEmbroidery.Active

            txtName.Text = udtEmbroidery.Name
            cboCategory.Text = udtEmbroidery.Category
            cboCompany.Text = udtEmbroidery.Company
            cboColorFamily.Text = udtEmbroidery.ColorFamily
            txtArtist.Text = udtEmbroidery.Artist
            txtDescription.Text = udtEmbroidery.Description
            ' StitchCount, Dimensions and the other text fields are strings, so they go into the
            ' boxes unchanged.
            txtStitchCount.Text = udtEmbroidery.StitchCount
            txtFormats.Text = udtEmbroidery.Formats
            txtDimensions.Text = udtEmbroidery.Dimensions
            txtColorStops.Text = udtEmbroidery.ColorStops
            txtColors.Text = udtEmbroidery.Colors
            txtNotes.Text = udtEmbroidery.Notes
            cboVendors.Text = udtEmbroidery.Source

            Dim iCount As Integer
            ' ColorName links the record to a saved colour set. udtColor.Name is set before
            ' LoadColorRecord runs, and the set then supplies the NumColors and Color values read
            ' below.
            If udtEmbroidery.ColorName <> String.Empty Then
                udtColor.Name = udtEmbroidery.ColorName
                LoadColorRecord()
                ' Only the first NumColors swatches are set; the rest stay white from the clear.
                For iCount = 0 To udtColor.NumColors - 1
                    ' Swatches are indexed from 0, so NumColors 4 fills picColors 0 to 3, and
                    ' NumColors 0 runs no pass.
                    picColors(iCount).BackColor = udtColor.Color(iCount)
                Next iCount
            Else
                ' With no colour set, all ten swatches go white and udtColor is emptied, so the
                ' previous record's colour set is not left in udtColor.
                For iCount = 0 To 9
                    picColors(iCount).BackColor = Color.White
                Next iCount
                udtColor.Name = String.Empty
                udtColor.NumColors = 0
            End If

            ' Both colour buttons are enabled once a record has been opened, whether or not it has
            ' colours.
            btnClearColors.Enabled = True
            btnColors.Enabled = True

            ' A photo is shown only if its file still exists; otherwise its zoom button stays off.
            GetReportsFilePath(sImagePath)
            ' Image1 and Image2 hold file names relative to the folder in sImagePath. AndAlso
            ' skips File.Exists when the name is empty.
            If udtEmbroidery.Image1 <> String.Empty AndAlso File.Exists(sImagePath & udtEmbroidery.Image1) Then
                picPhoto1.Image = LoadImageFile(sImagePath & udtEmbroidery.Image1)
                picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom1.Enabled = True
            End If
            If udtEmbroidery.Image2 <> String.Empty AndAlso File.Exists(sImagePath & udtEmbroidery.Image2) Then
                picPhoto2.Image = LoadImageFile(sImagePath & udtEmbroidery.Image2)
                picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom2.Enabled = True
            End If

            LoadSummaries()
            ' A freshly loaded record counts as saved until something changes it.
            bRecordSaved = True

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the screen and writes udtEmbroidery to the database. The evaluation limit is
    ''' checked first, then Name, Category and Company are required in that order, the optional
    ''' boxes are trimmed in, and the record is updated or inserted by name. The tree and summaries
    ''' are rebuilt afterwards.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ItemClick
        Try

            ' The limit check runs before the lookup by name, so with three records stored even a
            ' save to one of them is refused.
            If Not gbRetailMode Then
                ' As in the sibling screens, three stored records refuse any further save.
                If GetEmbroideryRecordCount() = 3 Then
                    sMsg = "This program is running in evaluation mode.  You may not save more than three embroidery records."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            ' Optional fields are reset before the controls are read, so a blank box stores ""
            ' rather than a value left from the last opened record. Name, ColorFamily, ColorName,
            ' Price, Image1, Image2 and Active carry over from the open record and their handlers.
            udtEmbroidery.Category = String.Empty
            udtEmbroidery.Company = String.Empty
            udtEmbroidery.Artist = String.Empty
            udtEmbroidery.Description = String.Empty
            udtEmbroidery.Colors = String.Empty
            udtEmbroidery.Dimensions = String.Empty
            udtEmbroidery.StitchCount = String.Empty
            udtEmbroidery.ColorStops = String.Empty
            udtEmbroidery.Formats = String.Empty
            udtEmbroidery.Source = String.Empty
            udtEmbroidery.Notes = String.Empty

            ' The optional fields were already blanked above. A save that stops here therefore
            ' leaves udtEmbroidery with those fields empty while the boxes still show their text.
            If txtName.Text = String.Empty Then
                sMsg = "Please enter embroidery name."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                txtName.Focus()
                Exit Sub
            Else
                ' Name is taken from the box, so changing the name and saving looks up the new
                ' name. When no record matches, a new one is inserted and the old one stays.
                udtEmbroidery.Name = ReplaceInvalidSearchChars(txtName.Text)
            End If

            If cboCategory.Text = String.Empty Then
                sMsg = "Please enter a category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboCategory.Focus()
                Exit Sub
            Else
                udtEmbroidery.Category = ReplaceInvalidSearchChars(cboCategory.Text)
            End If

            If cboCompany.Text = String.Empty Then
                sMsg = "Please enter a company."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboCompany.Focus()
                Exit Sub
            Else
                udtEmbroidery.Company = ReplaceInvalidSearchChars(cboCompany.Text)
            End If

            ' Because of Trim, a box holding only spaces stores an empty string, the same as a
            ' blank box.
            If txtArtist.Text <> String.Empty Then udtEmbroidery.Artist = Trim(txtArtist.Text)
            If txtDescription.Text <> String.Empty Then udtEmbroidery.Description = Trim(txtDescription.Text)
            If txtColors.Text <> String.Empty Then udtEmbroidery.Colors = Trim(txtColors.Text)
            If txtDimensions.Text <> String.Empty Then udtEmbroidery.Dimensions = Trim(txtDimensions.Text)
            If txtStitchCount.Text <> String.Empty Then udtEmbroidery.StitchCount = Trim(txtStitchCount.Text)
            If txtColorStops.Text <> String.Empty Then udtEmbroidery.ColorStops = Trim(txtColorStops.Text)
            If txtFormats.Text <> String.Empty Then udtEmbroidery.Formats = Trim(txtFormats.Text)
            If txtNotes.Text <> String.Empty Then udtEmbroidery.Notes = Trim(txtNotes.Text)
            ' Vendor text is stored as typed, without Trim or ReplaceInvalidSearchChars.
            If cboVendors.Text <> String.Empty Then udtEmbroidery.Source = cboVendors.Text

            ' An existing record with this name is updated; otherwise a new one is inserted.
            If CheckForEmbroideryRecord() Then
                UpdateEmbroideryRecord()
            Else
                SaveEmbroideryRecord()
            End If

            ' The tree is rebuilt so that a newly inserted name appears in it.
            LoadEmbroideryListBox()
            LoadSummaries()
            bRecordSaved = True

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpen.ItemClick
        ' With nothing selected, Open does nothing and shows no message.
        If udtEmbroidery.Name <> String.Empty Then OpenEmbroideryRecord()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick
        Try
            ' The prompt names udtEmbroidery.Name, which the last tree click or open set, not the
            ' text in txtName.
            sMsg = "This command CANNOT be undone.  Delete embroidery record " & udtEmbroidery.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' CustomBox returns 2 only for Yes. No and Esc both give 1, so either one leaves
            ' everything in place.
            If iResponse = 2 Then
                ' A tree click sets only the name, so the image names are read from the selected
                ' record's row, and copied before ClearEmbroideryRecord empties them.
                If CheckForEmbroideryRecord() Then LoadEmbroideryRecord()
                Dim sImage1 As String = udtEmbroidery.Image1
                Dim sImage2 As String = udtEmbroidery.Image2
                ' Delete and clear both work from udtEmbroidery.Name, which the clear keeps.
                DeleteEmbroideryRecord()
                ClearEmbroideryRecord()
                ' Name is kept by the clear, so it still keys the report files.
                GetReportsFilePath(sImagePath)
                ' Report files are named after the record, so each of the three formats is removed
                ' if one was made.
                If File.Exists(gsReportPath & udtEmbroidery.Name & ".html") Then Kill(gsReportPath & udtEmbroidery.Name & ".html")
                If File.Exists(gsReportPath & udtEmbroidery.Name & ".pdf") Then Kill(gsReportPath & udtEmbroidery.Name & ".pdf")
                If File.Exists(gsReportPath & udtEmbroidery.Name & ".docx") Then Kill(gsReportPath & udtEmbroidery.Name & ".docx")
                ' With no photo the path is only the folder, and File.Exists is False for a folder.
                If File.Exists(sImagePath & sImage1) Then Kill(sImagePath & sImage1)
                If File.Exists(sImagePath & sImage2) Then Kill(sImagePath & sImage2)
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.ItemClick
        ' Help opens without blocking, and BringToFront raises it if it is already open behind
        ' this form.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        ' The active-only view is not kept in the saved settings.
        If udtShow.ShowView = "Show Active Only" Then udtShow.ShowView = "Show All"
        UpdateSettings()
        ' The welcome screen is made a child of frmMain before it is shown, taking this screen's
        ' place.
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub

#End Region
#Region "Embroidery Tree Open"

    Private Sub tvEmbroidery_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvEmbroidery.NodeMouseClick
        ' Clicks fired while the tree is being filled are ignored.
        If Not bIsLoading Then
            ' The node Tag holds the record name. A single click only selects the record.
            udtEmbroidery.Name = String.Empty
            udtEmbroidery.Name = e.Node.Tag.ToString
        End If
    End Sub

    Private Sub tvEmbroidery_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvEmbroidery.NodeMouseDoubleClick
        If Not bIsLoading Then
            udtEmbroidery.Name = String.Empty
            udtEmbroidery.Name = e.Node.Tag.ToString

            If udtEmbroidery.Name <> String.Empty Then OpenEmbroideryRecord()

            ' A double-click also toggles the node, so the tree is expanded again when set so.
            If udtShow.TreeExpand Then tvEmbroidery.ExpandAll()
        End If
    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        ' The choice is kept in udtShow.TreeExpand, which the double-click handler also reads to
        ' re-expand the tree.
        If Not bIsLoading Then
            udtShow.TreeExpand = chkExpand.Checked
            Select Case udtShow.TreeExpand
                Case False : tvEmbroidery.CollapseAll()
                Case True : tvEmbroidery.ExpandAll()
            End Select
        End If
    End Sub

#End Region
#Region "vendors, colors"

    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click
        frmVendors.ShowDialog()
    End Sub

    Private Sub btnColors_Click(sender As Object, e As EventArgs) Handles btnColors.Click
        ' frmColors opens modally, so this screen waits until it is closed.
        frmColors.ShowDialog()
    End Sub

    Private Sub btnClearColors_Click(sender As Object, e As EventArgs) Handles btnClearColors.Click
        Try
            sMsg = "This command cannot be undone.  Clear colors?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' Only Yes returns 2, so No or Esc leaves the colours untouched.
            If iResponse <> 2 Then Exit Sub

            ' The changes stay in udtColor and the boxes; nothing in this handler writes the
            ' database.
            txtColors.Text = String.Empty
            ' Only the colour text, count and swatches are reset; udtColor.Name and
            ' udtEmbroidery.ColorName keep their values, as in the sibling screens.
            udtColor.NumColors = 0
            For iCount As Integer = 0 To 9
                picColors(iCount).BackColor = Color.White
                udtColor.Color(iCount) = Nothing
            Next iCount

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region
#Region "photos"

    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click
        Dim imageFilePath As String
        Dim sFileExtension As String
        Dim iIndex As Integer

        ' Tag is 1 or 2 and picks the photo slot.
        iIndex = CInt(DirectCast(sender, SimpleButton).Tag)
        ' The name check comes before the dialog, so no file can be picked for a nameless record.
        If txtName.Text = String.Empty Then
            sMsg = "Please enter an embroidery name."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        End If

        Try
            ' Name is copied from the box so that OpenImage runs with the typed name, even for a
            ' record not yet saved.
            udtEmbroidery.Name = txtName.Text

            ' The dialog is set up on every click. FileName is cleared so the last pick is not
            ' offered again, and with AddExtension a typed name that has no extension gets .png.
            CD1.DefaultExt = ".png"
            CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = String.Empty
            If CD1.ShowDialog() = DialogResult.OK Then
                imageFilePath = CD1.FileName
                sFileExtension = GetFileExtension(imageFilePath)
                ' The zoom button is enabled only after OpenImage returns. If OpenImage throws,
                ' the handler goes to GeneralError and zoom stays as it was.
                If IsFileExtensionValid(imageFilePath) Then
                    OpenImage(imageFilePath, sFileExtension, iIndex)
                    Select Case iIndex
                        Case 1 : btnPicZoom1.Enabled = True
                        Case 2 : btnPicZoom2.Enabled = True
                    End Select
                Else
                    sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                End If
            End If
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click
        Dim iIndex As Integer
        Dim sFullPath As String
        iIndex = CInt(DirectCast(sender, SimpleButton).Tag)

        Try
            ' sImagePath is refreshed before the file name is appended. When the slot is already
            ' empty, the path is only the folder, so no file is deleted.
            GetReportsFilePath(sImagePath)
            Select Case iIndex
                Case 1
                    sFullPath = sImagePath & udtEmbroidery.Image1
                    picPhoto1.Image = Nothing
                    ' A file in use stays on disk, but the record no longer points to it.
                    If File.Exists(sFullPath) And Not FileInUse(sFullPath) Then Kill(sFullPath)
                    ' Only udtEmbroidery and the screen change here; nothing in this handler
                    ' writes the database.
                    udtEmbroidery.Image1 = ""
                    btnPicZoom1.Enabled = False
                Case 2
                    sFullPath = sImagePath & udtEmbroidery.Image2
                    picPhoto2.Image = Nothing
                    If File.Exists(sFullPath) And Not FileInUse(sFullPath) Then Kill(sFullPath)
                    udtEmbroidery.Image2 = ""
                    btnPicZoom2.Enabled = False
            End Select
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click
        ' frmFullSize learns which photo to enlarge from this global.
        giImageClicked = CInt(DirectCast(sender, SimpleButton).Tag)
        frmFullSize.ShowDialog()
    End Sub

#End Region
#Region "lists"

    Private Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click
        Try
            If cboCategory.Text = String.Empty Then
                sMsg = "Please enter a category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            ' The cleaned text is written back, so the user sees the value that is stored.
            udtEmbroidery.Category = ReplaceInvalidSearchChars(cboCategory.Text)
            cboCategory.Text = udtEmbroidery.Category
            ' The check keeps the list free of duplicates: the category is saved only if no
            ' matching entry exists.
            If Not CheckForEmbroideryCategoryRecord() Then SaveEmbroideryCategoryRecord()
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnDeleteCategory_Click(sender As Object, e As EventArgs) Handles btnDeleteCategory.Click
        Try
            If cboCategory.Text = String.Empty Then
                sMsg = "Please select a category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            sMsg = "This command CANNOT be undone.  Delete category " & udtEmbroidery.Category & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' Only Yes (2) deletes, and the combo list is not reloaded in this handler.
            If iResponse = 2 Then DeleteEmbroideryCategoryRecord()
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnAddCompany_Click(sender As Object, e As EventArgs) Handles btnAddCompany.Click
        Try
            If cboCompany.Text = String.Empty Then
                sMsg = "Please enter a company."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            udtEmbroidery.Company = ReplaceInvalidSearchChars(cboCompany.Text)
            cboCompany.Text = udtEmbroidery.Company
            ' As with categories, the company is saved only when the check finds no entry with
            ' that name.
            If Not CheckForEmbroideryCompanyRecord() Then SaveEmbroideryCompanyRecord()
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnDeleteCompany_Click(sender As Object, e As EventArgs) Handles btnDeleteCompany.Click
        Try
            If cboCompany.Text = String.Empty Then
                sMsg = "Please select a company."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            sMsg = "This command CANNOT be undone.  Delete company " & udtEmbroidery.Company & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then DeleteEmbroideryCompanyRecord()
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnAddColorFamily_Click(sender As Object, e As EventArgs) Handles btnAddColorFamily.Click
        Try
            If cboColorFamily.Text = String.Empty Then
                sMsg = "Please enter a color family."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            udtEmbroidery.ColorFamily = ReplaceInvalidSearchChars(cboColorFamily.Text)
            cboColorFamily.Text = udtEmbroidery.ColorFamily
            ' The cleaned family is written back to the box and saved only if it is not already
            ' listed.
            If Not CheckForEmbroideryColorFamilyRecord() Then SaveEmbroideryColorFamilyRecord()
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region
#Region "Clear"

    ''' <summary>
    ''' Resets every control and field except udtEmbroidery.Name, Active and ColorFamily, as the
    ''' sibling screens do. Callers depend on Name surviving.
    ''' </summary>
    Private Sub ClearEmbroideryRecord()
        Try
            ' Report name and footer are global, so the next report does not pick up this record's.
            gsReportName = ""
            gsFooter = ""

            ' Controls are cleared first, then the matching udtEmbroidery fields, so both sides
            ' agree once this returns.
            txtName.Text = String.Empty
            cboCategory.Text = String.Empty
            cboCompany.Text = String.Empty
            cboColorFamily.Text = String.Empty
            txtArtist.Text = String.Empty
            txtDescription.Text = String.Empty
            txtStitchCount.Text = String.Empty
            txtFormats.Text = String.Empty
            txtDimensions.Text = String.Empty
            txtColorStops.Text = String.Empty
            txtColors.Text = String.Empty
            txtNotes.Text = String.Empty
            cboVendors.Text = String.Empty

            btnPicZoom1.Enabled = False
            btnPicZoom2.Enabled = False
            ' All ten swatches go white here, and OpenEmbroideryRecord relies on this for the
            ' swatches beyond NumColors.
            For iCount As Integer = 0 To 9
                picColors(iCount).BackColor = Color.White
            Next iCount
            ' The photos are taken off the boxes, but their files are left on disk.
            picPhoto1.Image = Nothing
            picPhoto2.Image = Nothing

            udtEmbroidery.Category = String.Empty
            udtEmbroidery.Company = String.Empty
            udtEmbroidery.Artist = String.Empty
            udtEmbroidery.Description = String.Empty
            udtEmbroidery.Colors = String.Empty
            udtEmbroidery.Dimensions = String.Empty
            udtEmbroidery.StitchCount = String.Empty
            udtEmbroidery.ColorStops = String.Empty
            udtEmbroidery.Formats = String.Empty
            udtEmbroidery.Source = String.Empty
            udtEmbroidery.Notes = String.Empty
            ' Price is a string and resets to "0" rather than to empty.
            udtEmbroidery.Price = "0"
            udtEmbroidery.Image1 = String.Empty
            udtEmbroidery.Image2 = String.Empty
            ' The colour set link is dropped on both sides, so a record opened next without
            ' ColorName shows no colours.
            udtColor.Name = String.Empty
            udtEmbroidery.ColorName = String.Empty
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region
#Region "Selected Index Changed"

    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged
        ' Each filter combo stores its choice in udtShow and rebuilds the tree. Changes made while
        ' the form is loading are ignored, so filling the combos does not rebuild the tree each
        ' time.
        If bIsLoading Then Exit Sub
        udtShow.ShowView = cboShowView.Text
        LoadEmbroideryListBox()
    End Sub

    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtShow.ShowCategory = cboShowCategory.Text
        LoadEmbroideryListBox()
    End Sub

    Private Sub cboShowCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCompany.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtShow.ShowCompany = cboShowCompany.Text
        LoadEmbroideryListBox()
    End Sub

    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowColorFamily.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtShow.ShowColorFamily = cboShowColorFamily.Text
        LoadEmbroideryListBox()
    End Sub

    ''' <summary>
    ''' Each field combo copies its selection into udtEmbroidery once the form has loaded. The
    ''' delete buttons name the list item from these values.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtEmbroidery.Category = cboCategory.Text
    End Sub

    Private Sub cboCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCompany.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtEmbroidery.Company = cboCompany.Text
    End Sub

    Private Sub cboColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColorFamily.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' ClearEmbroideryRecord leaves ColorFamily as it is, so it keeps its value across a clear.
        udtEmbroidery.ColorFamily = cboColorFamily.Text
    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Save reads cboVendors.Text directly, so a typed vendor is stored even if it was never
        ' selected.
        udtEmbroidery.Source = cboVendors.Text
    End Sub

#End Region

End Class
