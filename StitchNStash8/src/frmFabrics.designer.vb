Partial Class frmFabrics
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFabrics))
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tvMaterials = New System.Windows.Forms.TreeView()
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboShowColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboShowConstruction = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboShowView = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnDeleteType = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddType = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteColorFamily = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddColorFamily = New DevExpress.XtraEditors.SimpleButton()
        Me.cboColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboVStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCare = New FocusedTextBox.FocusedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkMaterialActive = New DevExpress.XtraEditors.CheckEdit()
        Me.cboSpreadType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDescription = New FocusedTextBox.FocusedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboDirection = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboHStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBSelvage = New FocusedTextBox.FocusedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTSelvage = New FocusedTextBox.FocusedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtWeight = New FocusedTextBox.FocusedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtWidth = New FocusedTextBox.FocusedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFibers = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtColors = New FocusedTextBox.FocusedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboConstruction = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.txtStorage = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnVendors = New DevExpress.XtraEditors.SimpleButton()
        Me.cboVendors = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtQtyBought = New FocusedTextBox.FocusedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtQtyLeft = New FocusedTextBox.FocusedTextBox()
        Me.dtPicker1 = New DevExpress.XtraEditors.DateEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPrice = New FocusedTextBox.FocusedTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboUnits = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl8 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.fraVertical = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl12 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.picColor9 = New System.Windows.Forms.PictureBox()
        Me.picColor4 = New System.Windows.Forms.PictureBox()
        Me.picColor7 = New System.Windows.Forms.PictureBox()
        Me.picColor2 = New System.Windows.Forms.PictureBox()
        Me.btnColors = New DevExpress.XtraEditors.SimpleButton()
        Me.picColor8 = New System.Windows.Forms.PictureBox()
        Me.btnClearColors = New DevExpress.XtraEditors.SimpleButton()
        Me.picColor3 = New System.Windows.Forms.PictureBox()
        Me.picColor6 = New System.Windows.Forms.PictureBox()
        Me.picColor5 = New System.Windows.Forms.PictureBox()
        Me.picColor1 = New System.Windows.Forms.PictureBox()
        Me.picColor0 = New System.Windows.Forms.PictureBox()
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
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.cboShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowConstruction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cboColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMaterialActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSpreadType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDirection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboHStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboConstruction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPicker1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPicker1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUnits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl8.SuspendLayout()
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVertical.SuspendLayout()
        Me.XtraScrollableControl12.SuspendLayout()
        CType(Me.picColor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor0, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tabDetails.SuspendLayout()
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
        Me.ImageList1.Images.SetKeyName(5, "B3.png")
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
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl5)
        Me.GroupControl1.Controls.Add(Me.chkExpand)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 163)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(436, 651)
        Me.GroupControl1.TabIndex = 341
        Me.GroupControl1.Text = "Fabrics"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.tvMaterials)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(432, 624)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'tvMaterials
        '
        Me.tvMaterials.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMaterials.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMaterials.ImageIndex = 0
        Me.tvMaterials.ImageList = Me.ImageList1
        Me.tvMaterials.Location = New System.Drawing.Point(0, 0)
        Me.tvMaterials.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tvMaterials.Name = "tvMaterials"
        Me.tvMaterials.SelectedImageIndex = 0
        Me.tvMaterials.Size = New System.Drawing.Size(432, 624)
        Me.tvMaterials.TabIndex = 328
        '
        'chkExpand
        '
        Me.chkExpand.EditValue = True
        Me.chkExpand.Location = New System.Drawing.Point(275, 3)
        Me.chkExpand.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Show Details"
        Me.chkExpand.Size = New System.Drawing.Size(145, 20)
        Me.chkExpand.TabIndex = 292
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl3.Location = New System.Drawing.Point(4, 17)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(436, 140)
        Me.GroupControl3.TabIndex = 342
        Me.GroupControl3.Text = "Select Fabrics to Show"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowColorFamily)
        Me.XtraScrollableControl1.Controls.Add(Me.Label27)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowConstruction)
        Me.XtraScrollableControl1.Controls.Add(Me.Label25)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowView)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(432, 113)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'cboShowColorFamily
        '
        Me.cboShowColorFamily.EditValue = ""
        Me.cboShowColorFamily.Location = New System.Drawing.Point(140, 69)
        Me.cboShowColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowColorFamily.Name = "cboShowColorFamily"
        Me.cboShowColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowColorFamily.Properties.Appearance.Options.UseFont = True
        Me.cboShowColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowColorFamily.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowColorFamily.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowColorFamily.Size = New System.Drawing.Size(279, 22)
        Me.cboShowColorFamily.TabIndex = 353
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(10, 70)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(98, 17)
        Me.Label27.TabIndex = 352
        Me.Label27.Text = "Color Family:"
        '
        'cboShowConstruction
        '
        Me.cboShowConstruction.EditValue = ""
        Me.cboShowConstruction.Location = New System.Drawing.Point(141, 36)
        Me.cboShowConstruction.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowConstruction.Name = "cboShowConstruction"
        Me.cboShowConstruction.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowConstruction.Properties.Appearance.Options.UseFont = True
        Me.cboShowConstruction.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowConstruction.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowConstruction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowConstruction.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowConstruction.Size = New System.Drawing.Size(279, 22)
        Me.cboShowConstruction.TabIndex = 351
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(11, 37)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(105, 17)
        Me.Label25.TabIndex = 350
        Me.Label25.Text = "Construction:"
        '
        'cboShowView
        '
        Me.cboShowView.EditValue = ""
        Me.cboShowView.Location = New System.Drawing.Point(141, 6)
        Me.cboShowView.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowView.Name = "cboShowView"
        Me.cboShowView.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowView.Properties.Appearance.Options.UseFont = True
        Me.cboShowView.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowView.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowView.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowView.Size = New System.Drawing.Size(278, 22)
        Me.cboShowView.TabIndex = 349
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(10, 7)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 17)
        Me.Label8.TabIndex = 348
        Me.Label8.Text = "View:"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl2.Location = New System.Drawing.Point(465, 17)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(506, 797)
        Me.GroupControl2.TabIndex = 338
        Me.GroupControl2.Text = "Fabric Details"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteType)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddType)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteColorFamily)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddColorFamily)
        Me.XtraScrollableControl3.Controls.Add(Me.cboColorFamily)
        Me.XtraScrollableControl3.Controls.Add(Me.Label1)
        Me.XtraScrollableControl3.Controls.Add(Me.cboVStretch)
        Me.XtraScrollableControl3.Controls.Add(Me.Label5)
        Me.XtraScrollableControl3.Controls.Add(Me.txtCare)
        Me.XtraScrollableControl3.Controls.Add(Me.Label3)
        Me.XtraScrollableControl3.Controls.Add(Me.Label14)
        Me.XtraScrollableControl3.Controls.Add(Me.Label11)
        Me.XtraScrollableControl3.Controls.Add(Me.chkMaterialActive)
        Me.XtraScrollableControl3.Controls.Add(Me.cboSpreadType)
        Me.XtraScrollableControl3.Controls.Add(Me.Label7)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDescription)
        Me.XtraScrollableControl3.Controls.Add(Me.Label6)
        Me.XtraScrollableControl3.Controls.Add(Me.cboDirection)
        Me.XtraScrollableControl3.Controls.Add(Me.Label9)
        Me.XtraScrollableControl3.Controls.Add(Me.cboHStretch)
        Me.XtraScrollableControl3.Controls.Add(Me.Label19)
        Me.XtraScrollableControl3.Controls.Add(Me.txtBSelvage)
        Me.XtraScrollableControl3.Controls.Add(Me.Label18)
        Me.XtraScrollableControl3.Controls.Add(Me.txtTSelvage)
        Me.XtraScrollableControl3.Controls.Add(Me.Label17)
        Me.XtraScrollableControl3.Controls.Add(Me.txtWeight)
        Me.XtraScrollableControl3.Controls.Add(Me.Label16)
        Me.XtraScrollableControl3.Controls.Add(Me.txtWidth)
        Me.XtraScrollableControl3.Controls.Add(Me.Label15)
        Me.XtraScrollableControl3.Controls.Add(Me.txtFibers)
        Me.XtraScrollableControl3.Controls.Add(Me.Label12)
        Me.XtraScrollableControl3.Controls.Add(Me.txtColors)
        Me.XtraScrollableControl3.Controls.Add(Me.Label10)
        Me.XtraScrollableControl3.Controls.Add(Me.cboConstruction)
        Me.XtraScrollableControl3.Controls.Add(Me.txtName)
        Me.XtraScrollableControl3.Controls.Add(Me.txtStorage)
        Me.XtraScrollableControl3.Controls.Add(Me.Label13)
        Me.XtraScrollableControl3.Controls.Add(Me.Label2)
        Me.XtraScrollableControl3.Controls.Add(Me.Label4)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(502, 770)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'btnDeleteType
        '
        Me.btnDeleteType.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteType.Appearance.Options.UseFont = True
        Me.btnDeleteType.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteType.ImageOptions.Image = CType(resources.GetObject("btnDeleteType.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteType.Location = New System.Drawing.Point(452, 87)
        Me.btnDeleteType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteType.Name = "btnDeleteType"
        Me.btnDeleteType.Size = New System.Drawing.Size(32, 32)
        Me.btnDeleteType.TabIndex = 365
        Me.btnDeleteType.ToolTip = "Delete Type"
        '
        'btnAddType
        '
        Me.btnAddType.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddType.Appearance.Options.UseFont = True
        Me.btnAddType.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddType.ImageOptions.Image = CType(resources.GetObject("btnAddType.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddType.Location = New System.Drawing.Point(411, 87)
        Me.btnAddType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddType.Name = "btnAddType"
        Me.btnAddType.Size = New System.Drawing.Size(32, 32)
        Me.btnAddType.TabIndex = 364
        Me.btnAddType.ToolTip = "Add Type"
        '
        'btnDeleteColorFamily
        '
        Me.btnDeleteColorFamily.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteColorFamily.Appearance.Options.UseFont = True
        Me.btnDeleteColorFamily.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteColorFamily.ImageOptions.Image = CType(resources.GetObject("btnDeleteColorFamily.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteColorFamily.Location = New System.Drawing.Point(452, 139)
        Me.btnDeleteColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteColorFamily.Name = "btnDeleteColorFamily"
        Me.btnDeleteColorFamily.Size = New System.Drawing.Size(32, 32)
        Me.btnDeleteColorFamily.TabIndex = 363
        Me.btnDeleteColorFamily.ToolTip = "Delete Color Family"
        '
        'btnAddColorFamily
        '
        Me.btnAddColorFamily.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddColorFamily.Appearance.Options.UseFont = True
        Me.btnAddColorFamily.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddColorFamily.ImageOptions.Image = CType(resources.GetObject("btnAddColorFamily.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddColorFamily.Location = New System.Drawing.Point(411, 139)
        Me.btnAddColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddColorFamily.Name = "btnAddColorFamily"
        Me.btnAddColorFamily.Size = New System.Drawing.Size(32, 32)
        Me.btnAddColorFamily.TabIndex = 362
        Me.btnAddColorFamily.ToolTip = "Add Color Family"
        '
        'cboColorFamily
        '
        Me.cboColorFamily.EditValue = ""
        Me.cboColorFamily.Location = New System.Drawing.Point(150, 142)
        Me.cboColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboColorFamily.Name = "cboColorFamily"
        Me.cboColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboColorFamily.Properties.Appearance.Options.UseFont = True
        Me.cboColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboColorFamily.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColorFamily.Size = New System.Drawing.Size(254, 22)
        Me.cboColorFamily.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 144)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 17)
        Me.Label1.TabIndex = 361
        Me.Label1.Text = "Color Family*:"
        '
        'cboVStretch
        '
        Me.cboVStretch.EditValue = ""
        Me.cboVStretch.Location = New System.Drawing.Point(373, 328)
        Me.cboVStretch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboVStretch.Name = "cboVStretch"
        Me.cboVStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboVStretch.Properties.Appearance.Options.UseFont = True
        Me.cboVStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboVStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboVStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboVStretch.Size = New System.Drawing.Size(57, 22)
        Me.cboVStretch.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(214, 331)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 17)
        Me.Label5.TabIndex = 356
        Me.Label5.Text = "Vert Stretch:"
        '
        'txtCare
        '
        Me.txtCare.CharacterOnly = False
        Me.txtCare.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCare.EnterKey = False
        Me.txtCare.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtCare.Location = New System.Drawing.Point(24, 698)
        Me.txtCare.Mandatory = False
        Me.txtCare.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCare.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCare.Multiline = True
        Me.txtCare.Name = "txtCare"
        Me.txtCare.NumericOnly = False
        Me.txtCare.ReplaceApostrophe = True
        Me.txtCare.ReplaceChar = False
        Me.txtCare.ReplacePeriod = False
        Me.txtCare.SelectAllText = False
        Me.txtCare.Size = New System.Drawing.Size(406, 55)
        Me.txtCare.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(21, 673)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 17)
        Me.Label3.TabIndex = 353
        Me.Label3.Text = "Care:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(26, 365)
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
        Me.Label11.Location = New System.Drawing.Point(25, 248)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(350, 2)
        Me.Label11.TabIndex = 347
        '
        'chkMaterialActive
        '
        Me.chkMaterialActive.EditValue = True
        Me.chkMaterialActive.Location = New System.Drawing.Point(20, 11)
        Me.chkMaterialActive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkMaterialActive.Name = "chkMaterialActive"
        Me.chkMaterialActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkMaterialActive.Properties.Appearance.Options.UseFont = True
        Me.chkMaterialActive.Properties.Caption = "Fabric is Active"
        Me.chkMaterialActive.Size = New System.Drawing.Size(172, 22)
        Me.chkMaterialActive.TabIndex = 102
        '
        'cboSpreadType
        '
        Me.cboSpreadType.Location = New System.Drawing.Point(150, 175)
        Me.cboSpreadType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboSpreadType.Name = "cboSpreadType"
        Me.cboSpreadType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSpreadType.Properties.Appearance.Options.UseFont = True
        Me.cboSpreadType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSpreadType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSpreadType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSpreadType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSpreadType.Size = New System.Drawing.Size(254, 22)
        Me.cboSpreadType.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(20, 178)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 17)
        Me.Label7.TabIndex = 345
        Me.Label7.Text = "Layout Type:"
        '
        'txtDescription
        '
        Me.txtDescription.CharacterOnly = False
        Me.txtDescription.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDescription.EnterKey = False
        Me.txtDescription.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtDescription.Location = New System.Drawing.Point(25, 403)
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
        Me.txtDescription.Size = New System.Drawing.Size(405, 67)
        Me.txtDescription.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(20, 377)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 307
        Me.Label6.Text = "Description:"
        '
        'cboDirection
        '
        Me.cboDirection.Location = New System.Drawing.Point(150, 109)
        Me.cboDirection.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboDirection.Name = "cboDirection"
        Me.cboDirection.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboDirection.Properties.Appearance.Options.UseFont = True
        Me.cboDirection.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboDirection.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboDirection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDirection.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDirection.Size = New System.Drawing.Size(254, 22)
        Me.cboDirection.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(20, 112)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 17)
        Me.Label9.TabIndex = 339
        Me.Label9.Text = "Direction:"
        '
        'cboHStretch
        '
        Me.cboHStretch.EditValue = ""
        Me.cboHStretch.Location = New System.Drawing.Point(145, 324)
        Me.cboHStretch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboHStretch.Name = "cboHStretch"
        Me.cboHStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboHStretch.Properties.Appearance.Options.UseFont = True
        Me.cboHStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboHStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboHStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboHStretch.Size = New System.Drawing.Size(57, 22)
        Me.cboHStretch.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(20, 331)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 17)
        Me.Label19.TabIndex = 327
        Me.Label19.Text = "Horz Stretch:"
        '
        'txtBSelvage
        '
        Me.txtBSelvage.CharacterOnly = False
        Me.txtBSelvage.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBSelvage.EnterKey = False
        Me.txtBSelvage.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtBSelvage.Location = New System.Drawing.Point(374, 297)
        Me.txtBSelvage.Mandatory = False
        Me.txtBSelvage.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBSelvage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBSelvage.Name = "txtBSelvage"
        Me.txtBSelvage.NumericOnly = True
        Me.txtBSelvage.ReplaceApostrophe = True
        Me.txtBSelvage.ReplaceChar = True
        Me.txtBSelvage.ReplacePeriod = False
        Me.txtBSelvage.SelectAllText = False
        Me.txtBSelvage.Size = New System.Drawing.Size(56, 24)
        Me.txtBSelvage.TabIndex = 9
        Me.txtBSelvage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(214, 297)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(126, 17)
        Me.Label18.TabIndex = 325
        Me.Label18.Text = "Bottom Selvage:"
        '
        'txtTSelvage
        '
        Me.txtTSelvage.CharacterOnly = False
        Me.txtTSelvage.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTSelvage.EnterKey = False
        Me.txtTSelvage.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtTSelvage.Location = New System.Drawing.Point(146, 294)
        Me.txtTSelvage.Mandatory = False
        Me.txtTSelvage.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTSelvage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTSelvage.Name = "txtTSelvage"
        Me.txtTSelvage.NumericOnly = True
        Me.txtTSelvage.ReplaceApostrophe = True
        Me.txtTSelvage.ReplaceChar = True
        Me.txtTSelvage.ReplacePeriod = False
        Me.txtTSelvage.SelectAllText = False
        Me.txtTSelvage.Size = New System.Drawing.Size(56, 24)
        Me.txtTSelvage.TabIndex = 8
        Me.txtTSelvage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(20, 297)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 17)
        Me.Label17.TabIndex = 323
        Me.Label17.Text = "Top Selvage:"
        '
        'txtWeight
        '
        Me.txtWeight.CharacterOnly = False
        Me.txtWeight.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWeight.EnterKey = False
        Me.txtWeight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtWeight.Location = New System.Drawing.Point(374, 262)
        Me.txtWeight.Mandatory = False
        Me.txtWeight.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWeight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.NumericOnly = True
        Me.txtWeight.ReplaceApostrophe = True
        Me.txtWeight.ReplaceChar = True
        Me.txtWeight.ReplacePeriod = False
        Me.txtWeight.SelectAllText = False
        Me.txtWeight.Size = New System.Drawing.Size(56, 24)
        Me.txtWeight.TabIndex = 7
        Me.txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(214, 266)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 17)
        Me.Label16.TabIndex = 321
        Me.Label16.Text = "Weight:"
        '
        'txtWidth
        '
        Me.txtWidth.CharacterOnly = False
        Me.txtWidth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWidth.EnterKey = False
        Me.txtWidth.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtWidth.Location = New System.Drawing.Point(146, 263)
        Me.txtWidth.Mandatory = False
        Me.txtWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWidth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.NumericOnly = True
        Me.txtWidth.ReplaceApostrophe = True
        Me.txtWidth.ReplaceChar = True
        Me.txtWidth.ReplacePeriod = False
        Me.txtWidth.SelectAllText = False
        Me.txtWidth.Size = New System.Drawing.Size(56, 24)
        Me.txtWidth.TabIndex = 6
        Me.txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(20, 263)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 17)
        Me.Label15.TabIndex = 319
        Me.Label15.Text = "Width*:"
        '
        'txtFibers
        '
        Me.txtFibers.CharacterOnly = False
        Me.txtFibers.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtFibers.EnterKey = False
        Me.txtFibers.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtFibers.Location = New System.Drawing.Point(25, 511)
        Me.txtFibers.Mandatory = False
        Me.txtFibers.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFibers.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFibers.Multiline = True
        Me.txtFibers.Name = "txtFibers"
        Me.txtFibers.NumericOnly = False
        Me.txtFibers.ReplaceApostrophe = True
        Me.txtFibers.ReplaceChar = False
        Me.txtFibers.ReplacePeriod = False
        Me.txtFibers.SelectAllText = False
        Me.txtFibers.Size = New System.Drawing.Size(405, 64)
        Me.txtFibers.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(21, 487)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 17)
        Me.Label12.TabIndex = 317
        Me.Label12.Text = "Fiber Content:"
        '
        'txtColors
        '
        Me.txtColors.CharacterOnly = False
        Me.txtColors.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtColors.EnterKey = False
        Me.txtColors.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtColors.Location = New System.Drawing.Point(22, 607)
        Me.txtColors.Mandatory = False
        Me.txtColors.MandatoryColor = System.Drawing.Color.Empty
        Me.txtColors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtColors.Multiline = True
        Me.txtColors.Name = "txtColors"
        Me.txtColors.NumericOnly = False
        Me.txtColors.ReplaceApostrophe = True
        Me.txtColors.ReplaceChar = False
        Me.txtColors.ReplacePeriod = False
        Me.txtColors.SelectAllText = False
        Me.txtColors.Size = New System.Drawing.Size(408, 57)
        Me.txtColors.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(19, 585)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 17)
        Me.Label10.TabIndex = 315
        Me.Label10.Text = "Colors:"
        '
        'cboConstruction
        '
        Me.cboConstruction.Location = New System.Drawing.Point(150, 79)
        Me.cboConstruction.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboConstruction.Name = "cboConstruction"
        Me.cboConstruction.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboConstruction.Properties.Appearance.Options.UseFont = True
        Me.cboConstruction.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboConstruction.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboConstruction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConstruction.Size = New System.Drawing.Size(253, 22)
        Me.cboConstruction.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtName.Location = New System.Drawing.Point(150, 48)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = True
        Me.txtName.ReplaceChar = True
        Me.txtName.ReplacePeriod = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(254, 24)
        Me.txtName.TabIndex = 0
        '
        'txtStorage
        '
        Me.txtStorage.CharacterOnly = False
        Me.txtStorage.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtStorage.EnterKey = False
        Me.txtStorage.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtStorage.Location = New System.Drawing.Point(150, 207)
        Me.txtStorage.Mandatory = False
        Me.txtStorage.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStorage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtStorage.Name = "txtStorage"
        Me.txtStorage.NumericOnly = False
        Me.txtStorage.ReplaceApostrophe = True
        Me.txtStorage.ReplaceChar = False
        Me.txtStorage.ReplacePeriod = False
        Me.txtStorage.SelectAllText = False
        Me.txtStorage.Size = New System.Drawing.Size(253, 24)
        Me.txtStorage.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(20, 51)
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
        Me.Label2.Location = New System.Drawing.Point(20, 211)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 17)
        Me.Label2.TabIndex = 305
        Me.Label2.Text = "Storage:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(20, 82)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 17)
        Me.Label4.TabIndex = 304
        Me.Label4.Text = "Construction*:"
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl4.Location = New System.Drawing.Point(997, 637)
        Me.GroupControl4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(395, 177)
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
        Me.XtraScrollableControl7.Controls.Add(Me.Label24)
        Me.XtraScrollableControl7.Controls.Add(Me.cboUnits)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl7.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(391, 150)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'btnVendors
        '
        Me.btnVendors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnVendors.Appearance.Options.UseFont = True
        Me.btnVendors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnVendors.ImageOptions.Image = CType(resources.GetObject("btnVendors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnVendors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnVendors.Location = New System.Drawing.Point(336, 3)
        Me.btnVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnVendors.Name = "btnVendors"
        Me.btnVendors.Size = New System.Drawing.Size(32, 32)
        Me.btnVendors.TabIndex = 360
        Me.btnVendors.ToolTip = "Show Vendors Screen"
        '
        'cboVendors
        '
        Me.cboVendors.Location = New System.Drawing.Point(109, 10)
        Me.cboVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboVendors.Name = "cboVendors"
        Me.cboVendors.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboVendors.Properties.Appearance.Options.UseFont = True
        Me.cboVendors.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboVendors.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboVendors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboVendors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboVendors.Size = New System.Drawing.Size(219, 22)
        Me.cboVendors.TabIndex = 15
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(13, 47)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 17)
        Me.Label20.TabIndex = 329
        Me.Label20.Text = "Qty Bought:"
        '
        'txtQtyBought
        '
        Me.txtQtyBought.CharacterOnly = False
        Me.txtQtyBought.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtQtyBought.EnterKey = False
        Me.txtQtyBought.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtQtyBought.Location = New System.Drawing.Point(141, 44)
        Me.txtQtyBought.Mandatory = False
        Me.txtQtyBought.MandatoryColor = System.Drawing.Color.Empty
        Me.txtQtyBought.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtQtyBought.Name = "txtQtyBought"
        Me.txtQtyBought.NumericOnly = True
        Me.txtQtyBought.ReplaceApostrophe = True
        Me.txtQtyBought.ReplaceChar = True
        Me.txtQtyBought.ReplacePeriod = False
        Me.txtQtyBought.SelectAllText = False
        Me.txtQtyBought.Size = New System.Drawing.Size(56, 24)
        Me.txtQtyBought.TabIndex = 16
        Me.txtQtyBought.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(13, 81)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 17)
        Me.Label21.TabIndex = 331
        Me.Label21.Text = "Qty Left:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(13, 115)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(124, 17)
        Me.Label26.TabIndex = 350
        Me.Label26.Text = "Date Purchased:"
        '
        'txtQtyLeft
        '
        Me.txtQtyLeft.CharacterOnly = False
        Me.txtQtyLeft.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtQtyLeft.EnterKey = False
        Me.txtQtyLeft.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtQtyLeft.Location = New System.Drawing.Point(141, 78)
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
        Me.txtQtyLeft.TabIndex = 18
        Me.txtQtyLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtPicker1
        '
        Me.dtPicker1.EditValue = Nothing
        Me.dtPicker1.Location = New System.Drawing.Point(180, 112)
        Me.dtPicker1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtPicker1.Name = "dtPicker1"
        Me.dtPicker1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.dtPicker1.Properties.Appearance.Options.UseFont = True
        Me.dtPicker1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtPicker1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtPicker1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtPicker1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtPicker1.Size = New System.Drawing.Size(158, 22)
        Me.dtPicker1.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(214, 81)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 17)
        Me.Label22.TabIndex = 333
        Me.Label22.Text = "Price:"
        '
        'txtPrice
        '
        Me.txtPrice.CharacterOnly = False
        Me.txtPrice.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtPrice.EnterKey = False
        Me.txtPrice.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtPrice.Location = New System.Drawing.Point(279, 78)
        Me.txtPrice.Mandatory = False
        Me.txtPrice.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPrice.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.NumericOnly = True
        Me.txtPrice.ReplaceApostrophe = True
        Me.txtPrice.ReplaceChar = True
        Me.txtPrice.ReplacePeriod = False
        Me.txtPrice.SelectAllText = False
        Me.txtPrice.Size = New System.Drawing.Size(58, 24)
        Me.txtPrice.TabIndex = 0
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(13, 13)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 17)
        Me.Label23.TabIndex = 334
        Me.Label23.Text = "Source:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(214, 47)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 17)
        Me.Label24.TabIndex = 336
        Me.Label24.Text = "Units:"
        '
        'cboUnits
        '
        Me.cboUnits.Location = New System.Drawing.Point(279, 44)
        Me.cboUnits.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboUnits.Properties.Appearance.Options.UseFont = True
        Me.cboUnits.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboUnits.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboUnits.Size = New System.Drawing.Size(59, 22)
        Me.cboUnits.TabIndex = 17
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Controls.Add(Me.fraVertical)
        Me.XtraScrollableControl8.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl8.Controls.Add(Me.GroupControl4)
        Me.XtraScrollableControl8.Controls.Add(Me.GroupControl3)
        Me.XtraScrollableControl8.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl8.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(1423, 865)
        Me.XtraScrollableControl8.TabIndex = 60
        '
        'fraVertical
        '
        Me.fraVertical.Appearance.BackColor = System.Drawing.Color.White
        Me.fraVertical.Appearance.Options.UseBackColor = True
        Me.fraVertical.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraVertical.AppearanceCaption.Options.UseFont = True
        Me.fraVertical.Controls.Add(Me.XtraScrollableControl12)
        Me.fraVertical.Location = New System.Drawing.Point(998, 481)
        Me.fraVertical.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.fraVertical.Name = "fraVertical"
        Me.fraVertical.Size = New System.Drawing.Size(394, 141)
        Me.fraVertical.TabIndex = 346
        Me.fraVertical.Text = "Colors"
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.picColor9)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor4)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor7)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor2)
        Me.XtraScrollableControl12.Controls.Add(Me.btnColors)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor8)
        Me.XtraScrollableControl12.Controls.Add(Me.btnClearColors)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor3)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor6)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor5)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor1)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor0)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl12.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(390, 114)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'picColor9
        '
        Me.picColor9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor9.Location = New System.Drawing.Point(285, 80)
        Me.picColor9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor9.Name = "picColor9"
        Me.picColor9.Size = New System.Drawing.Size(50, 16)
        Me.picColor9.TabIndex = 294
        Me.picColor9.TabStop = False
        '
        'picColor4
        '
        Me.picColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor4.Location = New System.Drawing.Point(285, 50)
        Me.picColor4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor4.Name = "picColor4"
        Me.picColor4.Size = New System.Drawing.Size(50, 16)
        Me.picColor4.TabIndex = 294
        Me.picColor4.TabStop = False
        '
        'picColor7
        '
        Me.picColor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor7.Location = New System.Drawing.Point(169, 80)
        Me.picColor7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor7.Name = "picColor7"
        Me.picColor7.Size = New System.Drawing.Size(50, 16)
        Me.picColor7.TabIndex = 294
        Me.picColor7.TabStop = False
        '
        'picColor2
        '
        Me.picColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor2.Location = New System.Drawing.Point(169, 50)
        Me.picColor2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor2.Name = "picColor2"
        Me.picColor2.Size = New System.Drawing.Size(50, 16)
        Me.picColor2.TabIndex = 294
        Me.picColor2.TabStop = False
        '
        'btnColors
        '
        Me.btnColors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnColors.Appearance.Options.UseFont = True
        Me.btnColors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnColors.ImageOptions.Image = CType(resources.GetObject("btnColors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnColors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnColors.Location = New System.Drawing.Point(261, 2)
        Me.btnColors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnColors.Name = "btnColors"
        Me.btnColors.Size = New System.Drawing.Size(32, 32)
        Me.btnColors.TabIndex = 358
        Me.btnColors.ToolTip = "Color Palettes"
        '
        'picColor8
        '
        Me.picColor8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor8.Location = New System.Drawing.Point(227, 80)
        Me.picColor8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor8.Name = "picColor8"
        Me.picColor8.Size = New System.Drawing.Size(50, 16)
        Me.picColor8.TabIndex = 293
        Me.picColor8.TabStop = False
        '
        'btnClearColors
        '
        Me.btnClearColors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnClearColors.Appearance.Options.UseFont = True
        Me.btnClearColors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnClearColors.ImageOptions.Image = CType(resources.GetObject("btnClearColors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearColors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClearColors.Location = New System.Drawing.Point(307, 2)
        Me.btnClearColors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClearColors.Name = "btnClearColors"
        Me.btnClearColors.Size = New System.Drawing.Size(32, 32)
        Me.btnClearColors.TabIndex = 355
        Me.btnClearColors.ToolTip = "Clear Colors"
        '
        'picColor3
        '
        Me.picColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor3.Location = New System.Drawing.Point(227, 50)
        Me.picColor3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor3.Name = "picColor3"
        Me.picColor3.Size = New System.Drawing.Size(50, 16)
        Me.picColor3.TabIndex = 293
        Me.picColor3.TabStop = False
        '
        'picColor6
        '
        Me.picColor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor6.Location = New System.Drawing.Point(111, 80)
        Me.picColor6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor6.Name = "picColor6"
        Me.picColor6.Size = New System.Drawing.Size(50, 16)
        Me.picColor6.TabIndex = 293
        Me.picColor6.TabStop = False
        '
        'picColor5
        '
        Me.picColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor5.Location = New System.Drawing.Point(53, 80)
        Me.picColor5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor5.Name = "picColor5"
        Me.picColor5.Size = New System.Drawing.Size(50, 16)
        Me.picColor5.TabIndex = 292
        Me.picColor5.TabStop = False
        '
        'picColor1
        '
        Me.picColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor1.Location = New System.Drawing.Point(111, 50)
        Me.picColor1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor1.Name = "picColor1"
        Me.picColor1.Size = New System.Drawing.Size(50, 16)
        Me.picColor1.TabIndex = 293
        Me.picColor1.TabStop = False
        '
        'picColor0
        '
        Me.picColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor0.Location = New System.Drawing.Point(53, 50)
        Me.picColor0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor0.Name = "picColor0"
        Me.picColor0.Size = New System.Drawing.Size(50, 16)
        Me.picColor0.TabIndex = 292
        Me.picColor0.TabStop = False
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(997, 17)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabFront
        Me.tabAll.Size = New System.Drawing.Size(395, 448)
        Me.tabAll.TabIndex = 345
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabFront, Me.tabBack})
        '
        'tabFront
        '
        Me.tabFront.Controls.Add(Me.XtraScrollableControl2)
        Me.tabFront.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabFront.Name = "tabFront"
        Me.tabFront.Size = New System.Drawing.Size(393, 418)
        Me.tabFront.Text = "Front Image"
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
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(393, 418)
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
        Me.GroupControl8.Size = New System.Drawing.Size(393, 418)
        Me.GroupControl8.TabIndex = 15
        '
        'picPhoto1
        '
        Me.picPhoto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto1.Location = New System.Drawing.Point(38, 69)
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
        Me.btnPicClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPicClear1.Location = New System.Drawing.Point(285, 23)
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
        Me.btnPicZoom1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPicZoom1.Location = New System.Drawing.Point(328, 23)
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
        Me.btnPicOpen1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPicOpen1.Location = New System.Drawing.Point(243, 23)
        Me.btnPicOpen1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen1.Name = "btnPicOpen1"
        Me.btnPicOpen1.Size = New System.Drawing.Size(32, 32)
        Me.btnPicOpen1.TabIndex = 360
        Me.btnPicOpen1.Tag = "1"
        Me.btnPicOpen1.ToolTip = "Open"
        '
        'tabBack
        '
        Me.tabBack.Controls.Add(Me.XtraScrollableControl4)
        Me.tabBack.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabBack.Name = "tabBack"
        Me.tabBack.Size = New System.Drawing.Size(393, 418)
        Me.tabBack.Text = "Back Image"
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
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(393, 418)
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
        Me.GroupControl6.Size = New System.Drawing.Size(393, 418)
        Me.GroupControl6.TabIndex = 16
        '
        'btnPicClear2
        '
        Me.btnPicClear2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear2.Appearance.Options.UseFont = True
        Me.btnPicClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear2.ImageOptions.Image = CType(resources.GetObject("btnPicClear2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPicClear2.Location = New System.Drawing.Point(290, 23)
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
        Me.btnPicZoom2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPicZoom2.Location = New System.Drawing.Point(333, 23)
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
        Me.btnPicOpen2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPicOpen2.Location = New System.Drawing.Point(246, 23)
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
        Me.picPhoto2.Location = New System.Drawing.Point(38, 69)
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
        Me.Help.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuReport, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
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
        Me.barDockControlTop.Size = New System.Drawing.Size(1425, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 944)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1425, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 895)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1425, 49)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 895)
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
        Me.tabMain.SelectedTabPage = Me.tabDetails
        Me.tabMain.Size = New System.Drawing.Size(1425, 895)
        Me.tabMain.TabIndex = 373
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetails, Me.tabSummary})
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
        Me.tabDetails.Size = New System.Drawing.Size(1423, 865)
        Me.tabDetails.Text = "Details"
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
        Me.tabSummary.Size = New System.Drawing.Size(1423, 865)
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
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(1423, 865)
        Me.XtraScrollableControl9.TabIndex = 331
        '
        'webPrint
        '
        Me.webPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webPrint.Location = New System.Drawing.Point(0, 0)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(1423, 865)
        Me.webPrint.TabIndex = 375
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(965, 11)
        Me.rtfEdit.MenuManager = Me.BarManager1
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(159, 152)
        Me.rtfEdit.TabIndex = 374
        Me.rtfEdit.Visible = False
        '
        'CD1
        '
        Me.CD1.FileName = "OpenFileDialog1"
        '
        'frmFabrics
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1425, 944)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimizeBox = False
        Me.Name = "frmFabrics"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fabrics"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cboShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowConstruction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cboColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMaterialActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSpreadType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDirection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboHStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboConstruction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPicker1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPicker1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl8.ResumeLayout(False)
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVertical.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.picColor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor0, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.tabDetails.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
