''' <summary>
''' Lists the reports (.docx) in the folder of the kind chosen in the tree and shows the one picked
''' in frmReport.
''' </summary>
Public Class frmOpenReport

    Private sFolder As String = ""

    Private Sub frmOpenReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadOpenReportControlArrays()
            LoadReportFilesTreeView()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub tvReports_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvReports.AfterSelect
        lstReports.Items.Clear()
        ' The root has no folder of its own.
        If e.Node.Parent Is Nothing Then Exit Sub
        sFolder = gsSystemPath & "\" & e.Node.Text & "\"
        If Not System.IO.Directory.Exists(sFolder) Then Exit Sub
        For Each sFile As String In System.IO.Directory.GetFiles(sFolder, "*.docx")
            lstReports.Items.Add(System.IO.Path.GetFileNameWithoutExtension(sFile))
        Next
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click, lstReports.DoubleClick
        If lstReports.SelectedItem Is Nothing Then
            CustomBox("Please choose a report folder and a report.", eMessageBoxButtons.OK)
            Exit Sub
        End If
        Try
            gsReportDocLoad = sFolder & CStr(lstReports.SelectedItem) & ".docx"
            gsReportName = CStr(lstReports.SelectedItem)
            ' A saved report keeps its page setup and footer.
            RTFLoadDocument(frmReport.rtfEdit, gsReportDocLoad)
            Me.Dispose()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class
