' Drives the notions record screen: on load it fills the filter combos, pick lists and the record
' tree, and afterwards keeps the shared udtNotion and udtShow structures in step with the
' controls. A tree click stores only the record name in udtNotion.Name. A double click or Open
' then reads the stored row into udtNotion and copies it onto the controls, colour swatches and
' photos. Save works the other way: it resets udtNotion's optional fields, copies the controls
' back, and then updates or inserts. Each change handler copies a control value into udtNotion or
' udtShow and returns at once while bIsLoading is True, which is how Form Load fills the controls
' without triggering them.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports System.IO

Partial Public Class frmNotions
    Inherits XtraForm

#Region " Form Code "

#Region " Form Load "

    ''' <summary>
    ''' Fills the form once. The order matters: the filter values in udtShow are set before
    ''' LoadNotionsListBox builds the tree, and LoadNotionsSettings runs before udtShow.TreeExpand
    ''' is read below.
    ''' </summary>
    Private Sub frmNotions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Held True for the whole load so the change handlers ignore the values being set
            ' here. The Finally block clears it even when a step throws; otherwise every handler
            ' would stay silenced.
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'these are the two choices (show all or show active only)
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")

            'set filters
            cboShowView.Text = "Show All"
            ' Both the combo text and udtShow are set, because the SelectedIndexChanged handler
            ' that normally copies one into the other exits while bIsLoading is True.
            udtShow.ShowView = "Show All"

            cboShowNConstruction.Text = "All"
            udtShow.ShowConstruction = "All"

            cboShowColorFamily.Text = "All"
            udtShow.ShowColorFamily = "All"

            cboShowNType.Text = "All"
            udtShow.ShowType = "All"

            gsStashType = "Notions"

            LoadNotionsArrays()
            LoadNotionsListBox()

            LoadVendorsComboBox()

            LoadNotionsConstruction()
            LoadNotionsTypesCombo()
            LoadNotionsColorFamilyCombo()

            LoadNotionsSettings()

            LoadUnitsCombo()

            'only used in group method to remove files with missing photos
            GetReportsFilePath(sImagePath)

            'get tree view expand property
            chkExpand.Checked = udtShow.TreeExpand
            ' Setting chkExpand.Checked above does not expand or collapse the tree, because its
            ' handler exits during load, so the tree is set here directly.
            Select Case udtShow.TreeExpand

                Case False
                    tvNotions.CollapseAll()

                Case True
                    tvNotions.ExpandAll()

            End Select

            'hide the print blank command
            btnPrintBlank.Visibility = BarItemVisibility.Never

            ' ClearNotionRecord never resets Active, so a record started with New keeps whatever
            ' value was last placed here or copied in by the checkbox handler.
            udtNotion.Active = True

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally

            bIsLoading = False

        End Try

    End Sub

#End Region

#Region " Control Changes "

    ''' <summary>
    ''' btnSave_Click does not read chkNotionActive itself; it relies on this handler having copied
    ''' the checkbox into udtNotion.Active.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotionActive.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtNotion.Active = chkNotionActive.Checked

    End Sub

#End Region

#Region " Button Clicks "

    ''' <summary>
    ''' Asks first, and any answer other than 2 leaves the screen as it is. After clearing,
    ''' bRecordSaved is False so the blank form counts as unsaved.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick

        Try

            sMsg = "This command CANNOT be undone.  Clear the screen?"

            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)

            If iResponse <> 2 Then Exit Sub

            ClearNotionRecord()
            bRecordSaved = False

            Exit Sub

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Shows the record whose name is in udtNotion.Name, as set by a tree click. ClearNotionRecord
    ''' leaves udtNotion.Name alone, which is why the name is still there when LoadNotionsRecord
    ''' runs straight after the clear.
    ''' </summary>
    Private Sub OpenNotionRecord()

        Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try

            If udtNotion.Name = String.Empty Then

                sMsg = "Please select a record to load."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub

            End If

            ClearNotionRecord()

            LoadNotionsRecord()

            chkNotionActive.Checked = udtNotion.Active
            txtName.Text = udtNotion.Name
            txtStorage.Text = udtNotion.Storage
            cboConstruction.Text = udtNotion.Construction
            cboType.Text = udtNotion.Type
            cboColorFamily.Text = udtNotion.ColorFamily
            txtWidth.Text = udtNotion.Width
            txtWeight.Text = udtNotion.Weight
            txtSize.Text = udtNotion.Size
            txtLength.Text = udtNotion.Length
            txtDescription.Text = udtNotion.Description
            txtColors.Text = udtNotion.Colors
            txtFibers.Text = udtNotion.Fibers
            txtCare.Text = udtNotion.Care
            cboVendors.Text = udtNotion.Source
            cboUnits.Text = udtNotion.Units
            txtPrice.Text = udtNotion.Price
            txtQtyBought.Text = udtNotion.Quantity
            txtQtyLeft.Text = udtNotion.QuantityLeft

            dtPicker1.EditValue = udtNotion.DatePurchased

            ' A record with a linked colour set paints its first udtColor.NumColors swatches from
            ' that set. With NumColors = 3, swatches 0 to 2 get colours and 3 to 9 stay white from
            ' the clear above. Without a link, all ten swatches are whitened and udtColor is
            ' emptied so no earlier colour set carries over.
            If udtNotion.ColorName <> String.Empty Then

                udtColor.Name = udtNotion.ColorName
                LoadColorRecord()

                For i = 0 To udtColor.NumColors - 1
                    picColors(i).BackColor = udtColor.Color(i)
                Next

            Else

                For i = 0 To 9
                    picColors(i).BackColor = Color.White
                Next

                udtColor.Name = String.Empty
                udtColor.NumColors = 0

            End If

            btnClearColors.Enabled = True
            btnColors.Enabled = True

            ' A photo is shown only when its file is found under sImagePath. If the stored name
            ' has no file, the picture stays empty from ClearNotionRecord and the zoom button is
            ' left as it was.
            If udtNotion.Image1 <> String.Empty Then

                'image exists in database.  does it exist in the image folder?
                GetReportsFilePath(sImagePath)

                If System.IO.File.Exists(sImagePath & udtNotion.Image1) = True Then

                    picPhoto1.Image = LoadImageFile(sImagePath & udtNotion.Image1)
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom1.Enabled = True

                End If

            End If

            If udtNotion.Image2 <> String.Empty Then

                'image exists in database.  does it exist in the image folder?
                GetReportsFilePath(sImagePath)

                If System.IO.File.Exists(sImagePath & udtNotion.Image2) = True Then

                    picPhoto2.Image = LoadImageFile(sImagePath & udtNotion.Image2)
                    picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom2.Enabled = True

                End If
            End If

            LoadSummaries()

            ' Marks the screen as matching the stored record.
            bRecordSaved = True

        Catch ex As Exception

            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds udtNotion from the controls and writes it, updating when CheckForNotionsRecord finds
    ''' a match and inserting otherwise.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        Try

            ' In evaluation mode the save stops before anything is written when
            ' GetNotionsRecordCount returns 3. This also blocks saving changes to one of those
            ' three records.
            If gbRetailMode = False Then

                If GetNotionsRecordCount() = 3 Then

                    sMsg = "This program is running in evaluation mode.  You may not save more than three notions records."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Exit Sub

                End If

            End If

            ' Optional fields are reset to empty or "0" first, so a blank control saves as that
            ' default rather than the value left from the previously opened record; a blank
            ' txtWidth, for example, stores Width "0". Image1, Image2, ColorName, ColorFamily and
            ' Active are not reset and keep what udtNotion already holds.
            udtNotion.Storage = String.Empty
            udtNotion.Construction = String.Empty
            udtNotion.Type = String.Empty
            udtNotion.Width = "0"
            udtNotion.Weight = "0"
            udtNotion.Size = "0"
            udtNotion.Length = "0"
            udtNotion.Description = String.Empty
            udtNotion.Fibers = String.Empty
            udtNotion.Colors = String.Empty
            udtNotion.Care = String.Empty
            udtNotion.Source = String.Empty
            udtNotion.Price = "0"
            udtNotion.Quantity = "0"
            udtNotion.Units = String.Empty
            udtNotion.QuantityLeft = "0"

            ' Name, construction and type are required. Each check returns with focus on the empty
            ' control, leaving udtNotion partly reset but nothing written.
            If txtName.Text = String.Empty Then

                sMsg = "Please enter notion name."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                txtName.Focus()
                Exit Sub

            End If

            ' The three required values pass through ReplaceInvalidSearchChars. The free-text
            ' fields below are only trimmed, and the measurement, price and quantity fields are
            ' copied exactly as typed.
            udtNotion.Name = ReplaceInvalidSearchChars(txtName.Text)

            If cboConstruction.Text = String.Empty Then

                sMsg = "Please enter construction type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboConstruction.Focus()
                Exit Sub

            End If

            udtNotion.Construction = ReplaceInvalidSearchChars(cboConstruction.Text)

            If cboType.Text = String.Empty Then

                sMsg = "Please enter notion type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                cboType.Focus()
                Exit Sub

            End If

            udtNotion.Type = ReplaceInvalidSearchChars(cboType.Text)

            'check text boxes
            If txtStorage.Text <> String.Empty Then udtNotion.Storage = Trim(txtStorage.Text)
            If txtWidth.Text <> String.Empty Then udtNotion.Width = txtWidth.Text
            If txtWeight.Text <> String.Empty Then udtNotion.Weight = txtWeight.Text
            If txtSize.Text <> String.Empty Then udtNotion.Size = txtSize.Text
            If txtLength.Text <> String.Empty Then udtNotion.Length = txtLength.Text
            If txtDescription.Text <> String.Empty Then udtNotion.Description = Trim(txtDescription.Text)
            If txtColors.Text <> String.Empty Then udtNotion.Colors = Trim(txtColors.Text)
            If txtFibers.Text <> String.Empty Then udtNotion.Fibers = Trim(txtFibers.Text)
            If txtCare.Text <> String.Empty Then udtNotion.Care = Trim(txtCare.Text)
            If txtPrice.Text <> String.Empty Then udtNotion.Price = txtPrice.Text
            If txtQtyBought.Text <> String.Empty Then udtNotion.Quantity = txtQtyBought.Text
            If txtQtyLeft.Text <> String.Empty Then udtNotion.QuantityLeft = txtQtyLeft.Text

            'check combo boxes
            If cboUnits.Text <> String.Empty Then udtNotion.Units = cboUnits.Text
            If cboVendors.Text <> String.Empty Then udtNotion.Source = cboVendors.Text

            ' Copied from the picker even when unchanged. ClearNotionRecord sets the picker to
            ' today, so a new record defaults to the current date.
            udtNotion.DatePurchased = dtPicker1.EditValue

            If CheckForNotionsRecord() = True Then
                UpdateNotionsRecord()
            Else
                SaveNotionsRecord()
            End If

            ' The tree is rebuilt so a newly inserted name appears, then the summaries are
            ' refreshed.
            LoadNotionsListBox()

            LoadSummaries()

            bRecordSaved = True

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Because of the empty-name check here, Open with nothing selected does nothing instead of
    ''' showing OpenNotionRecord's prompt.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick

        If udtNotion.Name <> String.Empty Then OpenNotionRecord()

    End Sub

    ''' <summary>
    ''' Deletes the selected record after a confirmation of 2, then removes its report files and
    ''' photo files.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        sMsg = "This command CANNOT be undone.  Delete notion record " + udtNotion.Name + "?"

        iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
        If iResponse <> 2 Then Exit Sub

        ' A tree click sets only the name, so the selected record's row is read first; the image
        ' names are copied from it, because ClearNotionRecord empties Image1 and Image2.
        If CheckForNotionsRecord() Then LoadNotionsRecord()
        Dim sImage1 As String = udtNotion.Image1
        Dim sImage2 As String = udtNotion.Image2
        DeleteNotionsRecord()
        ClearNotionRecord()

        'delete any files
        GetReportsFilePath(sImagePath)
        ' Report files are named after the record, and udtNotion.Name still holds it because
        ' ClearNotionRecord does not clear it. The .html, .pdf and .docx copies under gsReportPath
        ' are each removed only if present.
        If File.Exists(gsReportPath & udtNotion.Name & ".html") = True Then Kill(gsReportPath & udtNotion.Name & ".html")
        If File.Exists(gsReportPath & udtNotion.Name & ".pdf") = True Then Kill(gsReportPath & udtNotion.Name & ".pdf")
        If File.Exists(gsReportPath & udtNotion.Name & ".docx") = True Then Kill(gsReportPath & udtNotion.Name & ".docx")
        If File.Exists(sImagePath & sImage1) = True Then Kill(sImagePath & sImage1)
        If File.Exists(sImagePath & sImage2) = True Then Kill(sImagePath & sImage2)

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

    ''' <summary>
    ''' The form is disposed before the settings are written. A "Show Active Only" view is turned
    ''' back to "Show All" first, so that value is not the one stored by UpdateSettings.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        Me.Dispose()

        If udtShow.ShowView = "Show Active Only" Then udtShow.ShowView = "Show All"
        UpdateSettings()

        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

#End Region

#Region " Tree View"

    ''' <summary>
    ''' A single click only selects: the node's Tag string becomes udtNotion.Name, which Open and
    ''' Delete then use.
    ''' </summary>
    Private Sub tvNotions_NodeMouseClick(sender As Object, e As Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvNotions.NodeMouseClick

        If bIsLoading = True Then Exit Sub

        udtNotion.Name = String.Empty
        udtNotion.Name = e.Node.Tag.ToString

    End Sub

    ''' <summary>
    ''' Selects and opens in one step. A double click also toggles the node's expansion in a
    ''' TreeView, so the tree is expanded again when the expand setting is on.
    ''' </summary>
    Private Sub tvNotions_NodeMouseDoubleClick(sender As Object, e As Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvNotions.NodeMouseDoubleClick

        If bIsLoading = True Then Exit Sub

        udtNotion.Name = String.Empty
        udtNotion.Name = e.Node.Tag.ToString

        If udtNotion.Name <> String.Empty Then OpenNotionRecord()

        If udtShow.TreeExpand = True Then tvNotions.ExpandAll()

    End Sub

    ''' <summary>
    ''' Stores the choice in udtShow.TreeExpand, which Form Load reads when the form next opens, and
    ''' applies it to the tree now.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading = True Then Exit Sub

        udtShow.TreeExpand = chkExpand.Checked

        Select Case udtShow.TreeExpand

            Case False
                tvNotions.CollapseAll()

            Case True
                tvNotions.ExpandAll()

        End Select

    End Sub

#End Region

#Region " Colors "

    ''' <summary>
    ''' Both dialogs are modal, so this form waits until they close.
    ''' </summary>
    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click

        frmVendors.ShowDialog()

    End Sub

    Private Sub btnColors_Click(sender As Object, e As EventArgs) Handles btnColors.Click

        frmColors.ShowDialog()

    End Sub

    ''' <summary>
    ''' After a confirmation of 2, empties the colour text, the ten swatches and the ten entries of
    ''' udtColor.Color, and sets NumColors to zero.
    ''' </summary>
    Private Sub btnClearColors_Click(sender As Object, e As EventArgs) Handles btnClearColors.Click

        Try

            sMsg = "This command cannot be undone.  Clear colors?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse <> 2 Then Exit Sub

            txtColors.Text = String.Empty
            udtColor.NumColors = 0

            For i = 0 To 9

                picColors(i).BackColor = Color.White
                udtColor.Color(i) = Nothing

            Next

            Exit Sub

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

#End Region

#Region " Record Methods "

    ''' <summary>
    ''' Resets the controls and udtNotion to an empty record and blanks the report name and footer
    ''' globals. udtNotion.Name, Active, ColorFamily and DatePurchased are left unchanged;
    ''' OpenNotionRecord and btnDelete_Click rely on Name surviving.
    ''' </summary>
    Private Sub ClearNotionRecord()

        Try

            gsReportName = ""
            gsFooter = ""

            txtName.Text = String.Empty
            txtStorage.Text = String.Empty
            cboConstruction.Text = String.Empty
            cboType.Text = String.Empty
            cboColorFamily.Text = String.Empty
            txtWidth.Text = String.Empty
            txtWeight.Text = String.Empty
            txtSize.Text = String.Empty
            txtLength.Text = String.Empty
            txtDescription.Text = String.Empty
            txtColors.Text = String.Empty
            txtFibers.Text = String.Empty
            txtCare.Text = String.Empty
            cboVendors.Text = String.Empty
            txtPrice.Text = String.Empty
            txtQtyBought.Text = String.Empty
            txtQtyLeft.Text = String.Empty
            cboUnits.Text = String.Empty
            dtPicker1.DateTime = Today

            For i = 0 To 9

                picColors(i).BackColor = Color.White

            Next
            picPhoto1.Image = Nothing
            picPhoto2.Image = Nothing

            ' These defaults match the ones btnSave_Click applies: text fields empty and numeric
            ' fields "0".
            udtNotion.Storage = String.Empty
            udtNotion.Construction = String.Empty
            udtNotion.Type = String.Empty
            udtNotion.Width = "0"
            udtNotion.Weight = "0"
            udtNotion.Size = "0"
            udtNotion.Length = "0"
            udtNotion.Description = String.Empty
            udtNotion.Fibers = String.Empty
            udtNotion.Colors = String.Empty
            udtNotion.Care = String.Empty
            udtNotion.Source = String.Empty
            udtNotion.Price = "0"
            udtNotion.Quantity = "0"
            udtNotion.Units = String.Empty
            udtNotion.QuantityLeft = "0"
            udtNotion.Image1 = String.Empty
            udtNotion.Image2 = String.Empty
            udtColor.Name = String.Empty
            udtNotion.ColorName = String.Empty

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

#End Region

#Region " Combos & Controls "

    ''' <summary>
    ''' Each filter combo stores its text in udtShow before LoadNotionsListBox rebuilds the tree.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowView = cboShowView.Text

        LoadNotionsListBox()

    End Sub

    Private Sub cboShowConstruction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowNConstruction.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowConstruction = cboShowNConstruction.Text

        LoadNotionsListBox()

    End Sub

    Private Sub cboShowNType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowNType.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowType = cboShowNType.Text

        LoadNotionsListBox()

    End Sub

    ''' <summary>
    ''' Keeps udtNotion in step as the selection changes, although btnSave_Click still reads
    ''' construction, vendor and units from the controls.
    ''' </summary>
    Private Sub cboConstruction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboConstruction.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtNotion.Construction = cboConstruction.Text

    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtNotion.Source = cboVendors.Text

    End Sub

    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowColorFamily.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowColorFamily = cboShowColorFamily.Text

        LoadNotionsListBox()

    End Sub

    Private Sub cboColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColorFamily.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtNotion.ColorFamily = cboColorFamily.Text

    End Sub

    ''' <summary>
    ''' The typed family is cleaned with ReplaceInvalidSearchChars and written back to the combo so
    ''' the user sees the stored form. It is saved only when CheckForNotionsColorFamilyRecord finds
    ''' no match, so re-adding an existing family does nothing.
    ''' </summary>
    Private Sub btnAddColorFamily_Click(sender As Object, e As EventArgs) Handles btnAddColorFamily.Click

        If cboColorFamily.Text = String.Empty Then

            sMsg = "Please enter a color family."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub

        End If

        udtNotion.ColorFamily = ReplaceInvalidSearchChars(cboColorFamily.Text)
        cboColorFamily.Text = udtNotion.ColorFamily

        If CheckForNotionsColorFamilyRecord() = False Then SaveNotionsColorFamilyRecord()

    End Sub

    ''' <summary>
    ''' Requires a family in the combo and a confirmation of 2 before DeleteNotionsColorFamilyRecord
    ''' runs. The prompt names udtNotion.ColorFamily, which cboColorFamily's handler sets from the
    ''' combo.
    ''' </summary>
    Private Sub btnDeleteColorFamily_Click(sender As Object, e As EventArgs) Handles btnDeleteColorFamily.Click

        If cboColorFamily.Text = String.Empty Then

            sMsg = "Please select a color family."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub

        End If

        sMsg = "This command CANNOT be undone.  Delete color family " + udtNotion.ColorFamily + "?"

        iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
        If iResponse <> 2 Then Exit Sub

        DeleteNotionsColorFamilyRecord()

    End Sub

    Private Sub cboUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUnits.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtNotion.Units = cboUnits.Text

    End Sub

    ''' <summary>
    ''' Keeps DatePurchased current between saves; btnSave_Click copies the picker value again in
    ''' any case.
    ''' </summary>
    Private Sub dtPicker1_EditValueChanged(sender As Object, e As EventArgs) Handles dtPicker1.EditValueChanged

        If bIsLoading = True Then Exit Sub

        udtNotion.DatePurchased = dtPicker1.EditValue

    End Sub

    ''' <summary>
    ''' Cleans the chosen type and writes it back, so the combo shows the same form that
    ''' btnSave_Click and btnAddNType_Click store.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtNotion.Type = ReplaceInvalidSearchChars(cboType.Text)
        cboType.Text = udtNotion.Type

    End Sub

    ''' <summary>
    ''' Follows the colour family pattern: the type is cleaned, written back, and saved only if
    ''' CheckForNotionsTypeRecord finds none.
    ''' </summary>
    Private Sub btnAddNType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click

        Try

            If cboType.Text = String.Empty Then

                sMsg = "Please enter a notion type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub

            End If

            udtNotion.Type = ReplaceInvalidSearchChars(cboType.Text)
            cboType.Text = udtNotion.Type

            If CheckForNotionsTypeRecord() = False Then SaveNotionsTypeRecord()

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Requires a type in the combo and a confirmation of 2 before DeleteNotionsTypeRecord runs.
    ''' The prompt shows udtNotion.Type, which cboType's handler sets.
    ''' </summary>
    Private Sub btnDeleteNType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click

        Try

            If cboType.Text = String.Empty Then

                sMsg = "Please select a notion type."
                CustomBox(sMsg, eMessageBoxButtons.OK)
                Exit Sub

            End If

            sMsg = "This command CANNOT be undone.  Delete notion type " + udtNotion.Type + "?"

            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse <> 2 Then Exit Sub

            DeleteNotionsTypeRecord()

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

#End Region

#End Region

End Class
