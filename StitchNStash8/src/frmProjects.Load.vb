' Sets up the projects form when it loads, lets the active checkbox update the current project,
' and clears the project record on confirmation. The load handler keeps bIsLoading set for its
' whole run, so the checkbox handler ignores changes made while controls are being filled. Finally
' resets the flag even when loading throws.
Partial Public Class frmProjects
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmProjects_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Me.cboShowView.Properties.Items.Add("Show All")
            Me.cboShowView.Properties.Items.Add("Show Active Only")

            Me.cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"
            Me.cboShowType.Text = "All"
            udtShow.ShowType = "All"

            gsStashType = "Projects"

            LoadProjectArrays()
            LoadProjectsListBox()
            LoadProjectTypesCombo()
            LoadProjectFabricsCombo()
            LoadProjectPatternsCombo()
            LoadProjectSettings()
            GetReportsFilePath(sImagePath)

            ' The checkbox and the tree both follow udtShow.TreeExpand as it stands after the
            ' loaders above have run.
            chkExpand.Checked = udtShow.TreeExpand
            Select Case udtShow.TreeExpand
                Case False
                    Me.tvProjects.CollapseAll()
                Case True
                    Me.tvProjects.ExpandAll()
            End Select

            Me.btnPrintBlank.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            ' After loading, the current project starts out flagged active.
            udtProject.Active = True

        Catch ex As Exception
            ' Passes this handler's name, along with the exception, to GeneralError.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkProjectActive.CheckedChanged

        If bIsLoading = True Then Exit Sub
        udtProject.Active = Me.chkProjectActive.Checked

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        Try
            sMsg = "This command CANNOT be undone.  Clear the project record?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            Select Case iResponse
                ' Only a response of 2 from CustomBox clears the record; any other value leaves it
                ' unchanged.
                Case 2
                    ClearProjectRecord()
                    bRecordSaved = False
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
