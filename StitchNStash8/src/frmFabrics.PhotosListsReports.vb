' Handles the photo, lookup-list and report commands of the fabric form, with edits written into
' the shared udtFabric record. Paired photo buttons share one handler and tell their slot apart by
' Tag: open loads a picture through OpenImage, clear deletes the stored file and empties the
' record's image name, and zoom passes the slot to frmFullSize through a global. The construction
' type and color family buttons clean the combo text, add a record only when no matching one
' exists, and delete only after a Yes/No prompt. Report items set giReportType from their Tag,
' refresh summaries, dispose this form and open frmReport inside frmMain.
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class frmFabrics
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click
        Dim imageFilePath As String
        Dim sFileExtension As String
        Dim iIndex As Integer

        ' Each button's Tag holds its slot number, 1 or 2, which picks the photo box and zoom
        ' button used below.
        iIndex = CInt(DirectCast(sender, SimpleButton).Tag)
        ' A fabric name is required before a photo can be attached, and it is copied into
        ' udtFabric before OpenImage runs.
        If txtName.Text = String.Empty Then
            sMsg = "Please enter a fabric name."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        End If

        Try
            With udtFabric
                .Name = txtName.Text
            End With

            CD1.DefaultExt = ".png"
            ' The first filter is All Files, so any file can be picked and the extension is
            ' checked afterwards.
            CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = String.Empty
            If CD1.ShowDialog() = DialogResult.OK Then
                imageFilePath = CD1.FileName
                sFileExtension = GetFileExtension(imageFilePath)
                ' The zoom button is enabled only after a valid file has been opened; a cancelled
                ' dialog leaves everything unchanged.
                If IsFileExtensionValid(imageFilePath) Then
                    OpenImage(imageFilePath, sFileExtension, iIndex)
                    Select Case iIndex
                        Case 1
                            btnPicZoom1.Enabled = True
                        Case 2
                            btnPicZoom2.Enabled = True
                    End Select
                Else
                    sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click
        Dim iIndex As Integer
        Dim sFullPath As String
        iIndex = CInt(DirectCast(sender, SimpleButton).Tag)

        Try
            ' sImagePath is passed to GetReportsFilePath and then joined with the stored image
            ' name to build the full file path.
            GetReportsFilePath(sImagePath)
            Select Case iIndex
                Case 1
                    sFullPath = sImagePath & udtFabric.Image1
                    picPhoto1.Image = Nothing
                    ' Because And is used rather than AndAlso, FileInUse is called even when the
                    ' file does not exist. The file is deleted only if it exists and is not in
                    ' use, but the image name in the record is cleared either way.
                    If File.Exists(sFullPath) And Not FileInUse(sFullPath) Then
                        Kill(sFullPath)
                    End If
                    udtFabric.Image1 = ""
                    btnPicZoom1.Enabled = False
                Case 2
                    sFullPath = sImagePath & udtFabric.Image2
                    picPhoto2.Image = Nothing
                    If File.Exists(sFullPath) And Not FileInUse(sFullPath) Then
                        Kill(sFullPath)
                    End If
                    udtFabric.Image2 = ""
                    btnPicZoom2.Enabled = False
            End Select
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click
        ' giImageClicked tells frmFullSize which of the two photos to show.
        giImageClicked = CInt(DirectCast(sender, SimpleButton).Tag)
        frmFullSize.ShowDialog()
    End Sub

    Private Sub btnAddType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click
        Try
            If cboConstruction.Text = String.Empty Then
                sMsg = "Please enter construction type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            ' The cleaned text is written back to the combo so the user sees the value that is
            ' stored. A record is added only when CheckForConstructionTypeRecord finds no match,
            ' so duplicates are skipped silently.
            udtFabric.Construction = ReplaceInvalidSearchChars(cboConstruction.Text)
            cboConstruction.Text = udtFabric.Construction
            If Not CheckForConstructionTypeRecord() Then
                SaveConstructionTypeRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnDeleteType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click
        Try
            If cboConstruction.Text = String.Empty Then
                sMsg = "Please select construction type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            ' The prompt names udtFabric.Construction, not the combo text.
            sMsg = "This command CANNOT be undone.  Delete construction type " & udtFabric.Construction & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' CustomBox returns 2 when the user chooses Yes; any other answer leaves the record in
            ' place.
            If iResponse = 2 Then
                DeleteConstructionTypeRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowColorFamily.SelectedIndexChanged
        ' The bIsLoading guard stops the list from being reloaded while the form fills its
        ' controls.
        If bIsLoading Then Exit Sub
        ' The chosen color family becomes the list filter, and the fabric list is rebuilt right
        ' away.
        udtShow.ShowColorFamily = cboShowColorFamily.Text
        LoadFabricListBox()
    End Sub

    Private Sub cboColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColorFamily.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtFabric.ColorFamily = cboColorFamily.Text
    End Sub

    Private Sub btnAddColorFamily_Click(sender As Object, e As EventArgs) Handles btnAddColorFamily.Click
        Try
            If cboColorFamily.Text = String.Empty Then
                sMsg = "Please enter a color family."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            ' As with construction types, the cleaned value goes back into the combo and is saved
            ' only if it is not already stored.
            udtFabric.ColorFamily = ReplaceInvalidSearchChars(cboColorFamily.Text)
            cboColorFamily.Text = udtFabric.ColorFamily
            If Not CheckForFabricColorFamilyRecord() Then
                SaveFabricColorFamilyRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnDeleteColorFamily_Click(sender As Object, e As EventArgs) Handles btnDeleteColorFamily.Click
        Try
            If cboColorFamily.Text = String.Empty Then
                sMsg = "Please select a color family."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If
            sMsg = "This command CANNOT be undone.  Delete color family " & udtFabric.ColorFamily & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' The deletion runs only on a return value of 2, the Yes answer.
            If iResponse = 2 Then
                DeleteFabricColorFamilyRecord()
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnReports_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick, btnPrintAll.ItemClick, btnPrintBlank.ItemClick
        Dim iTag As Integer

        ' Tag 1 prints all active items with a matching footer, and Tag 0 prints the current
        ' record. Any other Tag, such as the blank report, goes straight to the report.
        iTag = CInt(e.Item.Tag)
        Try
            Select Case iTag
                Case 1
                    gsFooter = "Active " & gsStashType
                Case 0
                    If Not bRecordSaved Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Exit Sub
                    End If
            End Select
            ' Summaries are loaded before this form is disposed. The report form then opens as an
            ' MDI child of frmMain with a wait cursor shown.
            giReportType = iTag
            LoadSummaries()
            Me.Dispose()
            frmMain.Cursor = Cursors.WaitCursor
            frmReport.MdiParent = frmMain
            frmReport.Show()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub tabMain_Click(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        ' Selecting the second tab, at index 1, recalculates the summaries each time it is shown.
        If e.Page Is tabMain.TabPages(1) Then
            LoadSummaries()
        End If
    End Sub

End Class
