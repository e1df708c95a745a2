Imports DevExpress.XtraEditors.Repository, DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTab

Partial Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEquipment))
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.tvEquipment = New System.Windows.Forms.TreeView()
        Me.chkEquipmentActive = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnDeleteType = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddType = New DevExpress.XtraEditors.SimpleButton()
        Me.txtWarranty = New FocusedTextBox.FocusedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDescription = New FocusedTextBox.FocusedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSerialNum = New FocusedTextBox.FocusedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtModel = New FocusedTextBox.FocusedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtMfg = New FocusedTextBox.FocusedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDimensions = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAccessories = New FocusedTextBox.FocusedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.txtStorage = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dtPicker1 = New DevExpress.XtraEditors.DateEdit()
        Me.cboVendors = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtPrice = New FocusedTextBox.FocusedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtQtyLeft = New FocusedTextBox.FocusedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtQtyBought = New FocusedTextBox.FocusedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboShowType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboShowView = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnVendors = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl8 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabNotes = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl10 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl11 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnClearNotes = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPaste = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCopyNotes = New DevExpress.XtraEditors.SimpleButton()
        Me.rtfNotes = New System.Windows.Forms.RichTextBox()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabFront = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto1 = New System.Windows.Forms.PictureBox()
        Me.btnPicClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen1 = New DevExpress.XtraEditors.SimpleButton()
        Me.tabBack = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.btnPicClear2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen2 = New DevExpress.XtraEditors.SimpleButton()
        Me.picPhoto2 = New System.Windows.Forms.PictureBox()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Help = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuReport = New DevExpress.XtraBars.BarSubItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintBlank = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tabDetail = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEquipmentActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cboType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPicker1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPicker1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.cboShowType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.XtraScrollableControl8.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        Me.XtraScrollableControl10.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        Me.XtraScrollableControl11.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabFront.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBack.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.XtraScrollableControl9.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "Inactive12.png")
        Me.ImageList1.Images.SetKeyName(1, "Active12.png")
        Me.ImageList1.Images.SetKeyName(2, "B0.png")
        Me.ImageList1.Images.SetKeyName(3, "B1.png")
        Me.ImageList1.Images.SetKeyName(4, "B2.png")
        '
        'chkExpand
        '
        Me.chkExpand.EditValue = True
        Me.chkExpand.Location = New System.Drawing.Point(272, 4)
        Me.chkExpand.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Show Details"
        Me.chkExpand.Size = New System.Drawing.Size(154, 20)
        Me.chkExpand.TabIndex = 292
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'tvEquipment
        '
        Me.tvEquipment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvEquipment.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvEquipment.ImageIndex = 0
        Me.tvEquipment.ImageList = Me.ImageList1
        Me.tvEquipment.Location = New System.Drawing.Point(0, 0)
        Me.tvEquipment.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tvEquipment.Name = "tvEquipment"
        Me.tvEquipment.SelectedImageIndex = 0
        Me.tvEquipment.Size = New System.Drawing.Size(428, 591)
        Me.tvEquipment.TabIndex = 328
        '
        'chkEquipmentActive
        '
        Me.chkEquipmentActive.EditValue = True
        Me.chkEquipmentActive.Location = New System.Drawing.Point(16, 11)
        Me.chkEquipmentActive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkEquipmentActive.Name = "chkEquipmentActive"
        Me.chkEquipmentActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkEquipmentActive.Properties.Appearance.Options.UseFont = True
        Me.chkEquipmentActive.Properties.Caption = "Equipment is Active"
        Me.chkEquipmentActive.Size = New System.Drawing.Size(195, 22)
        Me.chkEquipmentActive.TabIndex = 102
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl2.Location = New System.Drawing.Point(13, 9)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(449, 669)
        Me.GroupControl2.TabIndex = 338
        Me.GroupControl2.Text = "Equipment Details"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteType)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddType)
        Me.XtraScrollableControl3.Controls.Add(Me.txtWarranty)
        Me.XtraScrollableControl3.Controls.Add(Me.Label3)
        Me.XtraScrollableControl3.Controls.Add(Me.Label14)
        Me.XtraScrollableControl3.Controls.Add(Me.Label11)
        Me.XtraScrollableControl3.Controls.Add(Me.chkEquipmentActive)
        Me.XtraScrollableControl3.Controls.Add(Me.cboType)
        Me.XtraScrollableControl3.Controls.Add(Me.Label7)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDescription)
        Me.XtraScrollableControl3.Controls.Add(Me.Label6)
        Me.XtraScrollableControl3.Controls.Add(Me.txtSerialNum)
        Me.XtraScrollableControl3.Controls.Add(Me.Label17)
        Me.XtraScrollableControl3.Controls.Add(Me.txtModel)
        Me.XtraScrollableControl3.Controls.Add(Me.Label16)
        Me.XtraScrollableControl3.Controls.Add(Me.txtMfg)
        Me.XtraScrollableControl3.Controls.Add(Me.Label15)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDimensions)
        Me.XtraScrollableControl3.Controls.Add(Me.Label12)
        Me.XtraScrollableControl3.Controls.Add(Me.txtAccessories)
        Me.XtraScrollableControl3.Controls.Add(Me.Label10)
        Me.XtraScrollableControl3.Controls.Add(Me.txtName)
        Me.XtraScrollableControl3.Controls.Add(Me.txtStorage)
        Me.XtraScrollableControl3.Controls.Add(Me.Label13)
        Me.XtraScrollableControl3.Controls.Add(Me.Label2)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(445, 642)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'btnDeleteType
        '
        Me.btnDeleteType.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteType.Appearance.Options.UseFont = True
        Me.btnDeleteType.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteType.ImageOptions.Image = CType(resources.GetObject("btnDeleteType.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteType.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDeleteType.Location = New System.Drawing.Point(394, 72)
        Me.btnDeleteType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteType.Name = "btnDeleteType"
        Me.btnDeleteType.Size = New System.Drawing.Size(32, 28)
        Me.btnDeleteType.TabIndex = 359
        Me.btnDeleteType.ToolTip = "Delete Type"
        '
        'btnAddType
        '
        Me.btnAddType.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddType.Appearance.Options.UseFont = True
        Me.btnAddType.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddType.ImageOptions.Image = CType(resources.GetObject("btnAddType.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddType.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAddType.Location = New System.Drawing.Point(354, 72)
        Me.btnAddType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddType.Name = "btnAddType"
        Me.btnAddType.Size = New System.Drawing.Size(32, 28)
        Me.btnAddType.TabIndex = 358
        Me.btnAddType.ToolTip = "Add Type"
        '
        'txtWarranty
        '
        Me.txtWarranty.CharacterOnly = False
        Me.txtWarranty.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWarranty.EnterKey = False
        Me.txtWarranty.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtWarranty.Location = New System.Drawing.Point(124, 249)
        Me.txtWarranty.Mandatory = False
        Me.txtWarranty.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWarranty.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtWarranty.Name = "txtWarranty"
        Me.txtWarranty.NumericOnly = False
        Me.txtWarranty.ReplaceApostrophe = True
        Me.txtWarranty.ReplaceChar = False
        Me.txtWarranty.ReplacePeriod = False
        Me.txtWarranty.SelectAllText = False
        Me.txtWarranty.Size = New System.Drawing.Size(219, 24)
        Me.txtWarranty.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 252)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 357
        Me.Label3.Text = "Warranty:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(22, 110)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(350, 2)
        Me.Label14.TabIndex = 347
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gainsboro
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(26, 292)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(350, 2)
        Me.Label11.TabIndex = 347
        '
        'cboType
        '
        Me.cboType.Location = New System.Drawing.Point(124, 77)
        Me.cboType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboType.Name = "cboType"
        Me.cboType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboType.Properties.Appearance.Options.UseFont = True
        Me.cboType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboType.Size = New System.Drawing.Size(219, 22)
        Me.cboType.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 80)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 17)
        Me.Label7.TabIndex = 345
        Me.Label7.Text = "Type*:"
        '
        'txtDescription
        '
        Me.txtDescription.CharacterOnly = False
        Me.txtDescription.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDescription.EnterKey = False
        Me.txtDescription.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtDescription.Location = New System.Drawing.Point(24, 334)
        Me.txtDescription.Mandatory = False
        Me.txtDescription.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.NumericOnly = False
        Me.txtDescription.ReplaceApostrophe = True
        Me.txtDescription.ReplaceChar = False
        Me.txtDescription.ReplacePeriod = False
        Me.txtDescription.SelectAllText = False
        Me.txtDescription.Size = New System.Drawing.Size(350, 71)
        Me.txtDescription.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(22, 313)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 307
        Me.Label6.Text = "Description:"
        '
        'txtSerialNum
        '
        Me.txtSerialNum.CharacterOnly = False
        Me.txtSerialNum.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSerialNum.EnterKey = False
        Me.txtSerialNum.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSerialNum.Location = New System.Drawing.Point(124, 219)
        Me.txtSerialNum.Mandatory = False
        Me.txtSerialNum.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSerialNum.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSerialNum.Name = "txtSerialNum"
        Me.txtSerialNum.NumericOnly = False
        Me.txtSerialNum.ReplaceApostrophe = True
        Me.txtSerialNum.ReplaceChar = False
        Me.txtSerialNum.ReplacePeriod = False
        Me.txtSerialNum.SelectAllText = False
        Me.txtSerialNum.Size = New System.Drawing.Size(219, 24)
        Me.txtSerialNum.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(16, 222)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 17)
        Me.Label17.TabIndex = 323
        Me.Label17.Text = "Serial Number:"
        '
        'txtModel
        '
        Me.txtModel.CharacterOnly = False
        Me.txtModel.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtModel.EnterKey = False
        Me.txtModel.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtModel.Location = New System.Drawing.Point(124, 189)
        Me.txtModel.Mandatory = False
        Me.txtModel.MandatoryColor = System.Drawing.Color.Empty
        Me.txtModel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.NumericOnly = False
        Me.txtModel.ReplaceApostrophe = True
        Me.txtModel.ReplaceChar = False
        Me.txtModel.ReplacePeriod = False
        Me.txtModel.SelectAllText = False
        Me.txtModel.Size = New System.Drawing.Size(219, 24)
        Me.txtModel.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(16, 192)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 17)
        Me.Label16.TabIndex = 321
        Me.Label16.Text = "Model:"
        '
        'txtMfg
        '
        Me.txtMfg.CharacterOnly = False
        Me.txtMfg.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMfg.EnterKey = False
        Me.txtMfg.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtMfg.Location = New System.Drawing.Point(124, 158)
        Me.txtMfg.Mandatory = False
        Me.txtMfg.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMfg.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMfg.Name = "txtMfg"
        Me.txtMfg.NumericOnly = False
        Me.txtMfg.ReplaceApostrophe = True
        Me.txtMfg.ReplaceChar = False
        Me.txtMfg.ReplacePeriod = False
        Me.txtMfg.SelectAllText = False
        Me.txtMfg.Size = New System.Drawing.Size(219, 24)
        Me.txtMfg.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(16, 161)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 17)
        Me.Label15.TabIndex = 319
        Me.Label15.Text = "Manufacturer:"
        '
        'txtDimensions
        '
        Me.txtDimensions.CharacterOnly = False
        Me.txtDimensions.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDimensions.EnterKey = False
        Me.txtDimensions.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtDimensions.Location = New System.Drawing.Point(25, 444)
        Me.txtDimensions.Mandatory = False
        Me.txtDimensions.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDimensions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDimensions.MaxLength = 100
        Me.txtDimensions.Multiline = True
        Me.txtDimensions.Name = "txtDimensions"
        Me.txtDimensions.NumericOnly = False
        Me.txtDimensions.ReplaceApostrophe = True
        Me.txtDimensions.ReplaceChar = False
        Me.txtDimensions.ReplacePeriod = False
        Me.txtDimensions.SelectAllText = False
        Me.txtDimensions.Size = New System.Drawing.Size(351, 39)
        Me.txtDimensions.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(21, 419)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 17)
        Me.Label12.TabIndex = 317
        Me.Label12.Text = "Dimensions:"
        '
        'txtAccessories
        '
        Me.txtAccessories.CharacterOnly = False
        Me.txtAccessories.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAccessories.EnterKey = False
        Me.txtAccessories.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtAccessories.Location = New System.Drawing.Point(24, 550)
        Me.txtAccessories.Mandatory = False
        Me.txtAccessories.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAccessories.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAccessories.Multiline = True
        Me.txtAccessories.Name = "txtAccessories"
        Me.txtAccessories.NumericOnly = False
        Me.txtAccessories.ReplaceApostrophe = True
        Me.txtAccessories.ReplaceChar = False
        Me.txtAccessories.ReplacePeriod = False
        Me.txtAccessories.SelectAllText = False
        Me.txtAccessories.Size = New System.Drawing.Size(348, 76)
        Me.txtAccessories.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(24, 527)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 17)
        Me.Label10.TabIndex = 315
        Me.Label10.Text = "Accessories:"
        '
        'txtName
        '
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtName.Location = New System.Drawing.Point(124, 43)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = True
        Me.txtName.ReplaceChar = True
        Me.txtName.ReplacePeriod = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(219, 24)
        Me.txtName.TabIndex = 0
        '
        'txtStorage
        '
        Me.txtStorage.CharacterOnly = False
        Me.txtStorage.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtStorage.EnterKey = False
        Me.txtStorage.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtStorage.Location = New System.Drawing.Point(124, 128)
        Me.txtStorage.Mandatory = False
        Me.txtStorage.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStorage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtStorage.Name = "txtStorage"
        Me.txtStorage.NumericOnly = False
        Me.txtStorage.ReplaceApostrophe = True
        Me.txtStorage.ReplaceChar = False
        Me.txtStorage.ReplacePeriod = False
        Me.txtStorage.SelectAllText = False
        Me.txtStorage.Size = New System.Drawing.Size(219, 24)
        Me.txtStorage.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(16, 46)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 17)
        Me.Label13.TabIndex = 309
        Me.Label13.Text = "Name*:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 131)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 17)
        Me.Label2.TabIndex = 305
        Me.Label2.Text = "Storage:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(11, 93)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 17)
        Me.Label26.TabIndex = 350
        Me.Label26.Text = "Date:"
        '
        'dtPicker1
        '
        Me.dtPicker1.EditValue = Nothing
        Me.dtPicker1.Location = New System.Drawing.Point(91, 90)
        Me.dtPicker1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtPicker1.Name = "dtPicker1"
        Me.dtPicker1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPicker1.Properties.Appearance.Options.UseFont = True
        Me.dtPicker1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtPicker1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtPicker1.Size = New System.Drawing.Size(100, 22)
        Me.dtPicker1.TabIndex = 349
        '
        'cboVendors
        '
        Me.cboVendors.Location = New System.Drawing.Point(91, 10)
        Me.cboVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboVendors.Name = "cboVendors"
        Me.cboVendors.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVendors.Properties.Appearance.Options.UseFont = True
        Me.cboVendors.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboVendors.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboVendors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboVendors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboVendors.Size = New System.Drawing.Size(204, 22)
        Me.cboVendors.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(11, 13)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 17)
        Me.Label23.TabIndex = 334
        Me.Label23.Text = "Source:"
        '
        'txtPrice
        '
        Me.txtPrice.CharacterOnly = False
        Me.txtPrice.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtPrice.EnterKey = False
        Me.txtPrice.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(275, 90)
        Me.txtPrice.Mandatory = False
        Me.txtPrice.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPrice.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.NumericOnly = True
        Me.txtPrice.ReplaceApostrophe = True
        Me.txtPrice.ReplaceChar = True
        Me.txtPrice.ReplacePeriod = False
        Me.txtPrice.SelectAllText = False
        Me.txtPrice.Size = New System.Drawing.Size(56, 24)
        Me.txtPrice.TabIndex = 13
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(204, 93)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 17)
        Me.Label22.TabIndex = 333
        Me.Label22.Text = "Price:"
        '
        'txtQtyLeft
        '
        Me.txtQtyLeft.CharacterOnly = False
        Me.txtQtyLeft.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtQtyLeft.EnterKey = False
        Me.txtQtyLeft.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtyLeft.Location = New System.Drawing.Point(275, 52)
        Me.txtQtyLeft.Mandatory = False
        Me.txtQtyLeft.MandatoryColor = System.Drawing.Color.Empty
        Me.txtQtyLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQtyLeft.Name = "txtQtyLeft"
        Me.txtQtyLeft.NumericOnly = True
        Me.txtQtyLeft.ReplaceApostrophe = True
        Me.txtQtyLeft.ReplaceChar = True
        Me.txtQtyLeft.ReplacePeriod = False
        Me.txtQtyLeft.SelectAllText = False
        Me.txtQtyLeft.Size = New System.Drawing.Size(56, 24)
        Me.txtQtyLeft.TabIndex = 12
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(204, 55)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 17)
        Me.Label21.TabIndex = 331
        Me.Label21.Text = "Qty Left:"
        '
        'txtQtyBought
        '
        Me.txtQtyBought.CharacterOnly = False
        Me.txtQtyBought.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtQtyBought.EnterKey = False
        Me.txtQtyBought.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtyBought.Location = New System.Drawing.Point(115, 52)
        Me.txtQtyBought.Mandatory = False
        Me.txtQtyBought.MandatoryColor = System.Drawing.Color.Empty
        Me.txtQtyBought.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQtyBought.Name = "txtQtyBought"
        Me.txtQtyBought.NumericOnly = True
        Me.txtQtyBought.ReplaceApostrophe = True
        Me.txtQtyBought.ReplaceChar = True
        Me.txtQtyBought.ReplacePeriod = False
        Me.txtQtyBought.SelectAllText = False
        Me.txtQtyBought.Size = New System.Drawing.Size(76, 24)
        Me.txtQtyBought.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(11, 55)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 17)
        Me.Label20.TabIndex = 329
        Me.Label20.Text = "Qty Bought:"
        '
        'lblChart
        '
        Me.lblChart.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChart.Appearance.Options.UseFont = True
        Me.lblChart.Location = New System.Drawing.Point(11, 7)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(74, 13)
        Me.lblChart.TabIndex = 2
        Me.lblChart.Text = "Chart Name:"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl3.Location = New System.Drawing.Point(12, 17)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(432, 109)
        Me.GroupControl3.TabIndex = 342
        Me.GroupControl3.Text = "Select Equipment to Show"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowType)
        Me.XtraScrollableControl1.Controls.Add(Me.Label1)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowView)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(428, 82)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'cboShowType
        '
        Me.cboShowType.EditValue = ""
        Me.cboShowType.Location = New System.Drawing.Point(90, 37)
        Me.cboShowType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowType.Name = "cboShowType"
        Me.cboShowType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowType.Properties.Appearance.Options.UseFont = True
        Me.cboShowType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboShowType.Size = New System.Drawing.Size(314, 22)
        Me.cboShowType.TabIndex = 353
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(19, 38)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 17)
        Me.Label1.TabIndex = 352
        Me.Label1.Text = "Type"
        '
        'cboShowView
        '
        Me.cboShowView.EditValue = ""
        Me.cboShowView.Location = New System.Drawing.Point(90, 8)
        Me.cboShowView.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowView.Name = "cboShowView"
        Me.cboShowView.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowView.Properties.Appearance.Options.UseFont = True
        Me.cboShowView.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowView.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowView.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboShowView.Size = New System.Drawing.Size(313, 22)
        Me.cboShowView.TabIndex = 349
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(19, 11)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 17)
        Me.Label8.TabIndex = 348
        Me.Label8.Text = "View:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl5)
        Me.GroupControl1.Controls.Add(Me.chkExpand)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 138)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(432, 618)
        Me.GroupControl1.TabIndex = 341
        Me.GroupControl1.Text = "Equipment"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.tvEquipment)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(428, 591)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl4.Location = New System.Drawing.Point(956, 499)
        Me.GroupControl4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(356, 162)
        Me.GroupControl4.TabIndex = 344
        Me.GroupControl4.Text = "Purchase Details"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.btnVendors)
        Me.XtraScrollableControl7.Controls.Add(Me.cboVendors)
        Me.XtraScrollableControl7.Controls.Add(Me.Label20)
        Me.XtraScrollableControl7.Controls.Add(Me.txtQtyBought)
        Me.XtraScrollableControl7.Controls.Add(Me.Label21)
        Me.XtraScrollableControl7.Controls.Add(Me.Label26)
        Me.XtraScrollableControl7.Controls.Add(Me.txtQtyLeft)
        Me.XtraScrollableControl7.Controls.Add(Me.dtPicker1)
        Me.XtraScrollableControl7.Controls.Add(Me.Label22)
        Me.XtraScrollableControl7.Controls.Add(Me.txtPrice)
        Me.XtraScrollableControl7.Controls.Add(Me.Label23)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl7.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(352, 135)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'btnVendors
        '
        Me.btnVendors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnVendors.Appearance.Options.UseFont = True
        Me.btnVendors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnVendors.ImageOptions.Image = CType(resources.GetObject("btnVendors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnVendors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnVendors.Location = New System.Drawing.Point(303, 4)
        Me.btnVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnVendors.Name = "btnVendors"
        Me.btnVendors.Size = New System.Drawing.Size(32, 32)
        Me.btnVendors.TabIndex = 359
        Me.btnVendors.ToolTip = "Show Vendors Screen"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.Appearance.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.Location = New System.Drawing.Point(460, 23)
        Me.XtraTabControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabDetails
        Me.XtraTabControl1.Size = New System.Drawing.Size(480, 734)
        Me.XtraTabControl1.TabIndex = 345
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetails, Me.tabNotes})
        '
        'tabDetails
        '
        Me.tabDetails.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.Header.Options.UseFont = True
        Me.tabDetails.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.HeaderActive.Options.UseFont = True
        Me.tabDetails.Controls.Add(Me.XtraScrollableControl8)
        Me.tabDetails.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(478, 704)
        Me.tabDetails.Text = "Details"
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(478, 704)
        Me.XtraScrollableControl8.TabIndex = 330
        '
        'tabNotes
        '
        Me.tabNotes.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabNotes.Appearance.Header.Options.UseFont = True
        Me.tabNotes.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabNotes.Appearance.HeaderActive.Options.UseFont = True
        Me.tabNotes.Controls.Add(Me.XtraScrollableControl10)
        Me.tabNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(478, 704)
        Me.tabNotes.Text = "Notes"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.GroupControl10)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(478, 704)
        Me.XtraScrollableControl10.TabIndex = 331
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.XtraScrollableControl11)
        Me.GroupControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl10.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(478, 704)
        Me.GroupControl10.TabIndex = 16
        '
        'XtraScrollableControl11
        '
        Me.XtraScrollableControl11.Controls.Add(Me.btnClearNotes)
        Me.XtraScrollableControl11.Controls.Add(Me.btnPaste)
        Me.XtraScrollableControl11.Controls.Add(Me.btnCopyNotes)
        Me.XtraScrollableControl11.Controls.Add(Me.rtfNotes)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(474, 680)
        Me.XtraScrollableControl11.TabIndex = 0
        '
        'btnClearNotes
        '
        Me.btnClearNotes.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnClearNotes.Appearance.Options.UseFont = True
        Me.btnClearNotes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnClearNotes.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearNotes.Location = New System.Drawing.Point(380, -5)
        Me.btnClearNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClearNotes.Name = "btnClearNotes"
        Me.btnClearNotes.Size = New System.Drawing.Size(35, 35)
        Me.btnClearNotes.TabIndex = 362
        Me.btnClearNotes.ToolTip = "Clear"
        '
        'btnPaste
        '
        Me.btnPaste.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPaste.Appearance.Options.UseFont = True
        Me.btnPaste.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPaste.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPaste.Location = New System.Drawing.Point(332, -4)
        Me.btnPaste.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(35, 35)
        Me.btnPaste.TabIndex = 361
        Me.btnPaste.ToolTip = "Paste"
        '
        'btnCopyNotes
        '
        Me.btnCopyNotes.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnCopyNotes.Appearance.Options.UseFont = True
        Me.btnCopyNotes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnCopyNotes.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCopyNotes.Location = New System.Drawing.Point(287, -4)
        Me.btnCopyNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCopyNotes.Name = "btnCopyNotes"
        Me.btnCopyNotes.Size = New System.Drawing.Size(35, 35)
        Me.btnCopyNotes.TabIndex = 363
        Me.btnCopyNotes.ToolTip = "Copy"
        '
        'rtfNotes
        '
        Me.rtfNotes.BackColor = System.Drawing.Color.White
        Me.rtfNotes.Location = New System.Drawing.Point(15, 44)
        Me.rtfNotes.Name = "rtfNotes"
        Me.rtfNotes.Size = New System.Drawing.Size(422, 608)
        Me.rtfNotes.TabIndex = 112
        Me.rtfNotes.Text = ""
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl6.Controls.Add(Me.GroupControl3)
        Me.XtraScrollableControl6.Controls.Add(Me.GroupControl4)
        Me.XtraScrollableControl6.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl6.Controls.Add(Me.XtraTabControl1)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(1372, 774)
        Me.XtraScrollableControl6.TabIndex = 346
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(956, 34)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabFront
        Me.tabAll.Size = New System.Drawing.Size(356, 448)
        Me.tabAll.TabIndex = 352
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabFront, Me.tabBack})
        '
        'tabFront
        '
        Me.tabFront.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabFront.Appearance.Header.Options.UseFont = True
        Me.tabFront.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabFront.Appearance.HeaderActive.Options.UseFont = True
        Me.tabFront.Controls.Add(Me.XtraScrollableControl2)
        Me.tabFront.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabFront.Name = "tabFront"
        Me.tabFront.Size = New System.Drawing.Size(354, 418)
        Me.tabFront.Text = "Image 1"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl8)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(354, 418)
        Me.XtraScrollableControl2.TabIndex = 330
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.picPhoto1)
        Me.GroupControl8.Controls.Add(Me.btnPicClear1)
        Me.GroupControl8.Controls.Add(Me.btnPicZoom1)
        Me.GroupControl8.Controls.Add(Me.btnPicOpen1)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(354, 418)
        Me.GroupControl8.TabIndex = 15
        '
        'picPhoto1
        '
        Me.picPhoto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto1.Location = New System.Drawing.Point(17, 69)
        Me.picPhoto1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto1.Name = "picPhoto1"
        Me.picPhoto1.Size = New System.Drawing.Size(320, 325)
        Me.picPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto1.TabIndex = 1
        Me.picPhoto1.TabStop = False
        '
        'btnPicClear1
        '
        Me.btnPicClear1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear1.Appearance.Options.UseFont = True
        Me.btnPicClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear1.ImageOptions.Image = CType(resources.GetObject("btnPicClear1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicClear1.Location = New System.Drawing.Point(253, 21)
        Me.btnPicClear1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicClear1.Name = "btnPicClear1"
        Me.btnPicClear1.Size = New System.Drawing.Size(32, 32)
        Me.btnPicClear1.TabIndex = 357
        Me.btnPicClear1.Tag = "1"
        Me.btnPicClear1.ToolTip = "Clear"
        '
        'btnPicZoom1
        '
        Me.btnPicZoom1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicZoom1.Appearance.Options.UseFont = True
        Me.btnPicZoom1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicZoom1.ImageOptions.Image = CType(resources.GetObject("btnPicZoom1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicZoom1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicZoom1.Location = New System.Drawing.Point(295, 21)
        Me.btnPicZoom1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicZoom1.Name = "btnPicZoom1"
        Me.btnPicZoom1.Size = New System.Drawing.Size(32, 32)
        Me.btnPicZoom1.TabIndex = 356
        Me.btnPicZoom1.Tag = "1"
        Me.btnPicZoom1.ToolTip = "Zoom"
        '
        'btnPicOpen1
        '
        Me.btnPicOpen1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicOpen1.Appearance.Options.UseFont = True
        Me.btnPicOpen1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicOpen1.ImageOptions.Image = CType(resources.GetObject("btnPicOpen1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicOpen1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicOpen1.Location = New System.Drawing.Point(212, 21)
        Me.btnPicOpen1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen1.Name = "btnPicOpen1"
        Me.btnPicOpen1.Size = New System.Drawing.Size(32, 32)
        Me.btnPicOpen1.TabIndex = 360
        Me.btnPicOpen1.Tag = "1"
        Me.btnPicOpen1.ToolTip = "Open"
        '
        'tabBack
        '
        Me.tabBack.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabBack.Appearance.Header.Options.UseFont = True
        Me.tabBack.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabBack.Appearance.HeaderActive.Options.UseFont = True
        Me.tabBack.Controls.Add(Me.XtraScrollableControl4)
        Me.tabBack.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabBack.Name = "tabBack"
        Me.tabBack.Size = New System.Drawing.Size(354, 418)
        Me.tabBack.Text = "Image 2"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.GroupControl6)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(354, 418)
        Me.XtraScrollableControl4.TabIndex = 331
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.btnPicClear2)
        Me.GroupControl6.Controls.Add(Me.btnPicZoom2)
        Me.GroupControl6.Controls.Add(Me.btnPicOpen2)
        Me.GroupControl6.Controls.Add(Me.picPhoto2)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(354, 418)
        Me.GroupControl6.TabIndex = 16
        '
        'btnPicClear2
        '
        Me.btnPicClear2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear2.Appearance.Options.UseFont = True
        Me.btnPicClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear2.ImageOptions.Image = CType(resources.GetObject("btnPicClear2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicClear2.Location = New System.Drawing.Point(253, 21)
        Me.btnPicClear2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicClear2.Name = "btnPicClear2"
        Me.btnPicClear2.Size = New System.Drawing.Size(32, 32)
        Me.btnPicClear2.TabIndex = 362
        Me.btnPicClear2.Tag = "2"
        Me.btnPicClear2.ToolTip = "Clear"
        '
        'btnPicZoom2
        '
        Me.btnPicZoom2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicZoom2.Appearance.Options.UseFont = True
        Me.btnPicZoom2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicZoom2.ImageOptions.Image = CType(resources.GetObject("btnPicZoom2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicZoom2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicZoom2.Location = New System.Drawing.Point(294, 21)
        Me.btnPicZoom2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicZoom2.Name = "btnPicZoom2"
        Me.btnPicZoom2.Size = New System.Drawing.Size(32, 32)
        Me.btnPicZoom2.TabIndex = 361
        Me.btnPicZoom2.Tag = "2"
        Me.btnPicZoom2.ToolTip = "Zoom"
        '
        'btnPicOpen2
        '
        Me.btnPicOpen2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicOpen2.Appearance.Options.UseFont = True
        Me.btnPicOpen2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicOpen2.ImageOptions.Image = CType(resources.GetObject("btnPicOpen2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicOpen2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicOpen2.Location = New System.Drawing.Point(212, 21)
        Me.btnPicOpen2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen2.Name = "btnPicOpen2"
        Me.btnPicOpen2.Size = New System.Drawing.Size(32, 32)
        Me.btnPicOpen2.TabIndex = 363
        Me.btnPicOpen2.Tag = "2"
        Me.btnPicOpen2.ToolTip = "Open"
        '
        'picPhoto2
        '
        Me.picPhoto2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto2.Location = New System.Drawing.Point(17, 69)
        Me.picPhoto2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto2.Name = "picPhoto2"
        Me.picPhoto2.Size = New System.Drawing.Size(320, 325)
        Me.picPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto2.TabIndex = 86
        Me.picPhoto2.TabStop = False
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Help})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnOpen, Me.btnNew, Me.btnDelete, Me.btnSave, Me.btnHelp, Me.btnDone, Me.btnPrint, Me.mnuReport, Me.btnPrintAll, Me.btnPrintBlank})
        Me.BarManager1.MaxItemId = 20
        '
        'Help
        '
        Me.Help.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Help.BarAppearance.Normal.Options.UseFont = True
        Me.Help.BarName = "Tools"
        Me.Help.DockCol = 0
        Me.Help.DockRow = 0
        Me.Help.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Help.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuReport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Help.OptionsBar.AllowQuickCustomization = False
        Me.Help.OptionsBar.DrawDragBorder = False
        Me.Help.OptionsBar.UseWholeRow = True
        Me.Help.Text = "Tools"
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.Id = 1
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.Id = 0
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOpen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.Id = 3
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.Id = 2
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        '
        'mnuReport
        '
        Me.mnuReport.Caption = "Report"
        Me.mnuReport.Id = 13
        Me.mnuReport.ImageOptions.Image = CType(resources.GetObject("mnuReport.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuReport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuReport.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuReport.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuReport.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuReport.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintBlank)})
        Me.mnuReport.Name = "mnuReport"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Selected Record"
        Me.btnPrint.Id = 9
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = "0"
        '
        'btnPrintAll
        '
        Me.btnPrintAll.Caption = "Active Records Only"
        Me.btnPrintAll.Id = 17
        Me.btnPrintAll.ImageOptions.Image = CType(resources.GetObject("btnPrintAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrintAll.Name = "btnPrintAll"
        Me.btnPrintAll.Tag = "1"
        '
        'btnPrintBlank
        '
        Me.btnPrintBlank.Caption = "Blank Report"
        Me.btnPrintBlank.Id = 18
        Me.btnPrintBlank.ImageOptions.Image = CType(resources.GetObject("btnPrintBlank.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintBlank.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintBlank.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintBlank.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintBlank.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrintBlank.Name = "btnPrintBlank"
        Me.btnPrintBlank.Tag = "2"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 6
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.Id = 7
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(1374, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 853)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1374, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 804)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1374, 49)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 804)
        '
        'tabMain
        '
        Me.tabMain.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Appearance.Options.UseFont = True
        Me.tabMain.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.AppearancePage.Header.Options.UseFont = True
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 49)
        Me.tabMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tabDetail
        Me.tabMain.Size = New System.Drawing.Size(1374, 804)
        Me.tabMain.TabIndex = 374
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetail, Me.tabSummary})
        '
        'tabDetail
        '
        Me.tabDetail.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabDetail.Appearance.Header.Options.UseFont = True
        Me.tabDetail.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetail.Appearance.HeaderActive.Options.UseFont = True
        Me.tabDetail.Controls.Add(Me.XtraScrollableControl6)
        Me.tabDetail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Size = New System.Drawing.Size(1372, 774)
        Me.tabDetail.Text = "Details"
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl9)
        Me.tabSummary.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1372, 774)
        Me.tabSummary.Text = "Summary"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.webPrint)
        Me.XtraScrollableControl9.Controls.Add(Me.rtfEdit)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(1372, 774)
        Me.XtraScrollableControl9.TabIndex = 331
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(1104, 34)
        Me.rtfEdit.MenuManager = Me.BarManager1
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(185, 217)
        Me.rtfEdit.TabIndex = 375
        Me.rtfEdit.Visible = False
        '
        'CD1
        '
        Me.CD1.FileName = "OpenFileDialog1"
        '
        'webPrint
        '
        Me.webPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webPrint.Location = New System.Drawing.Point(0, 0)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(1372, 774)
        Me.webPrint.TabIndex = 377
        '
        'frmEquipment
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1374, 853)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimizeBox = False
        Me.Name = "frmEquipment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Equipment"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEquipmentActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cboType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPicker1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPicker1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cboShowType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabDetails.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        Me.tabNotes.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.XtraScrollableControl11.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabFront.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBack.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabDetail.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
