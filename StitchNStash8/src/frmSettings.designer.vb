<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl39 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl38 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optUnits0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnits1 = New DevExpress.XtraEditors.CheckEdit()
        Me.treeImage = New System.Windows.Forms.ImageList(Me.components)
        Me.tabUpdates = New DevExpress.XtraTab.XtraTabPage()
        Me.lnkUpdate = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblUpdates = New DevExpress.XtraEditors.LabelControl()
        Me.lblLastUpdate = New System.Windows.Forms.Label()
        Me.tabActivation = New DevExpress.XtraTab.XtraTabPage()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblDeactivate2 = New FocusedTextBox.FocusedTextBox()
        Me.lblDeactivate1 = New FocusedTextBox.FocusedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tabUpgrade = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.btnUpgrade = New DevExpress.XtraEditors.SimpleButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDownload = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLock = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl39.SuspendLayout()
        Me.XtraScrollableControl38.SuspendLayout()
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUpdates.SuspendLayout()
        Me.tabActivation.SuspendLayout()
        Me.tabUpgrade.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(0, 49)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabSettings
        Me.tabAll.Size = New System.Drawing.Size(794, 522)
        Me.tabAll.TabIndex = 170
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSettings, Me.tabUpdates, Me.tabActivation, Me.tabUpgrade})
        '
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.GroupControl39)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(792, 478)
        Me.tabSettings.Text = "Settings"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(30, 25)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(262, 118)
        Me.GroupControl39.TabIndex = 134
        Me.GroupControl39.Text = "Display Units"
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.optUnits0)
        Me.XtraScrollableControl38.Controls.Add(Me.optUnits1)
        Me.XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl38.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl38.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl38.Name = "XtraScrollableControl38"
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(258, 91)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optUnits0
        '
        Me.optUnits0.EditValue = CType(True, Object)
        Me.optUnits0.Location = New System.Drawing.Point(19, 15)
        Me.optUnits0.Name = "optUnits0"
        Me.optUnits0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits0.Properties.Appearance.Options.UseFont = True
        Me.optUnits0.Properties.Caption = "Imperial (Yards/Feet/Inches)"
        Me.optUnits0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUnits0.Properties.RadioGroupIndex = 1
        Me.optUnits0.Size = New System.Drawing.Size(222, 20)
        Me.optUnits0.TabIndex = 11
        Me.optUnits0.Tag = "0"
        '
        'optUnits1
        '
        Me.optUnits1.Location = New System.Drawing.Point(19, 51)
        Me.optUnits1.Name = "optUnits1"
        Me.optUnits1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits1.Properties.Appearance.Options.UseFont = True
        Me.optUnits1.Properties.Caption = "Metric (Meters, Centimeters)"
        Me.optUnits1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUnits1.Properties.RadioGroupIndex = 1
        Me.optUnits1.Size = New System.Drawing.Size(222, 20)
        Me.optUnits1.TabIndex = 0
        Me.optUnits1.TabStop = False
        Me.optUnits1.Tag = "1"
        '
        'treeImage
        '
        Me.treeImage.ImageStream = CType(resources.GetObject("treeImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.treeImage.TransparentColor = System.Drawing.Color.Transparent
        Me.treeImage.Images.SetKeyName(0, "")
        Me.treeImage.Images.SetKeyName(1, "")
        Me.treeImage.Images.SetKeyName(2, "")
        Me.treeImage.Images.SetKeyName(3, "")
        Me.treeImage.Images.SetKeyName(4, "")
        Me.treeImage.Images.SetKeyName(5, "")
        Me.treeImage.Images.SetKeyName(6, "")
        Me.treeImage.Images.SetKeyName(7, "")
        Me.treeImage.Images.SetKeyName(8, "")
        Me.treeImage.Images.SetKeyName(9, "")
        '
        'tabUpdates
        '
        Me.tabUpdates.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabUpdates.Appearance.Header.Options.UseFont = True
        Me.tabUpdates.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabUpdates.Appearance.HeaderActive.Options.UseFont = True
        Me.tabUpdates.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabUpdates.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabUpdates.Controls.Add(Me.lnkUpdate)
        Me.tabUpdates.Controls.Add(Me.lblUpdates)
        Me.tabUpdates.Controls.Add(Me.lblLastUpdate)
        Me.tabUpdates.ImageOptions.Image = CType(resources.GetObject("tabUpdates.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpdates.Name = "tabUpdates"
        Me.tabUpdates.Size = New System.Drawing.Size(792, 478)
        Me.tabUpdates.Text = "Updates"
        '
        'lnkUpdate
        '
        Me.lnkUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUpdate.Appearance.Options.UseFont = True
        Me.lnkUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkUpdate.Location = New System.Drawing.Point(40, 174)
        Me.lnkUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lnkUpdate.Name = "lnkUpdate"
        Me.lnkUpdate.Size = New System.Drawing.Size(146, 18)
        Me.lnkUpdate.TabIndex = 183
        Me.lnkUpdate.Text = "View Release Notes"
        '
        'lblUpdates
        '
        Me.lblUpdates.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdates.Appearance.Options.UseFont = True
        Me.lblUpdates.Appearance.Options.UseTextOptions = True
        Me.lblUpdates.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblUpdates.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lblUpdates.Location = New System.Drawing.Point(40, 89)
        Me.lblUpdates.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblUpdates.Name = "lblUpdates"
        Me.lblUpdates.Size = New System.Drawing.Size(625, 61)
        Me.lblUpdates.TabIndex = 182
        Me.lblUpdates.Text = "There is an update available for this progam.  Click Download to access the updat" &
    "e.  Make sure to close this program before installing the update."
        '
        'lblLastUpdate
        '
        Me.lblLastUpdate.AutoSize = True
        Me.lblLastUpdate.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastUpdate.Location = New System.Drawing.Point(34, 52)
        Me.lblLastUpdate.Name = "lblLastUpdate"
        Me.lblLastUpdate.Size = New System.Drawing.Size(266, 18)
        Me.lblLastUpdate.TabIndex = 159
        Me.lblLastUpdate.Text = "This program was last updated on "
        '
        'tabActivation
        '
        Me.tabActivation.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabActivation.Appearance.Header.Options.UseFont = True
        Me.tabActivation.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabActivation.Appearance.HeaderActive.Options.UseFont = True
        Me.tabActivation.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabActivation.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabActivation.Controls.Add(Me.txtEmail)
        Me.tabActivation.Controls.Add(Me.Label22)
        Me.tabActivation.Controls.Add(Me.Label9)
        Me.tabActivation.Controls.Add(Me.txtName)
        Me.tabActivation.Controls.Add(Me.Label28)
        Me.tabActivation.Controls.Add(Me.Label12)
        Me.tabActivation.Controls.Add(Me.lblDeactivate2)
        Me.tabActivation.Controls.Add(Me.lblDeactivate1)
        Me.tabActivation.Controls.Add(Me.Label18)
        Me.tabActivation.Controls.Add(Me.Label10)
        Me.tabActivation.ImageOptions.Image = CType(resources.GetObject("tabActivation.ImageOptions.Image"), System.Drawing.Image)
        Me.tabActivation.Name = "tabActivation"
        Me.tabActivation.Size = New System.Drawing.Size(792, 478)
        Me.tabActivation.Text = "De-Activation"
        '
        'txtEmail
        '
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(190, 209)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEmail.MaxLength = 55
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = False
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.ReplacePeriod = False
        Me.txtEmail.SelectAllText = False
        Me.txtEmail.Size = New System.Drawing.Size(251, 23)
        Me.txtEmail.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(82, 209)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 16)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "Email:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(273, 251)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 16)
        Me.Label9.TabIndex = 154
        Me.Label9.Text = "-"
        '
        'txtName
        '
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtName.Location = New System.Drawing.Point(190, 172)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = False
        Me.txtName.ReplaceChar = False
        Me.txtName.ReplacePeriod = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(251, 23)
        Me.txtName.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(82, 175)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 16)
        Me.Label28.TabIndex = 97
        Me.Label28.Text = "Name:"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(27, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(510, 46)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "To de-activate this program to move the program to a new computer, press the Lock" &
    " button."
        '
        'lblDeactivate2
        '
        Me.lblDeactivate2.BackColor = System.Drawing.Color.White
        Me.lblDeactivate2.CharacterOnly = False
        Me.lblDeactivate2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate2.EnterKey = False
        Me.lblDeactivate2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate2.Location = New System.Drawing.Point(290, 248)
        Me.lblDeactivate2.Mandatory = False
        Me.lblDeactivate2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate2.Name = "lblDeactivate2"
        Me.lblDeactivate2.NumericOnly = False
        Me.lblDeactivate2.ReplaceApostrophe = False
        Me.lblDeactivate2.ReplaceChar = True
        Me.lblDeactivate2.ReplacePeriod = False
        Me.lblDeactivate2.SelectAllText = False
        Me.lblDeactivate2.Size = New System.Drawing.Size(121, 23)
        Me.lblDeactivate2.TabIndex = 153
        Me.lblDeactivate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDeactivate1
        '
        Me.lblDeactivate1.BackColor = System.Drawing.Color.White
        Me.lblDeactivate1.CharacterOnly = False
        Me.lblDeactivate1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate1.EnterKey = False
        Me.lblDeactivate1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate1.Location = New System.Drawing.Point(190, 248)
        Me.lblDeactivate1.Mandatory = False
        Me.lblDeactivate1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate1.Name = "lblDeactivate1"
        Me.lblDeactivate1.NumericOnly = True
        Me.lblDeactivate1.ReplaceApostrophe = False
        Me.lblDeactivate1.ReplaceChar = True
        Me.lblDeactivate1.ReplacePeriod = False
        Me.lblDeactivate1.SelectAllText = False
        Me.lblDeactivate1.Size = New System.Drawing.Size(79, 23)
        Me.lblDeactivate1.TabIndex = 152
        Me.lblDeactivate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(82, 251)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 16)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "Product Key:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(27, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(510, 48)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "PLEASE NOTE:  Once you have locked the software on this computer, you will not be " &
    "able to reactivate it without re-installing."
        '
        'tabUpgrade
        '
        Me.tabUpgrade.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabUpgrade.Appearance.Header.Options.UseFont = True
        Me.tabUpgrade.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabUpgrade.Appearance.HeaderActive.Options.UseFont = True
        Me.tabUpgrade.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabUpgrade.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabUpgrade.Controls.Add(Me.LabelControl22)
        Me.tabUpgrade.Controls.Add(Me.LabelControl7)
        Me.tabUpgrade.Controls.Add(Me.LabelControl21)
        Me.tabUpgrade.Controls.Add(Me.LabelControl17)
        Me.tabUpgrade.Controls.Add(Me.btnUpgrade)
        Me.tabUpgrade.ImageOptions.Image = CType(resources.GetObject("tabUpgrade.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpgrade.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabUpgrade.Name = "tabUpgrade"
        Me.tabUpgrade.Size = New System.Drawing.Size(792, 478)
        Me.tabUpgrade.Text = "Upgrade Wizard"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl22.Location = New System.Drawing.Point(28, 134)
        Me.LabelControl22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(418, 16)
        Me.LabelControl22.TabIndex = 188
        Me.LabelControl22.Text = "The Upgrade Wizard imports data from Stitch-n-Stash v7 only."
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl7.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl7.Location = New System.Drawing.Point(28, 165)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(558, 42)
        Me.LabelControl7.TabIndex = 189
        Me.LabelControl7.Text = "If you do not own a previous version of Stitch-n-Stash, there is no need to run t" &
    "he Upgrade Wizard."
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl21.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl21.Location = New System.Drawing.Point(28, 283)
        Me.LabelControl21.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(558, 58)
        Me.LabelControl21.TabIndex = 186
        Me.LabelControl21.Text = "To close this program and run the Upgrade Wizard, click on the Launch Upgrade Wiz" &
    "ard button above."
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl17.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl17.Location = New System.Drawing.Point(28, 226)
        Me.LabelControl17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(596, 43)
        Me.LabelControl17.TabIndex = 187
        Me.LabelControl17.Text = "If you wish to import data, Stitch-n-Stash must close before the Upgrade Wizard c" &
    "an be launched."
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpgrade.Appearance.Options.UseFont = True
        Me.btnUpgrade.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnUpgrade.ImageOptions.Image = CType(resources.GetObject("btnUpgrade.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUpgrade.Location = New System.Drawing.Point(28, 35)
        Me.btnUpgrade.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(325, 75)
        Me.btnUpgrade.TabIndex = 185
        Me.btnUpgrade.Text = "Launch Upgrade Wizard"
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDownload, Me.btnLock, Me.btnSave, Me.btnHelp, Me.btnDone})
        Me.barTools.MaxItemId = 25
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDownload, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnLock, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 11
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = "btnSave"
        '
        'btnDownload
        '
        Me.btnDownload.Caption = "Download"
        Me.btnDownload.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDownload.Enabled = False
        Me.btnDownload.Id = 7
        Me.btnDownload.ImageOptions.Image = CType(resources.GetObject("btnDownload.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDownload.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDownload.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDownload.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Tag = "btnDownload"
        '
        'btnLock
        '
        Me.btnLock.Caption = "Lock"
        Me.btnLock.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnLock.Enabled = False
        Me.btnLock.Id = 9
        Me.btnLock.ImageOptions.Image = CType(resources.GetObject("btnLock.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLock.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLock.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLock.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLock.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Tag = "btnLock"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = "tbHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 24
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(794, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 571)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(794, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 522)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(794, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 522)
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Help"
        Me.BarButtonItem4.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.BarButtonItem4.Id = 13
        Me.BarButtonItem4.ImageOptions.Image = CType(resources.GetObject("BarButtonItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarButtonItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.Tag = "tbHelp"
        '
        'frmSettings
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 571)
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl39.ResumeLayout(False)
        Me.XtraScrollableControl38.ResumeLayout(False)
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUpdates.ResumeLayout(False)
        Me.tabUpdates.PerformLayout()
        Me.tabActivation.ResumeLayout(False)
        Me.tabActivation.PerformLayout()
        Me.tabUpgrade.ResumeLayout(False)
        Me.tabUpgrade.PerformLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabUpdates As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabActivation As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label9 As Label
    Friend WithEvents lblDeactivate2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblDeactivate1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents treeImage As ImageList
    Friend WithEvents lblLastUpdate As Label
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl39 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl38 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optUnits0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnits1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDownload As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lnkUpdate As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblUpdates As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tabUpgrade As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnUpgrade As DevExpress.XtraEditors.SimpleButton
End Class
