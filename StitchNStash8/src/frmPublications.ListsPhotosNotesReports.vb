' Lets the user filter the publication list, edit one book's lookup values (category, author,
' publisher, subject, format, source), attach up to four images, manage notes, and start reports.
' The filter combo handlers write into udtShow and rebuild the list. The editing combo handlers
' write into udtBook. The four-slot picture buttons share handlers and find their slot from the
' button's Tag. Every combo handler is skipped while bIsLoading is set, so filling the controls
' during a load does not change the shared records. Reports hand off through globals
' (giReportType, gsFooter) and then dispose this form before frmReport is shown.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports System.IO

Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Changing any "Show" combo stores its text as one filter field in udtShow and rebuilds the
    ''' list at once, so several filters add up across successive changes. The bIsLoading guard
    ''' stops the rebuild from firing once per combo while the form fills them.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowView = cboShowView.Text
            LoadBooksListBox()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the view filter: the author text goes into udtShow.ShowAuthor, then
    ''' LoadBooksListBox runs with all current filter fields.
    ''' </summary>
    Private Sub cboShowAuthors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowAuthors.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowAuthor = cboShowAuthors.Text
            LoadBooksListBox()
        End If
    End Sub

    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowCategory = cboShowCategory.Text
            LoadBooksListBox()
        End If
    End Sub

    Private Sub cboShowPublisher_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowPublisher.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowPublisher = cboShowPublisher.Text
            LoadBooksListBox()
        End If
    End Sub

    Private Sub cboShowSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowSubject.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowSubject = cboShowSubject.Text
            LoadBooksListBox()
        End If
    End Sub

    ''' <summary>
    ''' The format filter is stored in the plural field ShowFormats, unlike the singular field names
    ''' of the other filters.
    ''' </summary>
    Private Sub cboShowFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowFormat.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowFormats = cboShowFormat.Text
            LoadBooksListBox()
        End If
    End Sub

    ''' <summary>
    ''' These editing combos only copy the chosen text into the matching udtBook field. Nothing is
    ''' saved here, and the add/delete buttons below act on the value held in udtBook.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged
        If Not bIsLoading Then udtBook.Category = cboCategory.Text
    End Sub

    Private Sub cboAuthor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAuthor.SelectedIndexChanged
        If Not bIsLoading Then udtBook.Authors = cboAuthor.Text
    End Sub

    Private Sub cboPublisher_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPublisher.SelectedIndexChanged
        If Not bIsLoading Then udtBook.Publisher = cboPublisher.Text
    End Sub

    Private Sub cboSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubject.SelectedIndexChanged
        If Not bIsLoading Then udtBook.Subject = cboSubject.Text
    End Sub

    Private Sub cboFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormat.SelectedIndexChanged
        If Not bIsLoading Then udtBook.Format = cboFormat.Text
    End Sub

    ''' <summary>
    ''' The vendor combo feeds udtBook.Source, not a field named after vendors.
    ''' </summary>
    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If Not bIsLoading Then udtBook.Source = cboVendors.Text
    End Sub

    ''' <summary>
    ''' One handler serves all four Open buttons. Each button's Tag holds its slot number (1 to 4),
    ''' and that number picks the picture and zoom button that follow.
    ''' </summary>
    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click, btnPicOpen3.Click, btnPicOpen4.Click
        Dim sFileName As String = String.Empty, sExt As String = String.Empty
        Dim i As Integer = CInt(CType(sender, SimpleButton).Tag)

        Try
            ' A publication name is required before an image can be attached. udtBook.Name is
            ' refreshed from the title box so it is current when OpenImage runs.
            If txtTitle1.Text = String.Empty Then
                sMsg = "Please enter a publication name."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            udtBook.Name = txtTitle1.Text

            'Get image file name
            CD1.DefaultExt = ".png"
            ' The filter's first entry is All Files, so the dialog does not limit the choice.
            ' IsFileExtensionValid is the real gate on what gets opened.
            CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = String.Empty

            'Display dialog to get file name and open it
            If CD1.ShowDialog() = DialogResult.OK Then
                sFileName = CD1.FileName
                sExt = GetFileExtension(sFileName)
                ' The zoom button for the slot is enabled only after OpenImage returns without
                ' throwing. If it fails, the catch block reports the error and the zoom button
                ' keeps its previous state.
                If IsFileExtensionValid(sFileName) Then
                    OpenImage(sFileName, sExt, i)
                    ' If a Tag falls outside 1 to 4, OpenImage is still called with that value,
                    ' but no zoom button is enabled.
                    Select Case i
                        Case 1 : btnPicZoom1.Enabled = True
                        Case 2 : btnPicZoom2.Enabled = True
                        Case 3 : btnPicZoom3.Enabled = True
                        Case 4 : btnPicZoom4.Enabled = True
                    End Select
                Else
                    sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing a slot releases the picture box first, then deletes the image file under
    ''' sImagePath. If the slot's image field is empty, the path is just sImagePath. File.Exists
    ''' returns False for a folder, so nothing is deleted.
    ''' </summary>
    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click, btnPicClear3.Click, btnPicClear4.Click
        Dim sImageFile As String
        Dim i As Integer = CInt(CType(sender, SimpleButton).Tag)

        Try
            Select Case i
                Case 1
                    sImageFile = sImagePath & udtBook.Image1
                    picPhoto1.Image = Nothing
                    ' A file that is in use is left on disk, but the slot's reference to it is
                    ' still cleared and its zoom button disabled. The same steps repeat for each
                    ' slot below.
                    If File.Exists(sImageFile) And Not FileInUse(sImageFile) Then Kill(sImageFile)
                    udtBook.Image1 = String.Empty
                    btnPicZoom1.Enabled = False
                Case 2
                    sImageFile = sImagePath & udtBook.Image2
                    picPhoto2.Image = Nothing
                    If File.Exists(sImageFile) And Not FileInUse(sImageFile) Then Kill(sImageFile)
                    udtBook.Image2 = String.Empty
                    btnPicZoom2.Enabled = False
                Case 3
                    sImageFile = sImagePath & udtBook.Image3
                    picPhoto3.Image = Nothing
                    If File.Exists(sImageFile) And Not FileInUse(sImageFile) Then Kill(sImageFile)
                    udtBook.Image3 = String.Empty
                    btnPicZoom3.Enabled = False
                Case 4
                    sImageFile = sImagePath & udtBook.Image4
                    picPhoto4.Image = Nothing
                    If File.Exists(sImageFile) And Not FileInUse(sImageFile) Then Kill(sImageFile)
                    udtBook.Image4 = String.Empty
                    btnPicZoom4.Enabled = False
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The slot number goes into the shared giImageClicked before the modal dialog opens, so
    ''' anything that reads it while the dialog is up sees the slot that was clicked.
    ''' </summary>
    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click, btnPicZoom3.Click, btnPicZoom4.Click
        Dim i As Integer = CInt(CType(sender, SimpleButton).Tag)

        giImageClicked = i
        frmFullSize.ShowDialog()
    End Sub

    ''' <summary>
    ''' The typed category is cleaned by ReplaceInvalidSearchChars and written back to the combo, so
    ''' the user sees the stored form. For example, if the function alters a character in "Quilts",
    ''' the combo then shows the altered text. The record is saved only when
    ''' CheckForBookCategoryRecord reports no existing match, so clicking Add twice does not create
    ''' a duplicate.
    ''' </summary>
    Private Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click
        Try
            If cboCategory.Text = String.Empty Then
                sMsg = "Please enter a category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            udtBook.Category = ReplaceInvalidSearchChars(cboCategory.Text)
            cboCategory.Text = udtBook.Category
            If Not CheckForBookCategoryRecord() Then SaveBookCategoryRecord()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The empty-text check uses the combo, but the prompt and the delete act on udtBook.Category,
    ''' which the SelectedIndexChanged handler keeps in step with the chosen item.
    ''' </summary>
    Private Sub btnDeleteCategory_Click(sender As Object, e As EventArgs) Handles btnDeleteCategory.Click
        Try
            If cboCategory.Text = String.Empty Then
                sMsg = "Please select a Category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            sMsg = "This command CANNOT be undone.  Delete Category " & udtBook.Category & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' A CustomBox result of 2 is taken as the confirming answer. Any other result leaves
            ' the category in place.
            If iResponse = 2 Then
                DeleteBookCategoryRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same add sequence as categories: clean the text, show the cleaned form, and save only if no
    ''' matching author record is found.
    ''' </summary>
    Private Sub btnAddAuthor_Click(sender As Object, e As EventArgs) Handles btnAddAuthor.Click
        Try
            If cboAuthor.Text = String.Empty Then
                sMsg = "Please enter an author."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            udtBook.Authors = ReplaceInvalidSearchChars(cboAuthor.Text)
            cboAuthor.Text = udtBook.Authors
            If Not CheckForBookAuthorRecord() Then SaveBookAuthorRecord()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The delete confirmation names udtBook.Authors, and only a result of 2 from CustomBox runs
    ''' DeleteBookAuthorRecord.
    ''' </summary>
    Private Sub btnDeleteAuthor_Click(sender As Object, e As EventArgs) Handles btnDeleteAuthor.Click
        Try
            If cboAuthor.Text = String.Empty Then
                sMsg = "Please select an author."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            sMsg = "This command CANNOT be undone.  Delete author " & udtBook.Authors & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then
                DeleteBookAuthorRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Publishers follow the same clean, check, then save sequence, keyed on udtBook.Publisher.
    ''' </summary>
    Private Sub btnAddPublisher_Click(sender As Object, e As EventArgs) Handles btnAddPublisher.Click
        Try
            If cboPublisher.Text = String.Empty Then
                sMsg = "Please enter a publisher."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            udtBook.Publisher = ReplaceInvalidSearchChars(cboPublisher.Text)
            cboPublisher.Text = udtBook.Publisher
            If Not CheckForBookPublisherRecord() Then SaveBookPublisherRecord()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the publisher held in udtBook.Publisher after a confirming result of 2.
    ''' </summary>
    Private Sub btnDeletePublisher_Click(sender As Object, e As EventArgs) Handles btnDeletePublisher.Click
        Try
            If cboPublisher.Text = String.Empty Then
                sMsg = "Please select a publisher."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            sMsg = "This command CANNOT be undone.  Delete publisher " & udtBook.Publisher & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then
                DeleteBookPublisherRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Subjects use the plural-named Check/Save routines but the singular udtBook.Subject field as
    ''' their value.
    ''' </summary>
    Private Sub btnAddSubject_Click(sender As Object, e As EventArgs) Handles btnAddSubject.Click
        Try
            If cboSubject.Text = String.Empty Then
                sMsg = "Please enter a subject."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            udtBook.Subject = ReplaceInvalidSearchChars(cboSubject.Text)
            cboSubject.Text = udtBook.Subject
            If Not CheckForBookSubjectsRecord() Then SaveBookSubjectsRecord()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the subject held in udtBook.Subject once CustomBox returns 2.
    ''' </summary>
    Private Sub btnDeleteSubject_Click(sender As Object, e As EventArgs) Handles btnDeleteSubject.Click
        Try
            If cboSubject.Text = String.Empty Then
                sMsg = "Please select a subject."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            sMsg = "This command CANNOT be undone.  Delete subject " & udtBook.Subject & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then
                DeleteBookSubjectsRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Formats follow the same add sequence, so the combo always shows the text exactly as it was
    ''' checked and saved.
    ''' </summary>
    Private Sub btnAddFormat_Click(sender As Object, e As EventArgs) Handles btnAddFormat.Click
        Try
            If cboFormat.Text = String.Empty Then
                sMsg = "Please enter a format."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            udtBook.Format = ReplaceInvalidSearchChars(cboFormat.Text)
            cboFormat.Text = udtBook.Format
            If Not CheckForBookFormatRecord() Then SaveBookFormatRecord()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the format held in udtBook.Format after a confirming result of 2.
    ''' </summary>
    Private Sub btnDeleteFormat_Click(sender As Object, e As EventArgs) Handles btnDeleteFormat.Click
        Try
            If cboFormat.Text = String.Empty Then
                sMsg = "Please select a format."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Return
            End If

            sMsg = "This command CANNOT be undone.  Delete format " & udtBook.Format & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then
                DeleteBookFormatRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paste replaces all of the notes rather than inserting at the cursor. If the clipboard holds
    ''' no text, GetText returns an empty string and the notes are cleared.
    ''' </summary>
    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        rtfNotes.Text = Clipboard.GetText()
    End Sub

    Private Sub btnClearNotes_Click(sender As Object, e As EventArgs) Handles btnClearNotes.Click
        rtfNotes.Text = String.Empty
    End Sub

    ''' <summary>
    ''' The emptiness check matters because Clipboard.SetText throws when given an empty string.
    ''' </summary>
    Private Sub btnCopyNotes_Click(sender As Object, e As EventArgs) Handles btnCopyNotes.Click
        If rtfNotes.Text <> String.Empty Then
            Clipboard.SetText(rtfNotes.Text)
        End If
    End Sub

    ''' <summary>
    ''' The three report menu items share this handler, and each item's Tag holds an eReportType
    ''' value. Report types not listed in the Select, such as the blank report, go straight to the
    ''' hand-off.
    ''' </summary>
    Private Sub btnReports_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick, btnPrintAll.ItemClick, btnPrintBlank.ItemClick
        Dim iReportType As Integer = CInt(e.Item.Tag)

        Try
            'Determine which report is requested
            Select Case iReportType
                Case eReportType.AllItems
                    ' Only the all-items report sets the global footer, built from gsStashType.
                    ' Other report types leave gsFooter as it was.
                    gsFooter = "Active " & gsStashType
                Case eReportType.OneItem
                    ' A single-item report needs a loaded or saved record (bRecordSaved), or there
                    ' would be no current item to print.
                    If bRecordSaved = False Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Return
                    End If
            End Select

            ' The report type and summaries must be stored in globals before this form is
            ' disposed, because frmReport is opened afterwards and this form's controls are gone
            ' by then.
            giReportType = iReportType
            LoadSummaries()

            'Get rid of this form
            Dispose()

            ' After Dispose, only the main and report forms are touched. The wait cursor is set on
            ' frmMain, and frmReport opens as one of its MDI children.
            frmMain.Cursor = Cursors.WaitCursor

            'Show Report form
            frmReport.MdiParent = frmMain
            frmReport.Show()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Summaries are rebuilt each time the second tab (index 1) becomes the selected page, so that
    ''' tab shows the current state. Changes to other tabs do nothing.
    ''' </summary>
    Private Sub tabMain_Click(sender As Object, e As TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        If CType(e.Page, XtraTabPage) Is tabMain.TabPages(1) Then LoadSummaries()
    End Sub

End Class
