' Drives the fabric record form: it fills the pick lists and tree at load, moves one fabric record
' between the form's controls and the shared udtFabric structure, and opens, saves, clears or
' deletes that record. udtFabric is the hand-off point: tree clicks put a name in it,
' OpenFabricRecord loads the rest by that name and copies it into the controls, and btnSave_Click
' copies the controls back before choosing between update and insert. The bIsLoading flag is
' raised during setup so that change handlers, which would otherwise write control values into
' udtFabric or udtShow, do nothing. Colour swatches come from udtColor and photos from files under
' sImagePath.
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports System.Drawing
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Mask


Partial Public Class frmFabrics
    Inherits DevExpress.XtraEditors.XtraForm


#Region "main"

    ''' <summary>
    ''' Runs with bIsLoading raised, so the checkbox and combo handlers ignore the values set here;
    ''' the Finally block lowers the flag even when a loader throws, otherwise every guarded handler
    ''' on the form would stay inert.
    ''' </summary>
    Private Sub frmMaterials_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The two view choices are added here; btnDone_Click compares udtShow.ShowView against
            ' these exact strings.
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")

            ' Each filter combo and its udtShow field get the same starting value before
            ' LoadFabricListBox runs, in the same order the filter handlers use: set udtShow, then
            ' reload the list.
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"

            cboShowConstruction.Text = "All"
            udtShow.ShowConstruction = "All"

            cboShowColorFamily.Text = "All"
            udtShow.ShowColorFamily = "All"

            gsStashType = "Fabrics"

            LoadFabricArrays()

            LoadFabricListBox()
            LoadVendorsComboBox()

            LoadConstructionTypesCombo()
            LoadFabricsColorFamiliesCombo()
            LoadSpreadTypes()
            LoadDirectionCombo()
            LoadFabricPrintSettings()

            LoadUnitsCombo()
            LoadStretchCombos()

            ' Fills sImagePath, which the photo loading in OpenFabricRecord and the file removal
            ' in btnDelete_Click join with image names.
            GetReportsFilePath(sImagePath)

            ' Setting the checkbox here does not get past the guard in chkExpand_CheckedChanged
            ' while loading, so the tree is expanded or collapsed explicitly below.
            chkExpand.Checked = udtShow.TreeExpand
            Select Case udtShow.TreeExpand
                Case Is = False
                    tvMaterials.CollapseAll()
                Case Is = True
                    tvMaterials.ExpandAll()
            End Select

            btnPrintBlank.Visibility = BarItemVisibility.Never

            ' A record started from this blank form counts as active until chkMaterialActive
            ' changes it.
            udtFabric.Active = True

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False

        End Try
    End Sub

    Private Sub chkActive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMaterialActive.CheckedChanged
        ' The guard stops changes made during load from writing into udtFabric; OpenFabricRecord
        ' runs outside loading, so its assignment of Checked passes back through here with the
        ' same value.
        If Not bIsLoading Then
            udtFabric.Active = chkMaterialActive.Checked
        End If
    End Sub


#End Region
#Region "ribbon"

    ''' <summary>
    ''' Only a response equal to 2 from the YesNo box clears the form; ClearFabricRecord keeps
    ''' udtFabric.Name, and bRecordSaved is lowered to mark the form as not holding a saved record.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.ItemClick
        Try
            sMsg = "This command CANNOT be undone.  Clear the fabric record?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            Select Case iResponse
                Case Is = 2
                    ClearFabricRecord()
                    bRecordSaved = False

            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Needs udtFabric.Name set first, by a tree click or double-click; with no name it only shows
    ''' a message.
    ''' </summary>
    Private Sub OpenFabricRecord()
        Try

            If udtFabric.Name = String.Empty Then
                sMsg = "Please select a material record to load."
                CustomBox(sMsg, vbOK)
                Exit Sub
            Else
                ' Clearing comes before loading because ClearFabricRecord empties udtFabric's
                ' fields and the photo and swatch controls; run after LoadFabricRecord it would
                ' wipe the record just read, and without it pictures from the previous record
                ' would remain when the new one has none.
                ClearFabricRecord()
                LoadFabricRecord()
            End If

            chkMaterialActive.Checked = udtFabric.Active

            txtName.Text = udtFabric.Name
            txtStorage.Text = udtFabric.Storage
            cboConstruction.Text = udtFabric.Construction
            cboDirection.Text = udtFabric.Direction
            cboSpreadType.Text = udtFabric.SpreadType

            cboColorFamily.Text = udtFabric.ColorFamily

            txtWidth.Text = udtFabric.Width
            txtWeight.Text = udtFabric.Weight
            txtTSelvage.Text = udtFabric.TopSelvage
            txtBSelvage.Text = udtFabric.BottomSelvage
            cboHStretch.Text = udtFabric.HStretch
            cboVStretch.Text = udtFabric.VStretch

            txtDescription.Text = udtFabric.Description
            txtColors.Text = udtFabric.Colors
            txtFibers.Text = udtFabric.Fibers
            txtCare.Text = udtFabric.Care

            cboVendors.Text = udtFabric.Source
            cboUnits.Text = udtFabric.Units
            txtPrice.Text = udtFabric.Price
            txtQtyBought.Text = udtFabric.Quantity
            txtQtyLeft.Text = udtFabric.QuantityLeft
            dtPicker1.EditValue = udtFabric.DatePurchased

            ' Only the first NumColors swatches are painted from udtColor; the rest stay white
            ' from ClearFabricRecord. With NumColors = 3, picColors(0) to picColors(2) take
            ' colours and picColors(3) to picColors(9) remain white.
            If udtFabric.ColorName <> String.Empty Then
                udtColor.Name = udtFabric.ColorName
                Call LoadColorRecord()
                Dim iCount As Integer
                For iCount = 0 To udtColor.NumColors - 1
                    picColors(iCount).BackColor = udtColor.Color(iCount)
                Next iCount
            Else
                ' Without a colour name all ten swatches are whitened and udtColor is emptied so
                ' no earlier palette carries over.
                Dim iCount As Integer
                For iCount = 0 To 9
                    picColors(iCount).BackColor = Color.White
                Next iCount
                udtColor.Name = String.Empty
                udtColor.NumColors = 0
            End If

            btnClearColors.Enabled = True
            btnColors.Enabled = True

            ' A photo is shown only when its name is set and the file exists under sImagePath;
            ' otherwise the picture stays empty and its zoom button stays disabled, as
            ' ClearFabricRecord left them.
            If udtFabric.Image1 <> String.Empty Then
                GetReportsFilePath(sImagePath)
                If File.Exists(sImagePath & udtFabric.Image1) Then
                    picPhoto1.Image = LoadImageFile(sImagePath & udtFabric.Image1)
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom1.Enabled = True
                End If
            End If

            If udtFabric.Image2 <> String.Empty Then
                GetReportsFilePath(sImagePath)
                If File.Exists(sImagePath & udtFabric.Image2) Then
                    picPhoto2.Image = LoadImageFile(sImagePath & udtFabric.Image2)
                    picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom2.Enabled = True
                End If
            End If
            LoadSummaries()
            ' The form now matches the record just loaded.
            bRecordSaved = True

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ItemClick
        Try

            ' Outside retail mode a save is refused when GetFabricRecordCount returns 3, capping
            ' the evaluation stash at three fabric records.
            If Not gbRetailMode Then
                If GetFabricRecordCount() = 3 Then
                    sMsg = "This program is running in evaluation mode.  You may not save more than three fabric records."
                    CustomBox(sMsg, vbOK)
                    Exit Sub
                End If
            End If

            ' Optional fields are reset first so any control left blank is saved as an empty
            ' string or "0" rather than a value left in udtFabric by an earlier record or by a
            ' combo handler.
            udtFabric.Storage = String.Empty
            udtFabric.Construction = String.Empty
            udtFabric.Direction = String.Empty
            udtFabric.SpreadType = String.Empty
            udtFabric.Width = "0"
            udtFabric.Weight = "0"
            udtFabric.TopSelvage = "0"
            udtFabric.BottomSelvage = "0"
            udtFabric.HStretch = String.Empty
            udtFabric.VStretch = String.Empty
            udtFabric.Description = String.Empty
            udtFabric.Fibers = String.Empty
            udtFabric.Colors = String.Empty
            udtFabric.Care = String.Empty
            udtFabric.Source = String.Empty
            udtFabric.Price = "0"
            udtFabric.Quantity = "0"
            udtFabric.Units = String.Empty
            udtFabric.QuantityLeft = "0"

            ' Name, construction and width are required and checked in that order; the first blank
            ' one gets focus and ends the save.
            If txtName.Text = String.Empty Then
                sMsg = "Please enter fabric name."
                CustomBox(sMsg, vbOK)
                txtName.Focus()
                Exit Sub
            Else
                ' Name and construction pass through ReplaceInvalidSearchChars; the other fields
                ' are stored as typed, with the free-text ones trimmed.
                udtFabric.Name = ReplaceInvalidSearchChars(txtName.Text)
            End If

            If cboConstruction.Text = String.Empty Then
                sMsg = "Please enter construction type."
                CustomBox(sMsg, vbOK)
                cboConstruction.Focus()
                Exit Sub
            Else
                udtFabric.Construction = ReplaceInvalidSearchChars(cboConstruction.Text)
            End If

            If txtWidth.Text = String.Empty Then
                sMsg = "Please enter fabric width."
                CustomBox(sMsg, vbOK)
                txtWidth.Focus()
                Exit Sub
            Else
                udtFabric.Width = txtWidth.Text
            End If

            If txtStorage.Text <> String.Empty Then udtFabric.Storage = Trim(txtStorage.Text)
            If cboDirection.Text <> String.Empty Then udtFabric.Direction = cboDirection.Text
            If cboSpreadType.Text <> String.Empty Then udtFabric.SpreadType = cboSpreadType.Text
            If txtWeight.Text <> String.Empty Then udtFabric.Weight = txtWeight.Text
            If txtTSelvage.Text <> String.Empty Then udtFabric.TopSelvage = txtTSelvage.Text
            If txtBSelvage.Text <> String.Empty Then udtFabric.BottomSelvage = txtBSelvage.Text
            If cboHStretch.Text <> String.Empty Then udtFabric.HStretch = cboHStretch.Text
            If cboVStretch.Text <> String.Empty Then udtFabric.VStretch = cboVStretch.Text
            If txtDescription.Text <> String.Empty Then udtFabric.Description = Trim(txtDescription.Text)
            If txtColors.Text <> String.Empty Then udtFabric.Colors = Trim(txtColors.Text)
            If txtFibers.Text <> String.Empty Then udtFabric.Fibers = Trim(txtFibers.Text)
            If txtCare.Text <> String.Empty Then udtFabric.Care = Trim(txtCare.Text)
            If txtPrice.Text <> String.Empty Then udtFabric.Price = txtPrice.Text
            If txtQtyBought.Text <> String.Empty Then udtFabric.Quantity = txtQtyBought.Text
            If txtQtyLeft.Text <> String.Empty Then udtFabric.QuantityLeft = txtQtyLeft.Text
            If cboUnits.Text <> String.Empty Then udtFabric.Units = cboUnits.Text
            If cboVendors.Text <> String.Empty Then udtFabric.Source = cboVendors.Text
            ' CStr of the picker's EditValue stores the purchase date as text.
            udtFabric.DatePurchased = CStr(dtPicker1.EditValue)


            ' CheckForFabricRecord picks between updating an existing record and inserting a new
            ' one.
            If CheckForFabricRecord() Then
                UpdateFabricRecord()
            Else
                SaveFabricRecord()
            End If

            ' The tree and summaries are rebuilt so a newly inserted fabric appears in the tree at
            ' once.
            LoadFabricListBox()
            LoadSummaries()
            bRecordSaved = True

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpen.ItemClick
        ' Opens whatever the last tree click selected; with nothing selected the button does
        ' nothing.
        If udtFabric.Name <> String.Empty Then
            OpenFabricRecord()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick
        Try
            ' The prompt names udtFabric.Name, the record last selected in the tree or opened,
            ' which need not be the one shown in the controls.
            sMsg = "This command CANNOT be undone.  Delete fabric record " & udtFabric.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            Select Case iResponse
                Case Is = 2
                    ' A click in the tree selects a record without loading it, so the selected
                    ' record is read first: its photos are the ones to delete.
                    LoadFabricRecord()
                    ' Photo names are copied before ClearFabricRecord, which empties Image1 and
                    ' Image2; udtFabric.Name survives the clear, so the report files below are
                    ' still found by the deleted record's name.
                    Dim sImage1 As String = udtFabric.Image1
                    Dim sImage2 As String = udtFabric.Image2
                    DeleteFabricRecord()
                    ClearFabricRecord()
                    ' Report copies in the three formats are removed only if present, so a record
                    ' with no saved report deletes without error.
                    If File.Exists(gsReportPath & udtFabric.Name & ".html") Then Kill(gsReportPath & udtFabric.Name & ".html")
                    If File.Exists(gsReportPath & udtFabric.Name & ".pdf") Then Kill(gsReportPath & udtFabric.Name & ".pdf")
                    If File.Exists(gsReportPath & udtFabric.Name & ".docx") Then Kill(gsReportPath & udtFabric.Name & ".docx")
                    If File.Exists(sImagePath & sImage1) Then Kill(sImagePath & sImage1)
                    If File.Exists(sImagePath & sImage2) Then Kill(sImagePath & sImage2)
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    ''' <summary>
    ''' The form is disposed, then the active-only view is switched back to show all before
    ''' UpdateSettings runs, and the welcome form is shown inside frmMain.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        If udtShow.ShowView = "Show Active Only" Then
            udtShow.ShowView = "Show All"
        End If

        Call UpdateSettings()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub
#End Region
#Region "Materials Tree Open"

    ''' <summary>
    ''' A single click only records the node's Tag as the selected fabric name; loading waits for
    ''' btnOpen or a double-click.
    ''' </summary>
    Private Sub tvMaterials_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvMaterials.NodeMouseClick
        If Not bIsLoading Then
            udtFabric.Name = String.Empty
            udtFabric.Name = e.Node.Tag.ToString
        End If
    End Sub

    ''' <summary>
    ''' A double-click selects and opens in one step, then re-expands the tree when TreeExpand is
    ''' set.
    ''' </summary>
    Private Sub tvMaterials_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvMaterials.NodeMouseDoubleClick
        If Not bIsLoading Then
            udtFabric.Name = String.Empty
            udtFabric.Name = e.Node.Tag.ToString

            If udtFabric.Name <> String.Empty Then
                OpenFabricRecord()
            End If

            If udtShow.TreeExpand Then
                tvMaterials.ExpandAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the expand preference in udtShow and applies it to the tree at once; skipped during
    ''' load, where frmMaterials_Load applies it itself.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        If Not bIsLoading Then
            udtShow.TreeExpand = chkExpand.Checked
            Select Case udtShow.TreeExpand
                Case Is = False
                    tvMaterials.CollapseAll()
                Case Is = True
                    tvMaterials.ExpandAll()
            End Select
        End If
    End Sub
#End Region
#Region "venodrs, colors"
    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click
        frmVendors.ShowDialog()
    End Sub

    Private Sub btnColors_Click(sender As Object, e As EventArgs) Handles btnColors.Click
        frmColors.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only a response equal to 2 continues; the colour text, the colour count and all ten slots of
    ''' udtColor.Color are reset along with the swatches.
    ''' </summary>
    Private Sub btnClearColors_Click(sender As Object, e As EventArgs) Handles btnClearColors.Click
        Try

            sMsg = "This command cannot be undone.  Clear colors?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse <> 2 Then
                Exit Sub
            Else
                txtColors.Text = String.Empty
                udtColor.NumColors = 0

                Dim iCount As Integer
                For iCount = 0 To 9
                    picColors(iCount).BackColor = Color.White
                    udtColor.Color(iCount) = Nothing
                Next iCount
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region
#Region "Clear"
    ''' <summary>
    ''' Resets the report globals, the text, combo and date inputs and the photo and swatch
    ''' displays, then udtFabric's fields to empty strings or "0". udtFabric.Name and Active are
    ''' left as they were, which btnDelete_Click relies on to find report files by name after
    ''' clearing.
    ''' </summary>
    Private Sub ClearFabricRecord()

        Try

            gsReportName = ""
            gsFooter = ""

            txtName.Text = String.Empty
            txtStorage.Text = String.Empty
            cboConstruction.Text = String.Empty
            cboDirection.Text = String.Empty
            cboSpreadType.Text = String.Empty
            cboColorFamily.Text = String.Empty
            txtWidth.Text = String.Empty
            txtWeight.Text = String.Empty
            txtTSelvage.Text = String.Empty
            txtBSelvage.Text = String.Empty
            cboHStretch.Text = String.Empty
            cboVStretch.Text = String.Empty
            txtDescription.Text = String.Empty
            txtColors.Text = String.Empty
            txtFibers.Text = String.Empty
            txtCare.Text = String.Empty
            cboVendors.Text = String.Empty
            txtPrice.Text = String.Empty
            txtQtyBought.Text = String.Empty
            txtQtyLeft.Text = String.Empty
            cboUnits.Text = String.Empty
            ' The purchase date resets to today rather than to an empty value.
            dtPicker1.DateTime = Today

            btnPicZoom1.Enabled = False
            btnPicZoom2.Enabled = False
            Dim iCount As Integer
            For iCount = 0 To 9
                picColors(iCount).BackColor = Color.White
            Next iCount
            picPhoto1.Image = Nothing
            picPhoto2.Image = Nothing


            udtFabric.Storage = String.Empty
            udtFabric.Construction = String.Empty
            udtFabric.Direction = String.Empty
            udtFabric.SpreadType = String.Empty
            udtFabric.Width = "0"
            udtFabric.Weight = "0"
            udtFabric.TopSelvage = "0"
            udtFabric.BottomSelvage = "0"
            udtFabric.HStretch = String.Empty
            udtFabric.VStretch = String.Empty
            udtFabric.Description = String.Empty
            udtFabric.Fibers = String.Empty
            udtFabric.Colors = String.Empty
            udtFabric.Care = String.Empty
            udtFabric.Source = String.Empty
            udtFabric.Price = "0"
            udtFabric.Quantity = "0"
            udtFabric.Units = String.Empty
            udtFabric.QuantityLeft = "0"
            udtFabric.Image1 = String.Empty
            udtFabric.Image2 = String.Empty
            udtColor.Name = String.Empty
            udtFabric.ColorName = String.Empty
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region
#Region "Selected Index Changed"
    ''' <summary>
    ''' The filter combos write to udtShow and rebuild the tree; during load they are skipped
    ''' because frmMaterials_Load sets udtShow and fills the tree itself.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowView.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowView = cboShowView.Text
            LoadFabricListBox()
        End If

    End Sub

    Private Sub cboShowConstruction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowConstruction.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowConstruction = cboShowConstruction.Text
            LoadFabricListBox()
        End If
    End Sub

    ''' <summary>
    ''' These handlers keep udtFabric in step with picks made in the combos; btnSave_Click reads the
    ''' same combos' Text again, so saved values match either way.
    ''' </summary>
    Private Sub cboHStretch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboHStretch.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.HStretch = cboHStretch.Text
        End If
    End Sub

    Private Sub cboVStretch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboVStretch.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.VStretch = cboVStretch.Text
        End If
    End Sub

    Private Sub cboDirection_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDirection.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Direction = cboDirection.Text
        End If
    End Sub

    Private Sub cboConstruction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboConstruction.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Construction = cboConstruction.Text
        End If
    End Sub

    Private Sub cboVendors_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Source = cboVendors.Text
        End If
    End Sub

    Private Sub cboUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboUnits.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Units = cboUnits.Text

        End If
    End Sub

    Private Sub cboSpreadType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSpreadType.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.SpreadType = cboSpreadType.Text

        End If
    End Sub
#End Region

End Class
