''' <summary>
''' Saves the report shown in frmReport as a .docx in the folder of the kind chosen in the tree,
''' under the name typed.
''' </summary>
Public Class frmSaveReport

    Private Sub frmSaveReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadSaveReportControlArrays()
            LoadReportFilesTreeView()
            txtName.Text = gsReportName
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sName As String = txtName.Text.Trim()
        ' Only a kind's node names a folder; the root does not.
        If tvReports.SelectedNode Is Nothing OrElse tvReports.SelectedNode.Parent Is Nothing OrElse sName = "" Then
            CustomBox("Please choose a report folder and type a name for the report.", eMessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            gsReportDocSave = gsSystemPath & "\" & tvReports.SelectedNode.Text & "\" & sName & ".docx"
            If System.IO.File.Exists(gsReportDocSave) Then
                If CustomBox("A report of this name exists. Replace it?", eMessageBoxButtons.YesNo) <> 2 Then Exit Sub
            End If
            rtfEdit.SaveDocument(gsReportDocSave, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            Me.Dispose()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class
