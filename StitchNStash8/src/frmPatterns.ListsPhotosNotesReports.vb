' Handles the user events of the pattern form: list filters, record fields, four photo slots,
' lookup lists, notes and reports. Filter choices are copied into udtShow and the pattern list is
' reloaded. Field choices are copied into udtPattern, the record that the image, lookup and delete
' helpers work from. All eight combo handlers do nothing while bIsLoading is True. The photo
' buttons and the report items each share one handler and tell their sources apart by the numeric
' Tag of the clicked item. Shared fields such as sMsg, iResponse, giImageClicked and giReportType
' carry values between these handlers, the message box, and the full size and report forms.
Partial Public Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Events"
    ''' <summary>
    ''' The filter text must be in udtShow before LoadPatternsListBox runs. The company, category
    ''' and body type filters below follow the same pattern, so each reload sees the latest value of
    ''' every filter.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowView = cboShowView.Text
            LoadPatternsListBox()
        End If
    End Sub

    Private Sub cboShowCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCompany.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowCompany = cboShowCompany.Text
            LoadPatternsListBox()
        End If
    End Sub

    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowCategory = cboShowCategory.Text
            LoadPatternsListBox()
        End If
    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowBodyType = cboShowBodyType.Text
            LoadPatternsListBox()
        End If
    End Sub

    ''' <summary>
    ''' Field combos only update udtPattern and never save. Company, vendor and body type below work
    ''' the same way, with vendor stored in udtPattern.Source.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged
        If bIsLoading = False Then
            udtPattern.Category = cboCategory.Text
        End If
    End Sub

    Private Sub cboCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCompany.SelectedIndexChanged
        If bIsLoading = False Then
            udtPattern.Company = cboCompany.Text
        End If
    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If bIsLoading = False Then
            udtPattern.Source = cboVendors.Text
        End If
    End Sub

    Private Sub cboBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBodyType.SelectedIndexChanged
        If bIsLoading = False Then
            udtPattern.BodyType = cboBodyType.Text
        End If
    End Sub

    ''' <summary>
    ''' The four open buttons share this handler. Tag 1 to 4 picks both the photo slot passed to
    ''' OpenImage and the zoom button to enable; for example, Tag 3 loads into slot 3 and enables
    ''' btnPicZoom3.
    ''' </summary>
    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click, btnPicOpen3.Click, btnPicOpen4.Click
        Dim sImagePath As String
        Dim sImageExt As String
        Dim iTag As Integer

        iTag = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)
        ' A blank name ends the handler before any dialog opens. Otherwise udtPattern.Name is
        ' filled from the text box before the image is opened.
        If txtName.Text = "" Then
            sMsg = "Please enter a pattern name."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        End If

        Try
            udtPattern.Name = txtName.Text

            ' The dialog is reset on every click: PNG is the default extension, and FileName is
            ' cleared so that no earlier choice is preselected.
            CD1.DefaultExt = ".png"
            CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = ""

            'show the dialog
            If CD1.ShowDialog() = DialogResult.OK Then
                sImagePath = CD1.FileName
                sImageExt = GetFileExtension(sImagePath)
                ' Only a file that passes the extension check reaches OpenImage and enables a zoom
                ' button. A rejected file leaves the slot and its zoom button unchanged.
                If IsFileExtensionValid(sImagePath) Then
                    OpenImage(sImagePath, sImageExt, iTag)

                    'enable zoom button
                    Select Case iTag
                        ' A Tag outside 1 to 4 still opens the image, but no zoom button is
                        ' enabled.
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
            ' Exceptions are reported under this method's name and are not passed on to the
            ' caller.
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the photo slot chosen by Tag. The picture box is emptied, the stored file at
    ''' sImagePath plus the image name is deleted if it exists and FileInUse returns False, and the
    ''' zoom button is disabled.
    ''' </summary>
    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click, btnPicClear3.Click, btnPicClear4.Click
        Dim iTag As Integer
        Dim sFile As String

        iTag = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        Try
            Select Case iTag
                Case 1
                    sFile = sImagePath & udtPattern.Image1
                    picPhoto1.Image = Nothing
                    If IO.File.Exists(sFile) And FileInUse(sFile) = False Then Kill(sFile)
                    ' The image name is blanked even when the file was not deleted because it was
                    ' missing or in use.
                    udtPattern.Image1 = ""
                    btnPicZoom1.Enabled = False
                Case 2
                    sFile = sImagePath & udtPattern.Image2
                    picPhoto2.Image = Nothing
                    If IO.File.Exists(sFile) And FileInUse(sFile) = False Then Kill(sFile)
                    udtPattern.Image2 = ""
                    btnPicZoom2.Enabled = False
                Case 3
                    sFile = sImagePath & udtPattern.Image3
                    picPhoto3.Image = Nothing
                    If IO.File.Exists(sFile) And FileInUse(sFile) = False Then Kill(sFile)
                    udtPattern.Image3 = ""
                    btnPicZoom3.Enabled = False
                Case 4
                    sFile = sImagePath & udtPattern.Image4
                    picPhoto4.Image = Nothing
                    If IO.File.Exists(sFile) And FileInUse(sFile) = False Then Kill(sFile)
                    udtPattern.Image4 = ""
                    btnPicZoom4.Enabled = False
            End Select

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The slot number reaches frmFullSize only through giImageClicked, so it must be set before
    ''' ShowDialog. That call blocks until the full size form closes.
    ''' </summary>
    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click, btnPicZoom3.Click, btnPicZoom4.Click
        Dim iTag As Integer

        'set tag for form
        iTag = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        'set public image click
        giImageClicked = iTag

        'load full size form
        frmFullSize.ShowDialog()
    End Sub

    ''' <summary>
    ''' The typed company is passed through ReplaceInvalidSearchChars, and the result is written
    ''' back to both udtPattern and the combo. SavePatternCompanyRecord runs only when
    ''' CheckForPatternCompanyRecord returns False, so an existing company is not saved again.
    ''' </summary>
    Private Sub btnAddCompany_Click(sender As Object, e As EventArgs) Handles btnAddCompany.Click
        If cboCompany.Text = "" Then
            sMsg = "Please enter a company."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        End If

        udtPattern.Company = ReplaceInvalidSearchChars(cboCompany.Text)
        cboCompany.Text = udtPattern.Company
        If CheckForPatternCompanyRecord() = False Then SavePatternCompanyRecord()
    End Sub

    ''' <summary>
    ''' The prompt and the delete both use udtPattern.Company, which the combo handler fills from
    ''' the selection. DeletePatternCompanyRecord runs only when CustomBox returns 2; any other
    ''' reply deletes nothing.
    ''' </summary>
    Private Sub btnDeleteCompany_Click(sender As Object, e As EventArgs) Handles btnDeleteCompany.Click
        Try

            If cboCompany.Text = "" Then
                sMsg = "Please select a company."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            Else
                'must be done from the form since current tab may not be the right one
                sMsg = "This command CANNOT be undone.  Delete company " & udtPattern.Company & "?"
                iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
                If iResponse = 2 Then
                    DeletePatternCompanyRecord()
                End If
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as adding a company: the text is cleaned, written back to the combo, and
    ''' saved only when CheckForPatternCategoryRecord returns False.
    ''' </summary>
    Private Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click
        Try

            If cboCategory.Text = "" Then
                sMsg = "Please enter a category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            Else
                udtPattern.Category = ReplaceInvalidSearchChars(cboCategory.Text)
                cboCategory.Text = udtPattern.Category
                If CheckForPatternCategoryRecord() = False Then SavePatternCategoryRecord()
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The prompt and the delete use udtPattern.Category. Only a reply of 2 from CustomBox calls
    ''' DeletePatternCategoryRecord.
    ''' </summary>
    Private Sub btnDeleteCategory_Click(sender As Object, e As EventArgs) Handles btnDeleteCategory.Click
        Try

            If cboCategory.Text = "" Then
                sMsg = "Please select a Category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            Else
                'must be done from the form since current tab may not be the right one
                sMsg = "This command CANNOT be undone.  Delete Category " & udtPattern.Category & "?"
                iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
                If iResponse = 2 Then
                    DeletePatternCategoryRecord()
                End If
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to btnAddType. The body type is cleaned, written back to the combo, and saved only
    ''' when no existing record is found.
    ''' </summary>
    Private Sub btnAddBodyType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click
        Try

            If cboBodyType.Text = "" Then
                sMsg = "Please enter a body type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            Else
                udtPattern.BodyType = ReplaceInvalidSearchChars(cboBodyType.Text)
                cboBodyType.Text = udtPattern.BodyType
                If CheckForPatternBodyTypeRecord() = False Then SavePatternBodyTypeRecord()
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to btnDeleteType. The prompt uses udtPattern.BodyType, and only a reply of 2 calls
    ''' DeletePatternBodyTypeRecord.
    ''' </summary>
    Private Sub btnDeleteBodyType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click
        Try

            If cboBodyType.Text = "" Then
                sMsg = "Please select a body type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            Else
                'must be done from the form since current tab may not be the right one
                sMsg = "This command CANNOT be undone.  Delete body type " & udtPattern.BodyType & "?"
                iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
                If iResponse = 2 Then
                    DeletePatternBodyTypeRecord()
                End If
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pasting replaces all of the notes with the clipboard text rather than inserting it at the
    ''' cursor.
    ''' </summary>
    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        rtfNotes.Text = Clipboard.GetText
    End Sub

    Private Sub btnClearNotes_Click(sender As Object, e As EventArgs) Handles btnClearNotes.Click
        rtfNotes.Text = String.Empty
    End Sub

    Private Sub btnCopyNotes_Click(sender As Object, e As EventArgs) Handles btnCopyNotes.Click
        ' Clipboard.SetText rejects an empty string, so an empty notes box leaves the clipboard
        ' unchanged instead of throwing.
        If rtfNotes.Text <> String.Empty Then
            Clipboard.SetText(rtfNotes.Text)
        End If
    End Sub

    ''' <summary>
    ''' The three report items share this handler through their Tag. Tag 1 sets the footer to
    ''' "Active" plus gsStashType, Tag 0 first needs a saved record, and any other Tag goes straight
    ''' to building the report.
    ''' </summary>
    Private Sub btnReports_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick, btnPrintAll.ItemClick, btnPrintBlank.ItemClick
        Dim iTag As Integer

        iTag = CInt(e.Item.Tag)
        Try
            Select Case iTag
                Case 1
                    'print active summary
                    gsFooter = "Active " & gsStashType
                ' Tag 0 stops with a message while bRecordSaved is False. Tag 1 and the other tags
                ' skip this check.
                Case 0
                    'not needed if page is summary page
                    If bRecordSaved = False Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Exit Sub
                    End If
            End Select

            'to use in form report
            giReportType = iTag

            'set summary report field coding
            LoadSummaries()

            'close the form first
            Me.Dispose()

            ' By this point giReportType is set, the summaries are loaded and this form is
            ' disposed. The wait cursor goes on the main form, and frmReport is then shown as its
            ' MDI child.
            frmMain.Cursor = Cursors.WaitCursor

            'make sure report opens on top of form
            frmReport.MdiParent = frmMain

            'show the report
            frmReport.Show()

        Catch ex As Exception
            ' A failure anywhere in the report steps is reported under this method's name. The
            ' steps that already ran are not undone.
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every page change, not just on clicks. Only the page at index 1 refreshes the
    ''' summaries; selecting any other page does nothing.
    ''' </summary>
    Private Sub tabMain_Click(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        'update summaries if new xtra tab chosen
        If e.Page Is tabMain.TabPages(1) Then
            LoadSummaries()
        End If
    End Sub
#End Region

End Class
