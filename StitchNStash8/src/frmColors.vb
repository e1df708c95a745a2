Imports System.Drawing.Color
Imports System.ComponentModel.Design
Imports System.Reflection
Imports DevExpress.LookAndFeel

Public Class frmColors
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' Starts True so the EditValueChanged events raised while the designer sets each color box to
    ''' Transparent do not write into udtColor.Color.
    ''' </summary>
    Private bIsLoading As Boolean = True ' prevent color change event order of processing issue

#Region "Form Routines"
    'PURPOSE: Set form screen and call routine to set controls on screen
    Private Sub frmColors_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'Load Color Fields and load colors listbox
            LoadColorArrays()
            ' Runs after the skins are set, while bIsLoading is still True.
            LoadColorsListBox()

        Catch ex As Exception
            'Error Routine
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            ' Runs even when loading fails, so later color picks are always recorded.
            bIsLoading = False
        End Try
    End Sub

    'PURPOSE: If color selected from Color Dialog Box, save to array
    Private Sub cboColor0_EditValueChanged(sender As Object, e As System.EventArgs) Handles cboColor1.EditValueChanged, cboColor9.EditValueChanged, cboColor8.EditValueChanged, cboColor7.EditValueChanged,
                                                                                              cboColor6.EditValueChanged, cboColor5.EditValueChanged, cboColor4.EditValueChanged, cboColor3.EditValueChanged, cboColor2.EditValueChanged, cboColor0.EditValueChanged
        Dim iIndex As Integer

        ' Each color box's Tag holds its slot number "0" to "9". It must stay numeric, because
        ' CInt runs before the loading check and would throw even during load.
        iIndex = CInt(CType(sender, DevExpress.XtraEditors.ColorEdit).Tag)
        If bIsLoading = True Then Exit Sub

        ' Reads cboColor(iIndex) rather than sender, so the order of the cboColor array must match
        ' the Tags.
        udtColor.Color(iIndex) = cboColor(iIndex).Color

    End Sub

    'PURPOSE: Enable Color-related controls based on number of colors entered
    Private Sub txtNumColors_Leave(sender As Object, e As System.EventArgs) Handles txtNumColors.Leave
        Dim Index As Integer

        Try
            If bIsLoading = True Then Exit Sub
            If txtNumColors.Text <> String.Empty Then
                ' Ten is the limit because there are ten slots, 0 to 9. A value outside 1 to 10
                ' resets NumColors to 0.
                If CInt(txtNumColors.Text) < 1 Or CInt(txtNumColors.Text) > 10 Then
                    sMsg = "Please enter a number between 1 and 10."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    txtNumColors.Text = String.Empty
                    udtColor.NumColors = 0
                    Exit Sub
                Else
                    udtColor.NumColors = CInt(txtNumColors.Text)
                    ' This loop only enables slots. Slots are disabled again only by New, Open or
                    ' a double-click on the list.
                    For Index = 0 To udtColor.NumColors - 1
                        cboColor(Index).Enabled = True
                        txtColorCodes(Index).Enabled = True
                        txtColorNames(Index).Enabled = True
                    Next Index
                End If
            End If
        Catch ex As Exception
            'Error Routine
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
#End Region

#Region "Toolbar Routines"
    'PURPOSE: Clear fields if user wants to start new color palette
    Private Sub btnNew_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick
        Dim Index As Integer

        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)

        ' With style 2, CustomBox returns 2 for the answer that goes ahead.
        If iResponse = 2 Then
            txtName.Text = String.Empty
            txtNumColors.Text = String.Empty
            For Index = 0 To 9
                cboColor(Index).Enabled = False
                cboColor(Index).EditValue = Transparent
                ' Must follow the EditValue change. That change fires EditValueChanged, which
                ' would otherwise copy Transparent into the array.
                udtColor.Color(Index) = Nothing
                txtColorCodes(Index).Enabled = False
                txtColorCodes(Index).Text = String.Empty
                udtColor.ColorCode(Index) = String.Empty
                txtColorNames(Index).Enabled = False
                txtColorNames(Index).Text = String.Empty
                udtColor.ColorName(Index) = String.Empty
            Next Index
            udtColor.Name = String.Empty
            udtColor.NumColors = 0
        End If
    End Sub

    'PURPOSE: Populate fields on screen with selected color palette
    Private Sub btnOpen_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpen.ItemClick
        Dim Index As Integer

        ' udtColor.Name is set when a list entry is selected, so Open needs a selection first.
        If udtColor.Name = String.Empty Then
            sMsg = "Please select the color palette to open."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        Else
            'Clear fields
            For Index = 0 To 9
                cboColor(Index).Enabled = False
                cboColor(Index).EditValue = Transparent
                udtColor.Color(Index) = Nothing
                txtColorCodes(Index).Enabled = False
                txtColorCodes(Index).Text = String.Empty
                udtColor.ColorCode(Index) = String.Empty
                txtColorNames(Index).Enabled = False
                txtColorNames(Index).Text = String.Empty
                udtColor.ColorName(Index) = String.Empty
            Next Index

            'Load color palette record
            LoadColorRecord()

            'Load fields
            txtName.Text = udtColor.Name
            txtNumColors.Text = udtColor.NumColors.ToString
            ' Bounded by the NumColors that LoadColorRecord read, and indexes slots 0 to 9.
            For Index = 0 To udtColor.NumColors - 1
                ' Setting Color fires EditValueChanged, which writes the same value back into
                ' udtColor.Color.
                cboColor(Index).Color = udtColor.Color(Index)
                cboColor(Index).Enabled = True
                txtColorCodes(Index).Text = udtColor.ColorCode(Index)
                txtColorCodes(Index).Enabled = True
                txtColorNames(Index).Text = udtColor.ColorName(Index)
                txtColorNames(Index).Enabled = True
            Next Index
        End If
    End Sub

    'PURPOSE: Save the active color palette
    Private Sub btnSave_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Dim Index As Integer

        If txtName.Text = String.Empty Then
            sMsg = "Please enter a name for the color palette."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        ElseIf txtNumColors.Text = String.Empty Then
            sMsg = "Please enter the number of colors for the palette."
            CustomBox(sMsg, eMessageBoxButtons.OK)
            Exit Sub
        Else
            'Check for colors entered
            For Index = 0 To udtColor.NumColors - 1
                ' Transparent is each box's initial value, so a slot that was never picked is
                ' rejected.
                If cboColor(Index).Color = Transparent Then
                    sMsg = "Please select the colors for the palette."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Exit Sub
                End If
            Next Index

            'Save color Code to array
            For Index = 0 To udtColor.NumColors - 1
                ' If a later slot fails, the codes already copied stay in udtColor.
                If txtColorCodes(Index).Text = String.Empty Then
                    sMsg = "Please enter the color code for each color."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Exit Sub
                Else
                    udtColor.ColorCode(Index) = txtColorCodes(Index).Text
                End If
            Next Index

            'Save color names to array
            For Index = 0 To udtColor.NumColors - 1
                If txtColorNames(Index).Text = String.Empty Then
                    sMsg = "Please enter the color name for each color."
                    CustomBox(sMsg, eMessageBoxButtons.OK)
                    Exit Sub
                Else
                    udtColor.ColorName(Index) = txtColorNames(Index).Text
                End If
            Next Index

            'Save name to Structure
            udtColor.Name = txtName.Text

            'Does color name exist?
            If CheckForColorName() = True Then
                'Update existing color record
                UpdateColorRecord()
            Else
                'Save color
                SaveColorRecord()
            End If
        End If
    End Sub

    'PURPOSE: Delete color palette from database
    Private Sub btnDelete_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        ' Does nothing, with no message, when no palette is selected or open.
        If udtColor.Name <> String.Empty Then
            sMsg = "This command cannot be undone. Delete color palette " & udtColor.Name & "?"
            iResponse = CustomBox(sMsg, eMessageBoxButtons.YesNo)
            If iResponse = 2 Then
                DeleteColorPalette()
            End If
        End If
    End Sub

    'PURPOSE: Open help routine
    Private Sub btnHelp_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        'Open text file
        frmHelp.Show()
        ' Brings the help form forward when it is already open behind other windows.
        frmHelp.BringToFront()
    End Sub

    'PURPOSE:  Close form
    Private Sub btnDone_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        ' The udt values read below are still used after Dispose.
        Dim sColors As String = String.Empty
        Dim Index As Integer

        'Clean up and close form
        Me.Dispose()

        ' A click in the list changes only udtColor.Name, so the palette of that name is read
        ' again: the record gets its own colours, not those of the palette opened before.
        If udtColor.Name <> String.Empty Then LoadColorRecord()

        ' Only flags 0, 1 and 4 receive the palette name (fabric, notion and embroidery). Any
        ' other flag leaves all three untouched.
        Select Case giWelcomeFlag
            Case 0
                If udtColor.Name <> String.Empty Then udtFabric.ColorName = udtColor.Name
            Case 1
                If udtColor.Name <> String.Empty Then udtNotion.ColorName = udtColor.Name
            Case 4
                If udtColor.Name <> String.Empty Then udtEmbroidery.ColorName = udtColor.Name
        End Select

        ' When NumColors is 0, picColors and txtColors keep their previous contents.
        If udtColor.NumColors > 0 Then
            'Show colors on main form
            For Index = 0 To udtColor.NumColors - 1
                picColors(Index).BackColor = udtColor.Color(Index)
                ' Codes 101 and 202 with names Red and Blue give "101-Red;202-Blue;".
                sColors = sColors & udtColor.ColorCode(Index) & "-" & udtColor.ColorName(Index) & ";"
            Next Index
            txtColors.Text = sColors
        End If
    End Sub

    'PURPOSE:  Close form
    Private Sub btnCancel_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        'Clean up and close form
        Me.Dispose()
    End Sub
#End Region

#Region "Palette Listbox Routines"
    'PURPOSE: Populate fields on screen with selected color palette
    Private Sub lstPalettes_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstPalettes.DoubleClick
        Dim Index As Integer

        'Clear fields
        udtColor.Name = lstPalettes.Text
        ' Clears all ten slots before loading, so slots past the new count come up blank and
        ' disabled.
        For Index = 0 To 9
            cboColor(Index).Enabled = False
            cboColor(Index).EditValue = Transparent
            udtColor.Color(Index) = Nothing
            txtColorCodes(Index).Enabled = False
            txtColorCodes(Index).Text = String.Empty
            udtColor.ColorCode(Index) = String.Empty
            txtColorNames(Index).Enabled = False
            txtColorNames(Index).Text = String.Empty
            udtColor.ColorName(Index) = String.Empty
        Next Index

        'Load color palette record
        LoadColorRecord()

        'Load fields
        txtName.Text = udtColor.Name
        txtNumColors.Text = udtColor.NumColors.ToString
        For Index = 0 To udtColor.NumColors - 1
            cboColor(Index).Color = udtColor.Color(Index)
            cboColor(Index).Enabled = True
            txtColorCodes(Index).Text = udtColor.ColorCode(Index)
            txtColorCodes(Index).Enabled = True
            txtColorNames(Index).Text = udtColor.ColorName(Index)
            txtColorNames(Index).Enabled = True
        Next Index
    End Sub

    'PURPOSE: Get name of color name when user selects name from list box
    Private Sub lstPalettes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstPalettes.SelectedIndexChanged
        ' Only records the name. The fields are filled by Open or by a double-click.
        udtColor.Name = lstPalettes.Text
    End Sub

#End Region
End Class
