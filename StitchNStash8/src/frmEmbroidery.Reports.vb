' Handles the embroidery form's report actions: deleting a color family after a Yes/No prompt,
' opening the report form, and refreshing summaries when the second tab is shown. Report buttons
' carry their report type in Tag; the handler checks it, stores it in giReportType and calls
' LoadSummaries before disposing this form and showing frmReport inside frmMain.
Imports DevExpress.XtraTab

Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"
#End Region

#Region "Buttons"
    Private Sub btnDeleteColorFamily_Click(sender As Object, e As EventArgs) Handles btnDeleteColorFamily.Click
        Try
            ' An empty combo text stops here, so the delete prompt never appears.
            If cboColorFamily.Text = String.Empty Then
                sMsg = "Please select a color family."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub
            End If

            sMsg = "This command CANNOT be undone.  Delete color family " & udtEmbroidery.ColorFamily & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' The record is deleted only when CustomBox returns 2; any other answer does nothing.
            If iResponse = 2 Then
                DeleteEmbroideryColorFamilyRecord()
            Else

            End If

        Catch Exception As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, Exception)
        End Try
    End Sub

    Private Sub btnReports_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
    Handles btnPrint.ItemClick, btnPrintAll.ItemClick, btnPrintBlank.ItemClick

        ' Tag selects the report type: 1 and 0 get the extra handling below, and any other value
        ' goes straight to the report.
        Dim iTemp As Integer = CInt(e.Item.Tag)

        Try
            Select Case iTemp
                Case 1
                    gsFooter = "Active " & gsStashType
                Case 0
                    ' Type 0 reports on the current record, so it needs a loaded or saved one.
                    If bRecordSaved = False Then
                        sMsg = "Please load or save a record and then choose Report."
                        CustomBox(sMsg, eMessageBoxButtons.OK)
                        Exit Sub
                    Else

                    End If
                Case Else

            End Select

            ' Type and summaries are set before Dispose so the report form can read them.
            giReportType = iTemp
            LoadSummaries()
            Me.Dispose()

            My.Forms.frmMain.Cursor = Cursors.WaitCursor
            My.Forms.frmReport.MdiParent = My.Forms.frmMain
            My.Forms.frmReport.Show()

        Catch Exception As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, Exception)
        End Try
    End Sub

#End Region

#Region "Tabs"
    Private Sub tabMain_Click(sender As Object, e As TabPageChangedEventArgs) _
    Handles tabMain.SelectedPageChanged
        ' Index 1 is the second page, so its summaries reload every time it is selected.
        If e.Page Is tabMain.TabPages.Item(1) Then
            LoadSummaries()
        Else

        End If
    End Sub

#End Region

End Class
