' Manages one publication record at a time through the shared udtBook structure, which the tree
' view, the edit controls and the open, save and delete commands all read and write. Load sets
' every filter combo and its udtShow field to matching defaults, fills the lookup lists and
' settings, and sets the image and report paths, while bIsLoading keeps the change handlers quiet.
' A tree click puts only the record name into udtBook; Open or a double-click then clears the
' form, loads the record and copies its fields into the controls. Save checks the controls, copies
' their text back into udtBook and then either updates or inserts, and Delete removes the record
' along with its report files and images. bRecordSaved notes whether the form currently matches a
' stored record.
Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The Finally block always clears bIsLoading, even if a loader throws, so the guarded handlers
    ''' work again once the form is shown.
    ''' </summary>
    Private Sub frmPublications_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Raised first so the CheckedChanged and tree handlers ignore the events fired while
            ' the controls below are filled.
            bIsLoading = True

            ' Set the skin style in all forms.
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Each filter combo and its udtShow field get the same value, so the filter on screen
            ' and the stored filter agree before any list is loaded.
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"

            cboShowCategory.Text = "All"
            udtShow.ShowCategory = "All"

            cboShowAuthors.Text = "All"
            udtShow.ShowAuthor = "All"

            cboShowPublisher.Text = "All"
            udtShow.ShowPublisher = "All"

            cboShowSubject.Text = "All"
            udtShow.ShowSubject = "All"

            cboShowFormat.Text = "All"
            udtShow.ShowFormats = "All"

            gsStashType = "Publications"

            LoadPublicationArrays()

            LoadBooksListBox()
            LoadVendorsComboBox()
            LoadBookCategoriesCombo()
            LoadBookAuthorsCombo()
            LoadBookPublishersCombo()
            LoadBookSubjectsCombo()
            LoadBookFormatsCombo()
            LoadBookSettings()
            ' sReportPath is copied from gsReportPath after this call, and it becomes the folder
            ' prefix for the .pdf and .docx names that Delete removes.
            GetReportsFilePath(sImagePath)
            sReportPath = gsReportPath

            ' Setting chkExpand fires its CheckedChanged, but bIsLoading makes that handler
            ' return, so the tree is expanded or collapsed directly below.
            chkExpand.Checked = udtShow.TreeExpand

            Select Case udtShow.TreeExpand
                Case False
                    tvPublications.CollapseAll()
                Case True
                    tvPublications.ExpandAll()
            End Select

            ' Hide the print blank item until we're told to do otherwise.
            btnPrintBlank.Visibility = BarItemVisibility.Never

            ' udtBook starts as Active, so a new record is active unless chkPublicationActive is
            ' changed.
            With udtBook
                .Active = True
            End With

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub
    ''' <summary>
    ''' Outside loading, the checkbox writes straight into udtBook.Active, which keeps it in step
    ''' with the box.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkPublicationActive.CheckedChanged

        If bIsLoading Then
            Exit Sub
        End If

        udtBook.Active = chkPublicationActive.Checked

    End Sub
    ''' <summary>
    ''' Only a CustomBox response of 2 goes on, and any other answer leaves the form untouched.
    ''' ClearBookRecord does not reset udtBook.Name, so the selected name survives. bRecordSaved is
    ''' then set to False.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick

        sMsg = "This command CANNOT be undone.  Clear the publication record?"
        iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
        If iResponse <> 2 Then
            Exit Sub
        End If

        ClearBookRecord()
        bRecordSaved = False

    End Sub

    ''' <summary>
    ''' Needs udtBook.Name to be set, usually by a tree click. The form and udtBook are cleared
    ''' first so that no pictures or values remain from the previous record, then LoadBookRecord
    ''' fills udtBook and its fields are copied into the controls.
    ''' </summary>
    Private Sub OpenBookRecord()

        Try

            If udtBook.Name = String.Empty Then
                sMsg = "Please select a publication record to load."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If

            ClearBookRecord()

            LoadBookRecord()

            chkPublicationActive.Checked = udtBook.Active
            txtTitle1.Text = udtBook.Name
            txtTitle2.Text = udtBook.Name2
            cboCategory.Text = udtBook.Category
            cboAuthor.Text = udtBook.Authors
            cboPublisher.Text = udtBook.Publisher
            cboSubject.Text = udtBook.Subject
            cboFormat.Text = udtBook.Format
            txtDate.Text = udtBook.PubDate
            txtCost.Text = udtBook.Cost
            txtISBN.Text = udtBook.ISBN
            txtLoaned.Text = udtBook.Loaned
            txtStorage.Text = udtBook.Storage
            cboVendors.Text = udtBook.Source
            txtDescription.Text = udtBook.Description
            rtfNotes.Text = udtBook.Notes

            ' An image slot is loaded only when its name is not empty and the file exists under
            ' sImagePath; otherwise the picture stays empty and its zoom button stays disabled
            ' from ClearBookRecord. For example, Image1 "cover.jpg" is joined to sImagePath, which
            ' must already end with a separator.
            If udtBook.Image1 <> String.Empty Then
                If File.Exists(sImagePath & udtBook.Image1) Then
                    picPhoto1.Image = LoadImageFile(sImagePath & udtBook.Image1)
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom1.Enabled = True
                End If
            End If

            If udtBook.Image2 <> String.Empty Then
                If File.Exists(sImagePath & udtBook.Image2) Then
                    picPhoto2.Image = LoadImageFile(sImagePath & udtBook.Image2)
                    picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom2.Enabled = True
                End If
            End If

            If udtBook.Image3 <> String.Empty Then
                If File.Exists(sImagePath & udtBook.Image3) Then
                    picPhoto3.Image = LoadImageFile(sImagePath & udtBook.Image3)
                    picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom3.Enabled = True
                End If
            End If

            If udtBook.Image4 <> String.Empty Then
                If File.Exists(sImagePath & udtBook.Image4) Then
                    picPhoto4.Image = LoadImageFile(sImagePath & udtBook.Image4)
                    picPhoto4.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom4.Enabled = True
                End If
            End If

            LoadSummaries()

            ' The form now shows a stored record, so nothing is pending.
            bRecordSaved = True

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        Try

            ' Outside retail mode, saving stops when GetBookRecordCount returns exactly three. The
            ' check runs before CheckForBookRecord, so it applies to updates as well as to new
            ' records.
            If gbRetailMode = False Then
                If GetBookRecordCount() = 3 Then
                    sMsg = "This program is running in evaluation mode.  You may not save more than three publication records."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Exit Sub
                End If
            End If

            ' The text fields are emptied first so that optional boxes left blank are stored as
            ' empty strings instead of keeping values from a record opened earlier. Image1 to
            ' Image4 and Active are not reset here and keep whatever udtBook last held.
            udtBook.Name = String.Empty
            udtBook.Name2 = String.Empty
            udtBook.Category = String.Empty
            udtBook.Authors = String.Empty
            udtBook.Publisher = String.Empty
            udtBook.Subject = String.Empty
            udtBook.Format = String.Empty
            udtBook.PubDate = String.Empty
            udtBook.Cost = String.Empty
            udtBook.Loaned = String.Empty
            udtBook.ISBN = String.Empty
            udtBook.Storage = String.Empty
            udtBook.Source = String.Empty
            udtBook.Description = String.Empty
            udtBook.Notes = String.Empty

            ' The required fields are checked in this order: title, category, publisher, author,
            ' subject, format. The first empty one gets the focus and the save stops, with udtBook
            ' only partly refilled.
            If txtTitle1.Text = String.Empty Then
                sMsg = "Please enter a publication title."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                txtTitle1.Focus()
                Exit Sub
            End If

            ' The title box is rewritten with the cleaned name, so the user sees the exact name
            ' that is stored.
            udtBook.Name = ReplaceInvalidSearchChars(txtTitle1.Text)
            txtTitle1.Text = udtBook.Name

            If cboCategory.Text = String.Empty Then
                sMsg = "Please enter a category."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboCategory.Focus()
                Exit Sub
            Else
                udtBook.Category = ReplaceInvalidSearchChars(cboCategory.Text)
            End If

            If cboPublisher.Text = String.Empty Then
                sMsg = "Please enter a publisher."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboPublisher.Focus()
                Exit Sub
            Else
                udtBook.Publisher = ReplaceInvalidSearchChars(cboPublisher.Text)
            End If

            If cboAuthor.Text = String.Empty Then
                sMsg = "Please enter an author."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboAuthor.Focus()
                Exit Sub
            Else
                udtBook.Authors = ReplaceInvalidSearchChars(cboAuthor.Text)
            End If

            If cboSubject.Text = String.Empty Then
                sMsg = "Please enter a subject."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboSubject.Focus()
                Exit Sub
            Else
                udtBook.Subject = ReplaceInvalidSearchChars(cboSubject.Text)
            End If

            If cboFormat.Text = String.Empty Then
                sMsg = "Please enter a format."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboFormat.Focus()
                Exit Sub
            Else
                udtBook.Format = ReplaceInvalidSearchChars(cboFormat.Text)
            End If

            ' Optional fields go only through ReplaceBadChar, which swaps sApostrophe for
            ' sReplaceChar, while the required fields above use ReplaceInvalidSearchChars.
            If txtTitle2.Text <> String.Empty Then
                udtBook.Name2 = ReplaceBadChar(txtTitle2.Text, sApostrophe, sReplaceChar)
            End If

            If txtDate.Text <> String.Empty Then
                udtBook.PubDate = ReplaceBadChar(txtDate.Text, sApostrophe, sReplaceChar)
            End If

            If txtCost.Text <> String.Empty Then
                udtBook.Cost = ReplaceBadChar(txtCost.Text, sApostrophe, sReplaceChar)
            End If

            If txtISBN.Text <> String.Empty Then
                udtBook.ISBN = ReplaceBadChar(txtISBN.Text, sApostrophe, sReplaceChar)
            End If

            If txtLoaned.Text <> String.Empty Then
                udtBook.Loaned = ReplaceBadChar(txtLoaned.Text, sApostrophe, sReplaceChar)
            End If

            If txtStorage.Text <> String.Empty Then
                udtBook.Storage = ReplaceBadChar(txtStorage.Text, sApostrophe, sReplaceChar)
            End If

            If cboVendors.Text <> String.Empty Then
                udtBook.Source = ReplaceBadChar(cboVendors.Text, sApostrophe, sReplaceChar)
            End If

            If txtDescription.Text <> String.Empty Then
                udtBook.Description = ReplaceBadChar(txtDescription.Text, sApostrophe, sReplaceChar)
            End If

            If rtfNotes.Text <> String.Empty Then
                udtBook.Notes = ReplaceBadChar(rtfNotes.Text, sApostrophe, sReplaceChar)
            End If

            ' CheckForBookRecord chooses between UpdateBookRecord and SaveBookRecord. The list box
            ' and the summaries are then reloaded so the saved title shows up.
            If CheckForBookRecord() Then
                UpdateBookRecord()
            Else
                SaveBookRecord()
            End If

            LoadBooksListBox()

            LoadSummaries()

            bRecordSaved = True

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Does nothing until a tree click has put a name into udtBook.Name; OpenBookRecord makes the
    ''' same check but shows a message.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick

        If udtBook.Name = String.Empty Then
            Exit Sub    ' No title is selected.
        End If

        OpenBookRecord()

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        Try

            ' The prompt names the selected record, and only a CustomBox response of 2 continues.
            sMsg = "This command CANNOT be undone.  Delete publication record " & udtBook.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse <> 2 Then
                Exit Sub
            End If

            ' A tree click sets only the name, so the image names are read from the selected
            ' record's row, and copied before ClearBookRecord empties them.
            If CheckForBookRecord() Then LoadBookRecord()
            Dim sImage1 As String = udtBook.Image1
            Dim sImage2 As String = udtBook.Image2
            Dim sImage3 As String = udtBook.Image3
            Dim sImage4 As String = udtBook.Image4

            ' The database record is removed before any files are touched. ClearBookRecord keeps
            ' udtBook.Name, so the report names below still use the deleted record's name: a
            ' record named "Quilts" gives sReportPath & "Quilts.pdf" and sReportPath &
            ' "Quilts.docx".
            DeleteBookRecord()

            ClearBookRecord()

            If File.Exists(sReportPath & udtBook.Name & ".pdf") Then
                Kill(sReportPath & udtBook.Name & ".pdf")
            End If

            If File.Exists(sReportPath & udtBook.Name & ".docx") Then
                Kill(sReportPath & udtBook.Name & ".docx")
            End If

            ' Uses the image names saved above. An empty name leaves only the sImagePath folder,
            ' and File.Exists returns False for a folder, so nothing is deleted for that slot.
            If File.Exists(sImagePath & sImage1) Then
                Kill(sImagePath & sImage1)
            End If

            If File.Exists(sImagePath & sImage2) Then
                Kill(sImagePath & sImage2)
            End If

            If File.Exists(sImagePath & sImage3) Then
                Kill(sImagePath & sImage3)
            End If

            If File.Exists(sImagePath & sImage4) Then
                Kill(sImagePath & sImage4)
            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' BringToFront after Show brings the help form forward even when it is already open.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' The form is disposed, an "active only" view is set back to "Show All" so that view is not
    ''' the one persisted by UpdateSettings, and then the welcome form is shown inside frmMain.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        Me.Dispose()

        If udtShow.ShowView = "Show Active Only" Then
            udtShow.ShowView = "Show All"
        End If

        UpdateSettings()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

    ''' <summary>
    ''' A single click only selects the record: the node's Tag string becomes udtBook.Name and
    ''' nothing is loaded. Open and Delete then act on that name.
    ''' </summary>
    Private Sub tvPublications_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvPublications.NodeMouseClick

        If bIsLoading Then
            Exit Sub
        End If

        udtBook.Name = String.Empty
        udtBook.Name = e.Node.Tag.ToString()
    End Sub

    ''' <summary>
    ''' Selects and opens in one step, and a node whose Tag is an empty string opens nothing. A
    ''' double-click also toggles the node in a TreeView, so the tree is expanded again when
    ''' TreeExpand is set.
    ''' </summary>
    Private Sub tvPublications_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvPublications.NodeMouseDoubleClick

        If bIsLoading Then
            Exit Sub
        End If

        udtBook.Name = String.Empty
        udtBook.Name = e.Node.Tag.ToString()

        If udtBook.Name <> String.Empty Then
            OpenBookRecord()
        End If

        If udtShow.TreeExpand = True Then
            tvPublications.ExpandAll()
        End If

    End Sub
    ''' <summary>
    ''' The choice is stored in udtShow.TreeExpand, which Load and the double-click handler read,
    ''' and it is applied to the tree at once.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading Then
            Exit Sub
        End If

        udtShow.TreeExpand = chkExpand.Checked

        Select Case udtShow.TreeExpand
            Case False
                tvPublications.CollapseAll()
            Case True
                tvPublications.ExpandAll()
        End Select


    End Sub
    ''' <summary>
    ''' Opens the vendor editor modally, so this form waits until that dialog closes.
    ''' </summary>
    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click
        frmVendors.ShowDialog()
    End Sub

    ''' <summary>
    ''' Empties the report name and footer globals, the text controls, the four pictures and their
    ''' zoom buttons, and the udtBook text and image fields. Name and Active are not touched, so
    ''' OpenBookRecord and btnDelete_Click can still use the selected name after calling this.
    ''' </summary>
    Private Sub ClearBookRecord()

        Try

            gsReportName = ""
            gsFooter = ""

            txtTitle1.Text = String.Empty
            txtTitle2.Text = String.Empty
            cboCategory.Text = String.Empty
            cboAuthor.Text = String.Empty
            cboPublisher.Text = String.Empty
            cboSubject.Text = String.Empty
            cboFormat.Text = String.Empty
            txtDate.Text = String.Empty
            txtCost.Text = String.Empty
            txtISBN.Text = String.Empty
            txtLoaned.Text = String.Empty
            txtStorage.Text = String.Empty
            cboVendors.Text = String.Empty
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

            udtBook.Name2 = String.Empty
            udtBook.Category = String.Empty
            udtBook.Authors = String.Empty
            udtBook.Publisher = String.Empty
            udtBook.Subject = String.Empty
            udtBook.Format = String.Empty
            udtBook.PubDate = String.Empty
            udtBook.Cost = String.Empty
            udtBook.Loaned = String.Empty
            udtBook.ISBN = String.Empty
            udtBook.Storage = String.Empty
            udtBook.Source = String.Empty
            udtBook.Description = String.Empty
            udtBook.Notes = String.Empty
            udtBook.Image1 = String.Empty
            udtBook.Image2 = String.Empty
            udtBook.Image3 = String.Empty
            udtBook.Image4 = String.Empty

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Class
