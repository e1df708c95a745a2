' Handles the notion form's two photo slots and its report buttons. Each group of paired buttons
' shares one handler, which reads the slot number from the clicked control's Tag to choose the
' picture box, the udtNotion image field and the zoom button to act on. Opening copies the notion
' name into udtNotion before asking for a file. Clearing deletes the stored file under sImagePath.
' Report buttons set giReportType, reload summaries, dispose this form and show frmReport inside
' frmMain.
Imports System.IO
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class frmNotions
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click
        Dim FileName As String
        Dim sExtension As String
        Dim iImageNumber As Integer

        ' The Tag carries the slot number; the Select Case blocks below act only on 1 and 2.
        iImageNumber = CInt(CType(sender, SimpleButton).Tag)

        Try
            ' A name is required before any file dialog opens, so an unnamed notion never gets an
            ' image.
            If txtName.Text = String.Empty Then
                sMsg = "Please enter a notion name."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If

            udtNotion.Name = txtName.Text

            'Open file dialog
            With CD1
                .DefaultExt = ".png"
                ' "All Files" is listed first and so is the default filter, which is why the
                ' extension is checked again after the dialog closes.
                .Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
                .AddExtension = True
                .FileName = String.Empty
                If .ShowDialog() = DialogResult.OK Then
                    'dialog window is OK case
                    FileName = .FileName
                    sExtension = GetFileExtension(FileName)
                    ' The check uses the full path, while OpenImage also receives the extracted
                    ' extension and the slot number.
                    If IsFileExtensionValid(FileName) Then
                        OpenImage(FileName, sExtension, iImageNumber)
                        'enable fullsize button
                        Select Case iImageNumber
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
            End With
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click
        Dim iImageNumber As Integer

        iImageNumber = CInt(CType(sender, SimpleButton).Tag)
        Try
            Dim FileName As String
            Select Case iImageNumber
                Case 1
                    ' The stored value is a bare file name, so the image folder prefix is added to
                    ' get a path that can be deleted.
                    FileName = sImagePath & udtNotion.Image1
                    'delete existing photo
                    picPhoto1.Image = Nothing
                    'delete file if exists and not in use
                    If File.Exists(FileName) And Not FileInUse(FileName) Then
                        Kill(FileName)
                    End If
                    'clear filename from notion structure
                    udtNotion.Image1 = String.Empty
                    'disable zoom button
                    btnPicZoom1.Enabled = False
                Case 2
                    FileName = sImagePath & udtNotion.Image2
                    'delete existing photo
                    picPhoto2.Image = Nothing
                    'delete file if exists and not in use
                    If File.Exists(FileName) And Not FileInUse(FileName) Then
                        Kill(FileName)
                    End If
                    'clear filename from notion structure
                    udtNotion.Image2 = String.Empty
                    'disable zoom button
                    btnPicZoom2.Enabled = False
            End Select
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click
        'Display photo at full size (in frmFullSize)
        Dim iImageNumber As Integer

        ' The slot number is saved in giImageClicked before frmFullSize is shown.
        iImageNumber = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
        giImageClicked = iImageNumber
        frmFullSize.Show()
    End Sub

    Private Sub btnReports_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick, btnPrintAll.ItemClick, btnPrintBlank.ItemClick
        ' The bar item's Tag picks the report: 1 sets the footer, 0 needs a saved record, and any
        ' other value goes straight to the report.
        Dim iReportType As Integer = CInt(e.Item.Tag)

        Try
            Select Case iReportType
                Case 1 'Print Active Notions
                    gsFooter = "Active " & gsStashType
                Case 0
                    ' A report of type 0 needs a loaded or saved record, so it is refused until
                    ' bRecordSaved is set.
                    If Not bRecordSaved Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Exit Sub
                    End If
            End Select

            ' The report type and summaries are set up before Dispose closes this form, which ends
            ' any later use of it.
            giReportType = iReportType

            LoadSummaries()

            'close this window
            Dispose()

            'display report
            frmMain.Cursor = Cursors.WaitCursor
            With frmReport
                .MdiParent = frmMain
                .Show()
            End With

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub tabMain_Click(sender As Object, e As TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        ' Summaries are reloaded each time the second tab page (index 1) becomes selected.
        If e.Page Is tabMain.TabPages(1) Then
            LoadSummaries()
        End If
    End Sub

End Class
