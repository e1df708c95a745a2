' Sets up the equipment form on load and copies a chosen equipment record into its controls. Load
' applies the skin, sets the view and type filters in udtShow, then runs the array, list, vendor,
' type, settings and image-path loaders in turn while bIsLoading holds back the active-checkbox
' handler. OpenEquipmentRecord needs udtEquipment.Name set first; it clears the screen, loads
' udtEquipment, fills every field, shows up to two photos found under sImagePath, loads summaries
' and sets bRecordSaved. btnNew clears the screen after confirmation and sets bRecordSaved to
' False, so the two paths leave that flag in opposite states.
Partial Public Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEquipment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set before any control is touched, so handlers such as chkActive_CheckedChanged
            ' ignore the changes Load makes; the Finally block resets it even when a step throws.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'cboShowView properties
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"
            'cboShowType properties
            cboShowType.Text = "All"
            udtShow.ShowType = "All"

            'Set Stash Type
            gsStashType = "Equipment"

            Call LoadEquipmentArrays()
            Call LoadEquipmentListBox()
            Call LoadVendorsComboBox()
            Call LoadEquipmentTypesCombo()
            Call LoadEquipmentSettings()
            ' GetReportsFilePath fills sImagePath here, and OpenEquipmentRecord calls it again
            ' before building each photo path.
            Call GetReportsFilePath(sImagePath)

            chkExpand.Checked = udtShow.TreeExpand
            ' The tree's starting state follows the stored udtShow.TreeExpand value, which
            ' chkExpand is set to match just above.
            Select Case udtShow.TreeExpand
                Case False
                    tvEquipment.CollapseAll()
                Case True
                    tvEquipment.ExpandAll()
            End Select
            btnPrintBlank.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            ' The working record starts out flagged active once the form is ready.
            udtEquipment.Active = True
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEquipmentActive.CheckedChanged
        ' Returns early while Load runs, so setting up the checkbox cannot overwrite
        ' udtEquipment.Active.
        If bIsLoading = True Then Exit Sub
        udtEquipment.Active = chkEquipmentActive.Checked
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick
        Try
            sMsg = "This command CANNOT be undone.  Clear the screen?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            ' Only a CustomBox result of 2 goes on to clear the screen; any other answer returns
            ' with nothing changed.
            If iResponse <> 2 Then Exit Sub
            Call ClearEquipmentRecord()
            ' A cleared screen is treated as not yet saved.
            bRecordSaved = False
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub OpenEquipmentRecord()
        Try
            'Error checking
            If udtEquipment.Name = vbNullString Then
                sMsg = "Please select a record to load."
                Call CustomBox(sMsg, vbOK)
                Exit Sub
            End If

            ' Clearing runs before LoadEquipmentRecord and the field assignments, so the loaded
            ' values are written last.
            Call ClearEquipmentRecord()

            Call LoadEquipmentRecord()

            chkEquipmentActive.Checked = udtEquipment.Active
            txtName.Text = udtEquipment.Name
            txtStorage.Text = udtEquipment.Storage
            cboType.Text = udtEquipment.Type
            txtMfg.Text = udtEquipment.Mfg
            txtModel.Text = udtEquipment.Model
            txtSerialNum.Text = udtEquipment.Serial
            txtWarranty.Text = udtEquipment.Warranty
            txtDescription.Text = udtEquipment.Description
            txtAccessories.Text = udtEquipment.Accessories
            txtDimensions.Text = udtEquipment.Dimensions
            rtfNotes.Text = udtEquipment.Notes
            cboVendors.Text = udtEquipment.Source
            txtPrice.Text = udtEquipment.Price
            txtQtyBought.Text = udtEquipment.Quantity
            txtQtyLeft.Text = udtEquipment.QtyLeft
            dtPicker1.EditValue = udtEquipment.DatePurchased

            'Get Pictures if any
            If udtEquipment.Image1 <> vbNullString Then
                'Config the path to reflect the database attachment FILEpath
                Call GetReportsFilePath(sImagePath)
                If System.IO.File.Exists(sImagePath & udtEquipment.Image1) = True Then
                    picPhoto1.Image = LoadImageFile(sImagePath & udtEquipment.Image1)
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom1.Enabled = True
                End If
            End If

            If udtEquipment.Image2 <> vbNullString Then
                'Config the path to reflect the database attachment FILEpath
                Call GetReportsFilePath(sImagePath)
                If System.IO.File.Exists(sImagePath & udtEquipment.Image2) = True Then
                    picPhoto2.Image = LoadImageFile(sImagePath & udtEquipment.Image2)
                    picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom2.Enabled = True
                End If
            End If

            Call LoadSummaries()

            'Set the flag
            bRecordSaved = True
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Class
