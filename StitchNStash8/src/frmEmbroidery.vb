Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports System.ComponentModel

Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Label14 As Label
    Public WithEvents Label11 As Label
    Public WithEvents Label5 As Label


    Private Sub frmEmbroidery_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Stays True for the whole load, so chkActive_CheckedChanged leaves
            ' udtEmbroidery.Active alone while controls are filled.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)


            'always reload list of stash names when the screen is first loaded
            'use the appropriate list below, the next line is for embroidery screen
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            ' Matches the first item just added, so the view starts unfiltered.
            cboShowView.Text = "Show All"

            ' The udtShow filter values are kept equal to the combo text set beside them.
            udtShow.ShowView = "Show All"

            cboShowCategory.Text = "All"
            udtShow.ShowCategory = "All"

            cboShowCompany.Text = "All"
            udtShow.ShowCompany = "All"


            cboShowColorFamily.Text = "All"
            udtShow.ShowColorFamily = "All"


            'always reload category, brand and/or series & archive combos in case user has added one in a different version of the program
            gsStashType = "Embroidery"

            LoadEmbroideryArrays()
            LoadEmbroideryListBox()
            LoadVendorsComboBox()

            LoadEmbroideryCategoriesCombo()
            LoadEmbroideryCompaniesCombo()
            LoadEmbroideryColorFamiliesCombo()

            LoadEmbroiderySettings()

            GetReportsFilePath(sImagePath)

            'set whether the treeview is expanded or not
            chkExpand.Checked = udtShow.TreeExpand
            ' The tree's expanded state follows the saved setting, and chkExpand shows the same
            ' value.
            Select Case udtShow.TreeExpand
                Case False : tvEmbroidery.CollapseAll()
                Case True : tvEmbroidery.ExpandAll()
            End Select

            ' This screen never offers the blank printout.
            btnPrintBlank.Visibility = BarItemVisibility.Never

            ' A freshly loaded screen starts with its item marked active.
            udtEmbroidery.Active = True


        Catch ex As Exception
            ' The method name is taken by reflection so GeneralError reports which handler failed.
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, ex)

        Finally
            ' Reset even after an error, otherwise every later Active checkbox change would be
            ' ignored.
            bIsLoading = False
        End Try


    End Sub


    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmbroideryActive.CheckedChanged
        ' Changes made while the form loads are not user edits and must not overwrite the item's
        ' active flag.
        If bIsLoading = True Then Exit Sub
        udtEmbroidery.Active = chkEmbroideryActive.Checked

    End Sub


    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        Try

            'now since data is available, blank box to add
            sMsg = "This command CANNOT be undone.  Clear the screen?"
            iResponse = CustomBox(sMsg, eMsgBoxStyle.YesNo)

            ' The record is cleared only when CustomBox returns 2; any other response leaves the
            ' screen as it is.
            If iResponse = 2 Then
                ClearEmbroideryRecord()

                ' A cleared screen counts as an unsaved record.
                bRecordSaved = False


            End If

        Catch ex As Exception
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, ex)

        End Try

    End Sub


End Class
